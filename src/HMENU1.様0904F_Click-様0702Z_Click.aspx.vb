' Handlers for a set of form buttons, each running the same flow chosen by the 処理 check controls:
' data entry (処理2), print (処理4), CSV (処理5) and a yearly formula PDF (処理6). When gLock is 0, data
' entry calls mae.HEN前 once per source name. It then copies the page's year and code fields onto
' kou, runs kou's update steps in a fixed order and redirects to the form's own entry page. Each
' helper object is opened before use and closed in a Finally block, so it is closed even when a
' step throws. Print and CSV use the same year and code fields, and only 様0904F_Click runs a pt
' preparation step before them.
Imports System.Data.SqlClient

Partial Public Class HMENU1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds the 9-4 appendix form. Its data-entry branch copies 28 numbered rows plus one more
    ''' source, and print or CSV first rebuilds data through pt.
    ''' </summary>
    Protected Sub 様0904F_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様0904F.Click

        Dim i As Integer

        Prs_処理Ctrl()                                   '画面/ＣＳＶ制御

        ''データ入力
        If 処理2.Checked = True Then
            ' Copying and updating run only when gLock is 0. When it is not, nothing is written,
            ' but the redirect below still happens, so a locked user still reaches the entry page.
            If gLock = 0 Then
                mae.Open()
                Try
                    ' Only four blocks of seven numbers pass the test below: 1-7, 10-16, 19-25 and
                    ' 28-34, which gives 28 calls. The values 8, 9, 17, 18, 26 and 27 are skipped,
                    ' and so is every value from 35 to 54, so raising the upper bound alone adds
                    ' no calls.
                    For i = 1 To 54
                        If (i >= 1 And i <= 7) Or
                        (i >= 10 And i <= 16) Or
                        (i >= 19 And i <= 25) Or
                        (i >= 28 And i <= 34) Then
                            mae.HEN前("HENY101F41", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, i, Mn.複保F, StHcd組, 887)
                        End If
                    Next i
                    ' The F42 source is copied once, with 0 in the numbered slot, after all the
                    ' numbered F41 rows.
                    mae.HEN前("HENY101F42", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    ' Runs even if a HEN前 call throws, so mae is not left open; the exception then
                    ' skips the kou step below.
                    mae.Close()
                End Try

                ' kou is opened only after mae is closed, so the two are never open together in
                ' this handler.
                kou.Open()
                Try
                    ' The year and code values go onto kou's own fields rather than being passed
                    ' as arguments. They are set before H094F更1 and H094F更2, which take only 0.
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H094F更1(0)
                    kou.H094F更2(0)
                Finally
                    kou.Close()
                End Try
            End If
            ' Response.Redirect with only a URL ends the current response. So when data entry is
            ' chosen, none of the print, CSV or PDF branches below run in the same click.
            Response.Redirect("H094F画.aspx")
        End If

        '準備処理
        If 処理4.Checked = True Or 処理5.Checked = True Then
            pt.Open()
            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv

            Try
                ' The four steps run in order, and only the first two take Mn.複保F. The first step
                ' that throws skips the rest and goes to the Catch.
                pt.H094FS1(Mn.複保F)
                pt.H094FS2(Mn.複保F)
                pt.H094FS3()
                pt.H094FS4()

            Catch ex As Exception
                ' The exception is reported here and ends the handler, so the print and CSV
                ' branches below do not run on whatever data was built.
                JMsgBox("準備処理　様式９－４附表", ex.Message)
                Exit Sub

            Finally
                ' This Finally still runs when the Catch exits the handler, so pt is closed on
                ' both success and failure.
                pt.Close()
            End Try
        End If

        '印刷処理
        If 処理4.Checked = True Then
            ' Each handler passes its own number here, from 23 through 30, before the print window
            ' is opened.
            Call PriSelSet(23)
            Call Window_Open("HPRINT.aspx?P=H", "様式９－４附表")
            ' The last two arguments match those given to mae.HEN前 in the same handler: StHcd組 and
            ' 887 here, 1 and EdHcd市 for the 7-A forms. Both branches therefore receive the same
            ' pair.
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            ' The log entry is written after the print call, so a print call that throws leaves no
            ' log line.
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－４附表", "")
            Call Prs_状況Set()
        End If

        'CSV
        If 処理5.Checked = True Then
            ' Each handler passes its own form code, caption and CSV file name.
            Call CSVFILE_NAME_SET(Mn.複保F, "HY0904F1", "様式９－４附表", "変様9-4附.csv")
        End If

        '計算式 20120822 
        If 処理6.Checked = True Then
            ' The file name ends in the four-digit year of gﾈﾝﾄﾞ, so each year needs its own PDF
            ' under PDF/. The F after H090400 keeps the appendix formula apart from the main 9-4
            ' one.
            Window_Open("PDF/H090400F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Builds the main 9-4 form from a single source with one update step. Unlike 様0904F_Click, it
    ''' has no pt preparation before print or CSV.
    ''' </summary>
    Protected Sub 様0904_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様0904.Click

        Prs_処理Ctrl()                                   '画面/ＣＳＶ制御

        ''データ入力
        If 処理2.Checked = True Then
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY10114", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0904更(0)
                Finally
                    kou.Close()
                End Try

            End If
            Response.Redirect("H0904画.aspx")
        End If

        '印刷処理
        If 処理4.Checked = True Then
            Call PriSelSet(24)
            Call Window_Open("HPRINT.aspx?P=H", "様式９－４")
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－４", "")
            Call Prs_状況Set()
        End If

        'CSV
        If 処理5.Checked = True Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY0904", "様式９－４", "変様9-4.csv")
        End If

        '計算式 20120822 
        If 処理6.Checked = True Then
            Window_Open("PDF/H090400_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Handles the combined 7-A and 7-B form. Its mae and print calls pass 1 and EdHcd市, where the
    ''' 9-4, 7-1 and 7-2 handlers pass StHcd組 and 887.
    ''' </summary>
    Protected Sub 様070A_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様070A.Click

        Prs_処理Ctrl()
        ''データ入力
        If 処理2.Checked = True Then
            If gLock = 0 Then
                mae.Open()
                Try
                    ' Five sources are copied. The two with the A suffix are the same pair that
                    ' 様070AZ_Click copies on its own.
                    mae.HEN前("HENY08001", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市)
                    mae.HEN前("HENY08002", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市)
                    mae.HEN前("HENY08003", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市)
                    mae.HEN前("HENY08001A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市)
                    mae.HEN前("HENY08003A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                Try
                    ' The updates run by section: clear steps (CL) first, then groups 1x, 2x, 3x
                    ' and 4x, each with H07更ST() after its first step or steps, and the Z steps
                    ' next to their plain counterparts. H07更13 and H07更23 run a second time after
                    ' H07Z更55, and steps 5 and 6 end the sequence.
                    kou.H07更CL1(0)
                    kou.H07更CL2(0)
                    kou.H07更CL3(0)
                    kou.H07Z更CL1(0)
                    kou.H07Z更CL2(0)
                    kou.H07更11(0)
                    kou.H07Z更11(0)
                    kou.H07更ST()
                    kou.H07更12(0)
                    kou.H07Z更12(0)
                    kou.H07更13(0)
                    kou.H07Z更13(0)
                    kou.H07Z更14(0)
                    kou.H07更21(0)
                    kou.H07Z更21(0)
                    kou.H07更ST()
                    kou.H07更22(0)
                    kou.H07Z更22(0)
                    kou.H07更23(0)
                    kou.H07Z更23(0)
                    kou.H07Z更24(0)
                    kou.H07Z更55()
                    kou.H07更13(0)
                    kou.H07更23(0)
                    kou.H07更31(0)
                    kou.H07更ST()
                    kou.H07更32(0)
                    kou.H07更33(0)
                    kou.H07更41(0)
                    kou.H07更ST()
                    kou.H07更42(0)
                    kou.H07更43(0)
                    kou.H07更5(0)
                    kou.H07更6(0)
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("H07画.aspx")
        End If

        ''印刷処理
        If 処理4.Checked = True Then
            Call PriSelSet(25)
            Call Window_Open("HPRINT.aspx?P=H", "様式７－Ａ・Ｂ")
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, EdHcd市)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－Ａ・Ｂ", "")
            Call Prs_状況Set()
        End If

        'CSV
        If 処理5.Checked = True Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY070A1", "様式７－Ａ・Ｂ", "変様7-A_B.csv")
        End If

        '計算式 20120822 
        If 処理6.Checked = True Then
            Window_Open("PDF/H070A00_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Handles the 7-A continuation sheet. It repeats only the A-suffix copies and five update
    ''' steps of 様070A_Click: the Z steps 13 and 23 before their plain forms, then 5.
    ''' </summary>
    Protected Sub 様070AZ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様070AZ.Click

        Prs_処理Ctrl()
        ''データ入力
        If 処理2.Checked = True Then
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY08001A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市)
                    mae.HEN前("HENY08003A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H07Z更13(0)
                    kou.H07Z更23(0)
                    kou.H07更13(0)
                    kou.H07更23(0)
                    kou.H07更5(0)
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("H07Z画.aspx")
        End If

        ''印刷処理
        If 処理4.Checked = True Then
            Call PriSelSet(26)
            Call Window_Open("HPRINT.aspx?P=H", "様式７－Ａ続紙")
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, EdHcd市)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－Ａ続紙", "")
            Call Prs_状況Set()
        End If

        'CSV
        If 処理5.Checked = True Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY070AZ", "様式７－Ａ続紙", "変様7-A続.csv")
        End If

        '計算式 20120822 
        If 処理6.Checked = True Then
            Window_Open("PDF/H070A00Z_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Handles form 7-1, with the same shape as 様070A_Click but numbered 0701. It passes StHcd組 and
    ''' 887, copies three sources and has no sixth update step.
    ''' </summary>
    Protected Sub 様0701_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様0701.Click

        Prs_処理Ctrl()
        ''データ入力
        If 処理2.Checked = True Then
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY08011", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                    mae.HEN前("HENY08012", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                    mae.HEN前("HENY08011A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' Follows the same sectioned order as the 7-A updates, with one fewer clear
                    ' step. H0701更23 runs twice, the second time after H0701Z更25.
                    kou.H0701更CL1(0)
                    kou.H0701更CL2(0)
                    kou.H0701Z更CL1(0)
                    kou.H0701更11(0)
                    kou.H0701更ST()
                    kou.H0701更12(0)
                    kou.H0701更13(0)
                    kou.H0701更21(0)
                    kou.H0701Z更21(0)
                    kou.H0701更ST()
                    kou.H0701更22(0)
                    kou.H0701Z更22(0)
                    kou.H0701更23(0)
                    kou.H0701Z更23(0)
                    kou.H0701Z更24(0)
                    kou.H0701Z更25()
                    kou.H0701更23(0)
                    kou.H0701更31(0)
                    kou.H0701更ST()
                    kou.H0701更32(0)
                    kou.H0701更33(0)
                    kou.H0701更41(0)
                    kou.H0701更ST()
                    kou.H0701更42(0)
                    kou.H0701更43(0)
                    kou.H0701更5(0)
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("H0701画.aspx")
        End If

        ''印刷処理
        If 処理4.Checked = True Then
            Call PriSelSet(27)
            Call Window_Open("HPRINT.aspx?P=H", "様式７－１")
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－１", "")
            Call Prs_状況Set()
        End If

        'CSV
        If 処理5.Checked = True Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY07011", "様式７－１", "変様7-1.csv")
        End If

        '計算式 20120822 
        If 処理6.Checked = True Then
            Window_Open("PDF/H070100_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Continuation sheet for 7-1: copies only the A-suffix source and runs the 23 and 5 steps,
    ''' with the Z step first.
    ''' </summary>
    Protected Sub 様0701Z_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様0701Z.Click

        Prs_処理Ctrl()
        ''データ入力
        If 処理2.Checked = True Then
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY08011A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0701Z更23(0)
                    kou.H0701更23(0)
                    kou.H0701更5(0)
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("H0701Z画.aspx")
        End If

        ''印刷処理
        If 処理4.Checked = True Then
            Call PriSelSet(28)
            Call Window_Open("HPRINT.aspx?P=H", "様式７－１続紙")
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－１続紙", "")
            Call Prs_状況Set()
        End If

        'CSV
        If 処理5.Checked = True Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY0701Z", "様式７－１続紙", "変様7-1続.csv")
        End If

        '計算式 20120822 
        If 処理6.Checked = True Then
            Window_Open("PDF/H070100Z_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Form 7-2 mirrors 様0701_Click step for step, with 0702 in every source and method name, so
    ''' each change to the 7-1 sequence has a matching place here.
    ''' </summary>
    Protected Sub 様0702_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様0702.Click

        Prs_処理Ctrl()
        ''データ入力
        If 処理2.Checked = True Then
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY08021", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                    mae.HEN前("HENY08022", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                    mae.HEN前("HENY08021A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0702更CL1(0)
                    kou.H0702更CL2(0)
                    kou.H0702Z更CL1(0)
                    kou.H0702更11(0)
                    kou.H0702更ST()
                    kou.H0702更12(0)
                    kou.H0702更13(0)
                    kou.H0702更21(0)
                    kou.H0702Z更21(0)
                    kou.H0702更ST()
                    kou.H0702更22(0)
                    kou.H0702Z更22(0)
                    kou.H0702更23(0)
                    kou.H0702Z更23(0)
                    kou.H0702Z更24(0)
                    kou.H0702Z更25()
                    kou.H0702更23(0)
                    kou.H0702更31(0)
                    kou.H0702更ST()
                    kou.H0702更32(0)
                    kou.H0702更33(0)
                    kou.H0702更41(0)
                    kou.H0702更ST()
                    kou.H0702更42(0)
                    kou.H0702更43(0)
                    kou.H0702更5(0)
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("H0702画.aspx")
        End If

        ''印刷処理
        If 処理4.Checked = True Then
            Call PriSelSet(29)
            Call Window_Open("HPRINT.aspx?P=H", "様式７－２")
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－２", "")
            Call Prs_状況Set()
        End If

        'CSV
        If 処理5.Checked = True Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY07021", "様式７－２", "変様7-2.csv")
        End If

        '計算式 20120822 
        If 処理6.Checked = True Then
            Window_Open("PDF/H070200_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Continuation sheet for 7-2, the 0702 counterpart of 様0701Z_Click.
    ''' </summary>
    Protected Sub 様0702Z_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様0702Z.Click

        Prs_処理Ctrl()
        ''データ入力
        If 処理2.Checked = True Then
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY08021A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0702Z更23(0)
                    kou.H0702更23(0)
                    kou.H0702更5(0)
                Finally
                    kou.Close()
                End Try
            End If
            ' The target is the continuation entry page, not the H0702 page used by 様0702_Click.
            Response.Redirect("H0702Z画.aspx")
        End If

        ''印刷処理
        If 処理4.Checked = True Then
            Call PriSelSet(30)
            Call Window_Open("HPRINT.aspx?P=H", "様式７－２続紙")
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－２続紙", "")
            Call Prs_状況Set()
        End If

        'CSV
        If 処理5.Checked = True Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY0702Z", "様式７－２続紙", "変様7-2続.csv")
        End If

        '計算式 20120822 
        If 処理6.Checked = True Then
            ' Like the CSV code above, the PDF name carries the Z suffix, which separates it from
            ' the main 7-2 formula file.
            Window_Open("PDF/H070200Z_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

End Class
