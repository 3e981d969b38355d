' Code-behind for a menu page whose click handlers each drive one report form through a common
' flow. Each handler first calls Prs_処理Ctrl, then checks the flags 処理2, 処理4, 処理5 and 処理6
' independently. 処理2 runs the mae and kou call sequences while gLock is 0 and then redirects to
' that form's screen. 処理4 sets a print range, opens HPRINT.aspx, calls han.HS印 and logs through
' cm.Log_Put. 処理5 names a CSV file and 処理6 opens a per-year PDF. Every mae, kou and pt use is
' bracketed by Open and by Close in a Finally block.
Partial Public Class HMENU2
    Inherits System.Web.UI.Page

    '共通項目

    Protected Sub 様0904F_Click(sender As Object, e As EventArgs) Handles 様0904F.Click
        Dim i As Integer = 0

        ' Called before any flag is read, as in every handler here, so the checks below see
        ' whatever state it sets.
        Prs_処理Ctrl()
        If 処理2.Checked = True Then
            ' When gLock is not 0, the mae and kou sequences are skipped, but the redirect below
            ' still runs, so the screen opens without them.
            If gLock = 0 Then
                '画面項目初期化   
                mae.Open()
                Try
                    For i = 1 To 54
                        ' Only i in 1–7, 10–16, 19–25 and 28–34 pass this test, which gives 28
                        ' calls out of 54 passes; for example, i = 8, 9, 17 or 35 through 54 make
                        ' no call.
                        If (i >= 1 And i <= 7) Or (i >= 10 And i <= 16) Or (i >= 19 And i <= 25) Or (i >= 28 And i <= 34) Then
                            mae.HEN前("HENY101F41", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, i, Mn.複保F, StHcd組, 887)  '17/03/06 887追加計算式へ
                        End If
                    Next i
                    ' Runs once after the loop with index 0, still inside the Try, so mae.Close in
                    ' the Finally covers it too.
                    mae.HEN前("HENY101F42", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)    '17/03/06 887追加計算式へ
                Finally
                    ' Closing in Finally releases mae even when a HEN前 call throws; the exception
                    ' still leaves the handler, because nothing here catches it.
                    mae.Close()
                End Try
                ' The kou sequence starts only after mae has been closed, so the two are never
                ' open at the same time in this handler.
                kou.Open()
                Try
                    ' The year and both numbers are copied onto kou before the calls, because the
                    ' calls below receive only the argument 0.
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H094F更1(0)     '17/08/17
                    kou.H094F更2(0)     '17/08/17
                Finally
                    kou.Close()
                End Try
            End If
            ' Response.Redirect with no second argument ends the response, so the 処理4, 処理5 and 処理6
            ' branches never run in a request that reaches this line.
            Response.Redirect("H094F画.aspx")
        End If

        ' The pt preparation is shared: it runs once when either the print flag or the CSV flag is
        ' set, and before both of them.
        If 処理4.Checked = True Or 処理5.Checked = True Then
            ' Open and the five assignments sit outside the Try, so only failures in the four
            ' H094FS calls reach the Catch.
            pt.Open()
            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            ' gdiv and gﾈﾝｹﾞﾂ are passed to pt here and not to kou.
            pt.gdiv = gdiv          '16/10/19 
            Try
                ' The first two steps take Mn.複保F, and the last two take no argument.
                pt.H094FS1(Mn.複保F)   '16/05/27
                pt.H094FS2(Mn.複保F)   '16/05/27
                pt.H094FS3()            '17/06/08 ここから
                pt.H094FS4()
            Catch ex As Exception
                ' The error is shown through JMsgBox and ends the handler, so the print and CSV
                ' branches below do not run after a failed preparation.
                JMsgBox("準備処理　様式９－４附表", ex.Message)
                Exit Sub
            Finally
                ' This Finally also runs on the Exit Sub path above, so pt is closed whether or
                ' not preparation succeeded.
                pt.Close()
            End Try
        End If

        ' The flags are tested separately, so if both 処理4 and 処理5 are checked, printing and CSV
        ' naming both run in the same click.
        If 処理4.Checked = True Then
            ' Each handler passes its own number, 23 through 30, in the order the handlers appear.
            PriSelSet(23)   '印刷範囲選択
            Window_Open("HPRINT.aspx?P=H", "様式９－４附表")
            ' Here and in the other 9-4 and 7-1/7-2 handlers, HS印 takes StHcd組 and 887 as its last
            ' two arguments, matching the HEN前 calls.
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            ' The year is passed twice, and the page text HNM.Text is included with the action
            ' label.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－４附表", "")
            ' Runs only after printing, not after CSV naming or PDF display.
            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            ' The second argument names the data, the third is the title, and the fourth is the
            ' download file name.
            CSVFILE_NAME_SET(Mn.複保F, "HY0904F1", "様式９－４附表", "変様9-4附.csv")
        End If
        If 処理6.Checked = True Then
            ' If gﾈﾝﾄﾞ is a date in 2017, Y is "2017" and the window opens PDF/H090400F_2017.pdf.
            Dim Y As String = gﾈﾝﾄﾞ.ToString("yyyy")
            Window_Open("PDF/H090400F_" & Y & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Same flow as 様0904F_Click, but with a single HEN前 call, one kou step and no pt preparation
    ''' before print or CSV.
    ''' </summary>
    Protected Sub 様0904_Click(sender As Object, e As EventArgs) Handles 様0904.Click

        Prs_処理Ctrl()
        If 処理2.Checked = True Then
            If gLock = 0 Then
                mae.Open()
                Try
                    ' Index 0 is passed, as in the single non-looped call of 様0904F_Click.
                    mae.HEN前("HENY10114", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887) '17/03/06 887追加計算式へ
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' Sets kou's year and numbers first, as in the other handlers, because this
                    ' call also receives only 0.
                    kou.H0904更(0)     '17/08/17
                Finally
                    kou.Close()
                End Try
            End If
            ' The redirect ends the response, so the print, CSV and PDF checks below run only when
            ' 処理2 is not checked.
            Response.Redirect("H0904画.aspx")
        End If

        If 処理4.Checked = True Then
            PriSelSet(24)   '印刷範囲選択
            Window_Open("HPRINT.aspx?P=H", "様式９－４")
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－４", "")
            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0904", "様式９－４", "変様9-4.csv")
        End If
        If 処理6.Checked = True Then
            Dim Y As String = gﾈﾝﾄﾞ.ToString("yyyy")
            Window_Open("PDF/H090400_" & Y & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Handles the 7-A/B form, whose mae and print calls differ from the 9-4 and 7-1/7-2 handlers
    ''' in the last two arguments.
    ''' </summary>
    Protected Sub 様070A_Click(sender As Object, e As EventArgs) Handles 様070A.Click

        Prs_処理Ctrl()
        If 処理2.Checked = True Then
            If gLock = 0 Then
                mae.Open()
                Try
                    ' The last two arguments are 1 and EdHcd市 instead of StHcd組 and 887; this
                    ' pairing is repeated in HS印 below and in 様070AZ_Click.
                    mae.HEN前("HENY08001", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市) '17/03/06 EdHCD市追加計算式へ
                    mae.HEN前("HENY08002", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市) '17/03/06 EdHCD市追加計算式へ
                    mae.HEN前("HENY08003", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市) '17/03/06 EdHCD市追加計算式へ
                    ' HENY08001A and HENY08003A are also the only two codes that 様070AZ_Click
                    ' runs.
                    mae.HEN前("HENY08001A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市) '17/03/06 EdHCD市追加計算式へ
                    mae.HEN前("HENY08003A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市) '17/03/06 EdHCD市追加計算式へ
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' The calls run strictly in this order inside one Try; if any call throws, the
                    ' rest are skipped, but kou is still closed.
                    kou.H07更CL1(0)     '17/08/17
                    kou.H07更CL2(0)     '17/08/17
                    kou.H07更CL3(0)     '17/08/17
                    kou.H07Z更CL1(0)    '17/08/17
                    kou.H07Z更CL2(0)    '17/08/17
                    kou.H07更11(0)      '17/08/17
                    kou.H07Z更11(0)     '17/08/17
                    ' H07更ST appears four times, each time between the end of one numbered group
                    ' (1x, 2x, 3x, 4x) and the next call.
                    kou.H07更ST()       '17/04/07
                    kou.H07更12(0)      '17/08/17
                    kou.H07Z更12(0)     '17/08/17
                    kou.H07更13(0)      '17/08/17
                    kou.H07Z更13(0)     '17/08/17
                    kou.H07Z更14(0)     '17/08/17
                    kou.H07更21(0)      '17/08/17
                    kou.H07Z更21(0)     '17/08/17
                    kou.H07更ST()       '17/04/07
                    kou.H07更22(0)      '17/08/17
                    kou.H07Z更22(0)     '17/08/17
                    kou.H07更23(0)      '17/08/17
                    kou.H07Z更23(0)     '17/08/17
                    kou.H07Z更24(0)     '17/08/17
                    kou.H07Z更55()   '17/06/10
                    ' H07更13 and H07更23 run here a second time, after H07Z更55, so editing either
                    ' step affects two points in the sequence.
                    kou.H07更13(0)      '17/08/17
                    kou.H07更23(0)      '17/08/17
                    kou.H07更31(0)      '17/08/17
                    kou.H07更ST()       '17/04/07
                    kou.H07更32(0)      '17/08/17
                    kou.H07更33(0)      '17/08/17
                    kou.H07更41(0)      '17/08/17
                    kou.H07更ST()       '17/04/07
                    kou.H07更42(0)      '17/08/17
                    kou.H07更43(0)      '17/08/17
                    kou.H07更5(0)       '17/08/17
                    kou.H07更6(0)       '17/08/17
                Finally
                    kou.Close()
                End Try
            End If
            ' This screen is opened on every 処理2 click, whether or not gLock allowed the
            ' recalculation.
            Response.Redirect("H07画.aspx")
        End If

        If 処理4.Checked = True Then
            PriSelSet(25)   '印刷範囲選択
            Window_Open("HPRINT.aspx?P=H", "様式７－Ａ・Ｂ")
            ' Uses 1 and EdHcd市, matching the HEN前 calls of this form.
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, EdHcd市)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－Ａ・Ｂ", "")
            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY070A1", "様式７－Ａ・Ｂ", "変様7-A_B.csv")
        End If
        If 処理6.Checked = True Then
            Dim Y As String = gﾈﾝﾄﾞ.ToString("yyyy")
            Window_Open("PDF/H070A00_" & Y & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Continuation-sheet version of 様070A_Click: its two HEN前 codes and five kou calls all appear
    ''' in that handler's sequence too.
    ''' </summary>
    Protected Sub 様070AZ_Click(sender As Object, e As EventArgs) Handles 様070AZ.Click

        Prs_処理Ctrl()  '16/04/07
        If 処理2.Checked = True Then
            If gLock = 0 Then
                '画面項目初期化   
                mae.Open()
                Try
                    mae.HEN前("HENY08001A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市) '17/03/06 EdHCD市追加計算式へ
                    mae.HEN前("HENY08003A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市) '17/03/06 EdHCD市追加計算式へ
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' Only the 13/23 steps and H07更5 run, with the Z variants before the plain
                    ' ones, as they first appear in 様070A_Click's tail.
                    kou.H07Z更13(0)     '17/08/17
                    kou.H07Z更23(0)     '17/08/17
                    kou.H07更13(0)      '17/08/17
                    kou.H07更23(0)      '17/08/17
                    kou.H07更5(0)       '17/08/17
                Finally
                    kou.Close()
                End Try
            End If
            ' Redirects to the continuation screen instead of H07画.aspx.
            Response.Redirect("H07Z画.aspx")
        End If

        If 処理4.Checked = True Then
            PriSelSet(26)   '印刷範囲選択
            Window_Open("HPRINT.aspx?P=H", "様式７－Ａ続紙")
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, EdHcd市)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－Ａ続紙", "")
            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY070AZ", "様式７－Ａ続紙", "変様7-A続.csv")
        End If
        If 処理6.Checked = True Then
            Dim Y As String = gﾈﾝﾄﾞ.ToString("yyyy")
            Window_Open("PDF/H070A00Z_" & Y & ".pdf", "計算式表示")
        End If

    End Sub
    ''' <summary>
    ''' Handles form 7-1 with the same flow as 様070A_Click, but with StHcd組 and 887 as the last two
    ''' mae and print arguments.
    ''' </summary>
    Protected Sub 様0701_Click(sender As Object, e As EventArgs) Handles 様0701.Click

        Prs_処理Ctrl()  '16/04/07
        If 処理2.Checked = True Then
            If gLock = 0 Then
                '画面項目初期化   
                mae.Open()
                Try
                    ' The A-suffixed code HENY08011A is the single HEN前 call that 様0701Z_Click
                    ' repeats.
                    mae.HEN前("HENY08011", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887) '17/03/06 887追加計算式へ
                    mae.HEN前("HENY08012", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887) '17/03/06 887追加計算式へ
                    mae.HEN前("HENY08011A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887) '17/03/06 887追加計算式へ
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' The sequence mirrors 様070A_Click, with H0701 steps in place of H07 steps,
                    ' but it has no 14 step, no second 13 call and no 6 step.
                    kou.H0701更CL1(0)      '17/03/
                    kou.H0701更CL2(0)      '17/03/
                    kou.H0701Z更CL1(0)     '17/03/
                    kou.H0701更11(0)       '17/03/
                    ' As in the 7-A sequence, the ST step separates the numbered groups, and it is
                    ' called four times in all.
                    kou.H0701更ST()        '17/04/07
                    kou.H0701更12(0)       '17/03/
                    kou.H0701更13(0)       '17/03/
                    kou.H0701更21(0)       '17/03/
                    kou.H0701Z更21(0)      '17/03/
                    kou.H0701更ST()        '17/04/07
                    kou.H0701更22(0)       '17/03/
                    kou.H0701Z更22(0)      '17/03/
                    kou.H0701更23(0)       '17/03/
                    kou.H0701Z更23(0)      '17/03/
                    kou.H0701Z更24(0)      '17/03/
                    ' H0701Z更25 takes no argument, unlike the numbered steps around it.
                    kou.H0701Z更25()    '17/06/10
                    ' H0701更23 runs a second time here, after H0701Z更25.
                    kou.H0701更23(0)       '17/03/
                    kou.H0701更31(0)       '17/03/
                    kou.H0701更ST()        '17/04/07
                    kou.H0701更32(0)       '17/03/
                    kou.H0701更33(0)       '17/03/
                    kou.H0701更41(0)       '17/03/
                    kou.H0701更ST()        '17/04/07
                    kou.H0701更42(0)       '17/03/
                    kou.H0701更43(0)       '17/03/
                    kou.H0701更5(0)     '17/03/
                Finally
                    kou.Close()
                End Try
            End If
            ' The redirect ends the response, so the checks for 処理4, 処理5 and 処理6 are reached only
            ' when 処理2 is unchecked.
            Response.Redirect("H0701画.aspx")
        End If

        If 処理4.Checked = True Then
            PriSelSet(27)   '印刷範囲選択
            Window_Open("HPRINT.aspx?P=H", "様式７－１")
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－１", "")
            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY07011", "様式７－１", "変様7-1.csv")
        End If
        If 処理6.Checked = True Then
            Dim Y As String = gﾈﾝﾄﾞ.ToString("yyyy")
            Window_Open("PDF/H070100_" & Y & ".pdf", "計算式表示")
        End If


    End Sub

    ''' <summary>
    ''' Continuation-sheet handler for 7-1: it runs a three-call subset of 様0701_Click's kou
    ''' sequence.
    ''' </summary>
    Protected Sub 様0701Z_Click(sender As Object, e As EventArgs) Handles 様0701Z.Click

        Prs_処理Ctrl()  '16/04/07
        If 処理2.Checked = True Then
            If gLock = 0 Then
                '画面項目初期化   
                mae.Open()
                Try
                    mae.HEN前("HENY08011A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887) '17/03/06 887追加計算式へ
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' The Z step precedes the plain 23 step, as at the end of 様0701_Click's 2x
                    ' group.
                    kou.H0701Z更23(0)      '17/03/
                    kou.H0701更23(0)       '17/03/
                    kou.H0701更5(0)     '17/03/
                Finally
                    kou.Close()
                End Try
            End If
            ' Goes to the continuation screen, not H0701画.aspx.
            Response.Redirect("H0701Z画.aspx")
        End If

        If 処理4.Checked = True Then
            PriSelSet(28)   '印刷範囲選択
            Window_Open("HPRINT.aspx?P=H", "様式７－１続紙")
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－１続紙", "")
            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0701Z", "様式７－１続紙", "変様7-1続.csv")
        End If
        If 処理6.Checked = True Then
            Dim Y As String = gﾈﾝﾄﾞ.ToString("yyyy")
            Window_Open("PDF/H070100Z_" & Y & ".pdf", "計算式表示")
        End If


    End Sub

    ''' <summary>
    ''' Same structure as 様0701_Click, with H0702 steps and HENY0802x codes in place of the 7-1
    ''' ones.
    ''' </summary>
    Protected Sub 様0702_Click(sender As Object, e As EventArgs) Handles 様0702.Click

        Prs_処理Ctrl()  '16/04/07
        If 処理2.Checked = True Then
            If gLock = 0 Then
                '画面項目初期化   
                mae.Open()
                Try
                    mae.HEN前("HENY08021", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887) '17/03/06 887追加計算式へ
                    mae.HEN前("HENY08022", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887) '17/03/06 887追加計算式へ
                    mae.HEN前("HENY08021A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887) '17/03/06 887追加計算式へ
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0702更CL1(0)      '17/03/
                    kou.H0702更CL2(0)      '17/03/
                    kou.H0702Z更CL1(0)     '17/03/
                    kou.H0702更11(0)       '17/03/
                    kou.H0702更ST()        '17/04/07
                    kou.H0702更12(0)       '17/03/
                    kou.H0702更13(0)       '17/03/
                    kou.H0702更21(0)       '17/03/
                    kou.H0702Z更21(0)      '17/03/
                    kou.H0702更ST()        '17/04/07
                    kou.H0702更22(0)       '17/03/
                    kou.H0702Z更22(0)      '17/03/
                    kou.H0702更23(0)       '17/03/
                    kou.H0702Z更23(0)      '17/03/
                    kou.H0702Z更24(0)      '17/03/
                    ' Called without an argument, then followed by a second H0702更23 call.
                    kou.H0702Z更25()    '17/06/10
                    kou.H0702更23(0)       '17/03/
                    kou.H0702更31(0)       '17/03/
                    kou.H0702更ST()        '17/04/07
                    kou.H0702更32(0)       '17/03/
                    kou.H0702更33(0)       '17/03/
                    kou.H0702更41(0)       '17/03/
                    kou.H0702更ST()        '17/04/07
                    kou.H0702更42(0)       '17/03/
                    kou.H0702更43(0)       '17/03/
                    ' This is the last kou step; kou closes in the Finally that follows.
                    kou.H0702更5(0)     '17/03/
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("H0702画.aspx")
        End If

        If 処理4.Checked = True Then
            PriSelSet(29)   '印刷範囲選択
            Window_Open("HPRINT.aspx?P=H", "様式７－２")
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－２", "")
            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY07021", "様式７－２", "変様7-2.csv")
        End If
        If 処理6.Checked = True Then
            Dim Y As String = gﾈﾝﾄﾞ.ToString("yyyy")
            Window_Open("PDF/H070200_" & Y & ".pdf", "計算式表示")
        End If


    End Sub

    ''' <summary>
    ''' Continuation-sheet handler for 7-2, running a subset of 様0702_Click's calls.
    ''' </summary>
    Protected Sub 様0702Z_Click(sender As Object, e As EventArgs) Handles 様0702Z.Click

        Prs_処理Ctrl()  '16/04/07
        If 処理2.Checked = True Then
            If gLock = 0 Then
                '画面項目初期化   
                mae.Open()
                Try
                    mae.HEN前("HENY08021A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887) '17/03/06 887追加計算式へ
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0702Z更23(0)      '17/03/
                    kou.H0702更23(0)       '17/03/
                    ' The same three-call tail as 様0701Z_Click, using the H0702 steps.
                    kou.H0702更5(0)     '17/03/
                Finally
                    kou.Close()
                End Try
            End If
            ' Ends the response, so the branches below are reached only when 処理2 is unchecked.
            Response.Redirect("H0702Z画.aspx")
        End If

        If 処理4.Checked = True Then
            PriSelSet(30)   '印刷範囲選択
            Window_Open("HPRINT.aspx?P=H", "様式７－２続紙")
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－２続紙", "")
            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0702Z", "様式７－２続紙", "変様7-2続.csv")
        End If
        If 処理6.Checked = True Then
            Dim Y As String = gﾈﾝﾄﾞ.ToString("yyyy")
            ' The Z suffix in the PDF name separates the continuation-sheet file from H070200_ for
            ' the same year.
            Window_Open("PDF/H070200Z_" & Y & ".pdf", "計算式表示")
        End If


    End Sub

End Class
