Partial Public Class HMENU1
    Inherits System.Web.UI.Page

#Region "　ボタン　"
    ''' <summary>
    ''' For 様式６－２, aggregation reruns mae, then kou 転 and 更, then HS画 and the status refresh.
    ''' Editing rebuilds only when unlocked and then redirects. Printing selects 6, opens HPRINT and
    ''' records HS印, while CSV and PDF only set up later work.
    ''' </summary>
    Protected Sub 様0602_Click(sender As Object, e As EventArgs) Handles 様0602.Click
        ' Every form handler calls this first, before any 処理 radio button is tested.
        Prs_処理Ctrl()

        ' Each 処理 radio button is tested in its own If block, not ElseIf. Only 様式６－２ offers 処理1.
        If 処理1.Checked = True Then '【処理：チェックデータ】
            mae.Open()
            Try
                ' 様式６－２ passes StHcd組 (300) here, where every other form passes 1. The last argument,
                ' 887, is the same for all forms.
                mae.HEN前("HENY072", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
            Finally
                ' A failing HEN前 still closes mae, but the exception leaves the handler and
                ' nothing after it runs.
                mae.Close()
            End Try

            kou.Open()
            Try
                ' The update calls take only a flag, so year, prefecture and insurer numbers reach kou
                ' through these fields. They are set before the calls.
                kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                ' The aggregate path runs 転 and then 更 with Mn.複保F. The edit path below runs only 更,
                ' with 0.
                kou.H0602転(Mn.複保F)
                kou.H0602更(Mn.複保F)
            Finally
                kou.Close()
            End Try

            ' Screen records are written after kou is closed, using the same range as HEN前 above.
            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)

            ' The log entry passes the user, the year twice, the insurer name from HNM and the
            ' action text.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "データ集計処理　様式６－２", "")

            ' Aggregation refreshes both 有無 and 状況, while printing refreshes only 状況.
            Prs_有無Set()
            Prs_状況Set()

            ' The alert is only registered here. It appears once the page returns to the browser.
            JMsgBox("様式６－２", "データ集計処理が終了しました。")
        End If

        If 処理2.Checked = True Then '【処理：更新処理】
            ' Only gLock = 0 rebuilds the working tables. Any other value opens the edit screen on
            ' the tables as they stand.
            If gLock = 0 Then
                mae.Open()
                Try
                    ' This uses the same key as the aggregation path, but no 転 step follows in
                    ' kou.
                    mae.HEN前("HENY072", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' The flag is 0 here, where aggregation passes Mn.複保F.
                    kou.H0602更(0)
                Finally
                    kou.Close()
                End Try
            End If

            ' Response.Redirect(String) ends the response, so with 処理2 checked none of the print,
            ' CSV or PDF blocks below run. The redirect happens whether or not the lock skipped
            ' the refresh.
            Response.Redirect("H0602画.aspx")
        End If

        If 処理4.Checked = True Then '【処理：印刷処理】
            ' Print selection 6 is this form's selection for HPRINT.aspx.
            PriSelSet(6)

            ' The print window opens only after the handler ends, so HS印 and Log_Put have already
            ' run by then.
            Window_Open("HPRINT.aspx?P=H", "様式６－２印刷")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式６－２", "")

            Prs_状況Set()
        End If

        If 処理5.Checked = True Then '【処理：ＣＳＶ作成】
            ' Nothing is written here. The hidden fields it fills make Button3_Click run the
            ' export on the next postback.
            CSVFILE_NAME_SET(Mn.複保F, "HY0602", "様式６－２", "変様6-2.csv")
        End If

        If 処理6.Checked = True Then '【処理：計算式表示】
            ' The PDF name takes the four-digit year of gﾈﾝﾄﾞ, so a year N gives
            ' PDF/H060200_N.pdf. A file is needed for every fiscal year that can be selected.
            Window_Open("PDF/H060200_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub

    ''' <summary>
    ''' For 様式８－１附表, editing runs 61 HEN前 calls and two kou updates, then redirects. Printing and
    ''' CSV both depend on the pt block. If any pt step throws, the handler alerts and stops, so no
    ''' print, CSV or PDF step runs.
    ''' </summary>
    Protected Sub 様0801F_Click(sender As Object, e As EventArgs) Handles 様0801F.Click

        ' s is reused as the loop index. It holds 61 after the loop and is not read again.
        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked = True Then '【処理：更新処理】

            If gLock = 0 Then

                mae.Open()
                Try

                    ' HENY09F11 is run once for each index 1 to 60. HENY09F12 then follows once with
                    ' index 0.
                    For s = 1 To 60
                        ' The index s goes in as the fifth argument, where single-call forms pass
                        ' 0. Sixty indexed calls plus the closing call make 61 runs.
                        mae.HEN前("HENY09F11", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, 1, 887)
                    Next

                    mae.HEN前("HENY09F12", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)

                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' 更1 runs before 更2, both with flag 0, within one Open and Close of kou.
                    kou.H081F更1(0)
                    kou.H081F更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H081F画.aspx")
        End If

        ' One preparation run serves both printing and CSV creation. It runs only once even when
        ' both are checked.
        If 処理4.Checked = True Or 処理5.Checked = True Then '【処理：印刷処理、ＣＳＶ作成】

            ' pt.Open sits outside the Try. If it throws, there is no alert and no Close, and the
            ' exception leaves the handler.
            pt.Open()

            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            ' gﾈﾝｹﾞﾂ and gdiv are passed on only to pt for the preparation steps.
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv

            Try
                ' Steps S1 to S4 take Mn.複保F, and S5 to S8 take nothing. They run in numeric order
                ' and stop at the first exception.
                pt.H081FS1(Mn.複保F)
                pt.H081FS2(Mn.複保F)
                pt.H081FS3(Mn.複保F)
                pt.H081FS4(Mn.複保F)
                pt.H081FS5()
                pt.H081FS6()
                pt.H081FS7()
                pt.H081FS8()
            Catch ex As Exception
                ' Exit Sub still runs the Finally, so pt is closed before returning. ex.Message
                ' becomes the second alert line, with quotes and line breaks removed.
                JMsgBox("準備処理　様式８－１附表", ex.Message)
                Exit Sub
            Finally
                ' Close is in Finally, so pt is released on success and on failure alike.
                pt.Close()
            End Try
        End If

        If 処理4.Checked = True Then '【処理：印刷処理】

            ' Print selection 7 is for 様式８－１附表.
            PriSelSet(7)

            Window_Open("HPRINT.aspx?P=H", "様式８－１附表印刷")

            ' This form and the 様式８ forms below pass 1 as the lower bound to HS印, where 様式６－２
            ' passes StHcd組.
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－１附表", "")

            Prs_状況Set()
        End If

        If 処理5.Checked = True Then '【処理：ＣＳＶ作成】
            ' The key and file name set here are what Button3_Click later exports.
            CSVFILE_NAME_SET(Mn.複保F, "HY0801F1", "様式８－１附表", "変様8-1附.csv")
        End If

        If 処理6.Checked = True Then '【処理：計算式表示】
            Window_Open("PDF/H080100F_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Same flow as 様0801F_Click for the 続紙 form. It uses HENY092F11 and HENY092F12, the FZ update
    ''' and preparation steps, and the screen H081FZ画.aspx.
    ''' </summary>
    Protected Sub 様0801FZ_Click(sender As Object, e As EventArgs) Handles 様0801FZ.Click

        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked = True Then '【処理：更新処理】

            If gLock = 0 Then
                mae.Open()
                Try

                    For s = 1 To 60
                        ' The index again runs 1 to 60, then HENY092F12 runs once with 0.
                        mae.HEN前("HENY092F11", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, 1, 887)
                    Next

                    mae.HEN前("HENY092F12", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)

                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H081FZ更1(0)
                    kou.H081FZ更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H081FZ画.aspx")
        End If

        If 処理4.Checked = True Or 処理5.Checked = True Then '【処理：印刷処理、ＣＳＶ作成】

            ' As in 様0801F_Click, an exception from Open here skips both the alert and Close.
            pt.Open()

            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv

            Try
                pt.H081FZS1(Mn.複保F)
                pt.H081FZS2(Mn.複保F)
                pt.H081FZS3(Mn.複保F)
                pt.H081FZS4(Mn.複保F)
                pt.H081FZS5()
                pt.H081FZS6()
                pt.H081FZS7()
                pt.H081FZS8()
            Catch ex As Exception
                ' A failure here stops the handler before printing, CSV or PDF. pt is closed by
                ' the Finally.
                JMsgBox("準備処理　様式８－１附表続紙", ex.Message)
                Exit Sub
            Finally
                pt.Close()
            End Try
        End If

        If 処理4.Checked = True Then '【処理：印刷処理】

            ' This form passes 選択数 (44) instead of continuing the 6 to 13 sequence used by the
            ' other forms. Each form passes its own print selection number.
            PriSelSet(選択数)

            Window_Open("HPRINT.aspx?P=H", "様式８－１附表続紙印刷")

            ' The lower bound 1 matches 様0801F_Click.
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－１附表続紙", "")

            Prs_状況Set()
        End If

        If 処理5.Checked = True Then '【処理：ＣＳＶ作成】
            CSVFILE_NAME_SET(Mn.複保F, "HY0801FZ1", "様式８－１附表続紙", "変様8-1附続.csv")
        End If

        If 処理6.Checked = True Then '【処理：計算式表示】
            Window_Open("PDF/H080100FZ_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub

    ''' <summary>
    ''' This is a single-call form, with one HEN前 at index 0, one kou update and no pt preparation.
    ''' Printing and CSV therefore start directly.
    ''' </summary>
    Protected Sub 様0801_Click(sender As Object, e As EventArgs) Handles 様0801.Click
        Prs_処理Ctrl()

        If 処理2.Checked = True Then '【処理：更新処理】
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY091", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0801更(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H0801画.aspx")
        End If

        If 処理4.Checked = True Then '【処理：印刷処理】
            ' Print selection 8 is for 様式８－１.
            PriSelSet(8)

            Window_Open("HPRINT.aspx?P=H", "様式８－１印刷")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－１", "")

            Prs_状況Set()
        End If

        If 処理5.Checked = True Then '【処理：ＣＳＶ作成】
            ' The CSV key is HY0801, and the file name is 変様8-1.csv.
            CSVFILE_NAME_SET(Mn.複保F, "HY0801", "様式８－１", "変様8-1.csv")
        End If

        If 処理6.Checked = True Then '【処理：計算式表示】
            Window_Open("PDF/H080100_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub

    ''' <summary>
    ''' Mirrors 様0801F_Click for 様式８－２附表. It uses HENY09F21 and HENY09F22, H082F更1 and H082F更2,
    ''' eight H082FS steps and print selection 9.
    ''' </summary>
    Protected Sub 様0802F_Click(sender As Object, e As EventArgs) Handles 様0802F.Click

        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked = True Then '【処理：更新処理】

            If gLock = 0 Then

                mae.Open()
                Try

                    For s = 1 To 60
                        mae.HEN前("HENY09F21", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, 1, 887)
                    Next

                    mae.HEN前("HENY09F22", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)

                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H082F更1(0)
                    kou.H082F更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H082F画.aspx")
        End If

        If 処理4.Checked = True Or 処理5.Checked = True Then '【処理：印刷処理、ＣＳＶ作成】

            pt.Open()

            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv

            Try
                ' The H082FS steps follow the same split as 8-1: S1 to S4 take Mn.複保F, and S5 to
                ' S8 take nothing.
                pt.H082FS1(Mn.複保F)
                pt.H082FS2(Mn.複保F)
                pt.H082FS3(Mn.複保F)
                pt.H082FS4(Mn.複保F)
                pt.H082FS5()
                pt.H082FS6()
                pt.H082FS7()
                pt.H082FS8()
            Catch ex As Exception
                JMsgBox("準備処理　様式８－２附表", ex.Message)
                Exit Sub
            Finally
                pt.Close()
            End Try
        End If

        If 処理4.Checked = True Then '【処理：印刷処理】

            PriSelSet(9)

            Window_Open("HPRINT.aspx?P=H", "様式８－２附表印刷")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－２附表", "")

            Prs_状況Set()
        End If

        If 処理5.Checked = True Then '【処理：ＣＳＶ作成】
            ' The CSV key is HY0802F1, and the file name is 変様8-2附.csv.
            CSVFILE_NAME_SET(Mn.複保F, "HY0802F1", "様式８－２附表", "変様8-2附.csv")
        End If

        If 処理6.Checked = True Then '【処理：計算式表示】
            Window_Open("PDF/H080200F_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Mirrors 様0801FZ_Click for 様式８－２附表続紙. It uses HENY092F21 and HENY092F22, the H082FZ steps and
    ''' print selection 10.
    ''' </summary>
    Protected Sub 様0802FZ_Click(sender As Object, e As EventArgs) Handles 様0802FZ.Click

        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked = True Then '【処理：更新処理】

            If gLock = 0 Then
                mae.Open()
                Try

                    For s = 1 To 60
                        mae.HEN前("HENY092F21", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, 1, 887)
                    Next

                    mae.HEN前("HENY092F22", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)

                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H082FZ更1(0)
                    kou.H082FZ更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H082FZ画.aspx")
        End If

        If 処理4.Checked = True Or 処理5.Checked = True Then '【処理：印刷処理、ＣＳＶ作成】

            pt.Open()

            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv

            Try
                pt.H082FZS1(Mn.複保F)
                pt.H082FZS2(Mn.複保F)
                pt.H082FZS3(Mn.複保F)
                pt.H082FZS4(Mn.複保F)
                pt.H082FZS5()
                pt.H082FZS6()
                pt.H082FZS7()
                pt.H082FZS8()
            Catch ex As Exception
                ' An alert with this title stops the handler, so no print, CSV or PDF step runs
                ' for this click.
                JMsgBox("準備処理　様式８－２附表続紙", ex.Message)
                Exit Sub
            Finally
                pt.Close()
            End Try
        End If

        If 処理4.Checked = True Then '【処理：印刷処理】

            PriSelSet(10)

            Window_Open("HPRINT.aspx?P=H", "様式８－２附表続紙印刷")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－２附表続紙", "")

            Prs_状況Set()
        End If

        If 処理5.Checked = True Then '【処理：ＣＳＶ作成】
            CSVFILE_NAME_SET(Mn.複保F, "HY0802FZ1", "様式８－２附表続紙", "変様8-2附続.csv")
        End If

        If 処理6.Checked = True Then '【処理：計算式表示】
            Window_Open("PDF/H080200FZ_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' A single-call form like 様0801_Click. It uses HENY0912 and H0802更, print selection 11 and
    ''' screen H0802画.aspx.
    ''' </summary>
    Protected Sub 様0802_Click(sender As Object, e As EventArgs) Handles 様0802.Click
        Prs_処理Ctrl()

        If 処理2.Checked = True Then '【処理：更新処理】
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY0912", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0802更(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H0802画.aspx")
        End If

        If 処理4.Checked = True Then '【処理：印刷処理】
            PriSelSet(11)

            Window_Open("HPRINT.aspx?P=H", "様式８－２印刷")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－２", "")

            Prs_状況Set()
        End If

        If 処理5.Checked = True Then '【処理：ＣＳＶ作成】
            CSVFILE_NAME_SET(Mn.複保F, "HY0802", "様式８－２", "変様8-2.csv")
        End If

        If 処理6.Checked = True Then '【処理：計算式表示】
            Window_Open("PDF/H080200_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the other 附表 handlers for 様式８－３附表, but with 36 indexed HEN前 calls and four pt
    ''' preparation steps.
    ''' </summary>
    Protected Sub 様0803F_Click(sender As Object, e As EventArgs) Handles 様0803F.Click

        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked = True Then '【処理：更新処理】

            If gLock = 0 Then

                mae.Open()
                Try

                    ' This form loops 1 to 36, where the other 附表 forms loop 1 to 60. The bounds are
                    ' per form and not shared.
                    For s = 1 To 36
                        mae.HEN前("HENY09F31", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, 1, 887)
                    Next

                    mae.HEN前("HENY09F32", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)

                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' 更1 runs before 更2, both with flag 0.
                    kou.H083F更1(0)
                    kou.H083F更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H083F画.aspx")
        End If

        If 処理4.Checked = True Or 処理5.Checked = True Then '【処理：印刷処理、ＣＳＶ作成】

            pt.Open()

            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv

            Try
                ' Only S1 and S2 take Mn.複保F, while S3 and S4 take no argument. A throw in any of
                ' them skips printing and CSV.
                pt.H083FS1(Mn.複保F)
                pt.H083FS2(Mn.複保F)
                pt.H083FS3()
                pt.H083FS4()
            Catch ex As Exception
                JMsgBox("準備処理　様式８－３附表", ex.Message)
                Exit Sub
            Finally
                pt.Close()
            End Try

        End If

        If 処理4.Checked = True Then '【処理：印刷処理】

            ' Print selection 12 is for 様式８－３附表.
            PriSelSet(12)

            Window_Open("HPRINT.aspx?P=H", "様式８－３附表")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－３附表", "")

            Prs_状況Set()
        End If

        If 処理5.Checked = True Then '【処理：ＣＳＶ作成】
            CSVFILE_NAME_SET(Mn.複保F, "HY0803F1", "様式８－３附表", "変様8-3附.csv")
        End If

        If 処理6.Checked = True Then '【処理：計算式表示】
            Window_Open("PDF/H080300F_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' A single-call form using HENY0913 and H0803更, print selection 13 and screen H0803画.aspx.
    ''' </summary>
    Protected Sub 様0803_Click(sender As Object, e As EventArgs) Handles 様0803.Click
        Prs_処理Ctrl()

        If 処理2.Checked = True Then '【処理：更新処理】
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY0913", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0803更(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H0803画.aspx")
        End If

        If 処理4.Checked = True Then '【処理：印刷処理】
            PriSelSet(13)

            Window_Open("HPRINT.aspx?P=H", "様式８－３")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－３", "")

            Prs_状況Set()
        End If

        If 処理5.Checked = True Then '【処理：ＣＳＶ作成】
            ' The CSV key is HY0803, and the file name is 変様8-3.csv.
            CSVFILE_NAME_SET(Mn.複保F, "HY0803", "様式８－３", "変様8-3.csv")
        End If

        If 処理6.Checked = True Then '【処理：計算式表示】
            ' The PDF name is H080300_ plus the four-digit year of gﾈﾝﾄﾞ.
            Window_Open("PDF/H080300_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub
#End Region

End Class
