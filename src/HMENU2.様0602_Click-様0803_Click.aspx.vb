Imports System.Data.SqlClient

Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html


Partial Public Class HMENU2
    Inherits System.Web.UI.Page

    '*** 様式６－２　**************************************************************
    Protected Sub 様0602_Click(sender As Object, e As EventArgs) Handles 様0602.Click

        ' Prs_処理Ctrl is called before any option or gLock is read, so whatever it sets up is in
        ' place for every branch of this handler.
        Prs_処理Ctrl()

        ' The options are tested in separate If blocks, not ElseIf. If more than one were checked,
        ' each would run in order until the redirect.
        If 処理1.Checked Then
            ' mae is closed before kou is opened, so this page never has the two open at once.
            mae.Open()
            Try
                ' The range runs from StHcd組 to StHcd組 + 587, which is 300 to 887. The 8-series
                ' handlers pass 1 as the lower bound instead, which gives 1 to 887.
                mae.HEN前("HENY072", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, StHcd組 + 587)
            Finally
                ' Close sits in Finally, so mae is closed even when HEN前 throws. The exception
                ' then leaves the handler, and kou, HS画, the log entry and the message below do
                ' not run.
                mae.Close()
            End Try
            kou.Open()
            Try
                ' kou's year and codes are assigned before every kou call on this page. No call relies
                ' on values set by an earlier handler.
                kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                ' 転 runs before 更, and both take Mn.複保F. The update option below calls only 更, and
                ' passes 0.
                kou.H0602転(Mn.複保F)
                kou.H0602更(Mn.複保F)
            Finally
                ' As with mae, kou is closed in Finally, so a failing 転 or 更 step still closes it.
                ' The exception then leaves the handler and skips HS画 and the log entry.
                kou.Close()
            End Try

            ' HS画 runs only after kou is closed. It takes the same 0, flag and bounds as the HEN前
            ' call above, so it covers the range that was just prepared and updated.
            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, StHcd組 + 587)
            ' gﾈﾝﾄﾞ is passed as both year arguments of the log entry.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "データ集計処理　様式６－２", "")
            ' Only totalling refreshes Prs_有無Set. Print refreshes only Prs_状況Set.
            Prs_有無Set()
            Prs_状況Set()

            ' Only the totalling branch shows a completion message. The print, CSV and PDF
            ' branches of this handler finish without one.
            JMsgBox("様式６－２", "データ集計処理が終了しました。")
        End If

        If 処理2.Checked Then '更新
            ' When gLock is nonzero, the pre-update and update steps are skipped, but the redirect
            ' to the entry screen still happens.
            If gLock = 0 Then
                ' The update path repeats the HEN前 call of the totalling branch with identical
                ' arguments. Both options therefore start from the same preparation and differ
                ' only in the kou steps.
                mae.Open()
                Try
                    mae.HEN前("HENY072", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, StHcd組 + 587)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0602更(0)
                Finally
                    kou.Close()
                End Try
            End If

            ' Response.Redirect with one argument ends the request by throwing
            ' ThreadAbortException, so when 処理2 is checked nothing after this line runs, including
            ' the print, CSV and PDF branches below.
            Response.Redirect("H0602画.aspx")
        End If

        If 処理4.Checked Then '印刷指示
            ' Every print branch on this page runs in the same order: PriSelSet, then Window_Open,
            ' then HS印, then the log entry, and last Prs_状況Set. Here the selection number is 6.
            PriSelSet(6)
            Window_Open("HPRINT.aspx?P=H", "様式６－２印刷")
            ' HS印 takes the same range bounds as the HEN前 calls in this handler. Keep the two in
            ' step if the range changes.
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, StHcd組 + 587)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式６－２", "")
            ' Status is refreshed last, after the log entry, so the display includes the print
            ' that was just requested.
            Prs_状況Set()
        End If

        ' Every CSV branch calls CSVFILE_NAME_SET with the same kind of arguments: Mn.複保F, a form
        ' code, the form's label and the CSV file name. Only the last three change between forms.
        If 処理5.Checked Then
            ' For this form, CSV export runs without the pt preparation that the 8-series forms do
            ' first.
            CSVFILE_NAME_SET(Mn.複保F, "HY0602", "様式６－２", "変様6-2.csv")
        End If

        If 処理6.Checked Then
            ' The path is "PDF/H060200_" plus the four-digit year of gﾈﾝﾄﾞ plus ".pdf", so each
            ' fiscal year needs its own file.
            Window_Open("PDF/H060200_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub

    '*** 様式８－１附表 *********************************************************
    Protected Sub 様0801F_Click(sender As Object, e As EventArgs) Handles 様0801F.Click
        ' s starts at 0 but is set to 1 when mae opens, before the loop reads it, so the initial 0
        ' is never passed to HEN前.
        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked Then '更新
            If gLock = 0 Then
                ' The colon puts two statements on one line. mae is opened first, then s is set to
                ' 1 as the loop's starting index.
                mae.Open() : s = 1
                Try
                    ' HEN前 is called once for each s from 1 to 60, which is 60 calls, since Loop Until
                    ' tests after the body. One more call follows with s 0 on the second table.
                    Do
                        ' Unlike the 様式６－２ call, this passes the loop index s as the fifth
                        ' argument and 1, not StHcd組, as the lower bound of the range.
                        mae.HEN前("HENY09F11", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, 1, StHcd組 + 587)
                        s += 1
                    Loop Until s > 60
                    ' After the loop s is 61, because the body ran with 60 and then s became 61
                    ' and ended the loop. This call passes a literal 0 instead, so that leftover
                    ' value goes unused.
                    mae.HEN前("HENY09F12", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, StHcd組 + 587)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' The two update steps run in this order, 更1 then 更2. Both come after the year
                    ' and codes are assigned, and both pass 0.
                    kou.H081F更1(0)
                    kou.H081F更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            ' The request ends here whether or not gLock let the update run. When 処理2 is checked,
            ' the preparation, print, CSV and PDF blocks below never run.
            Response.Redirect("H081F画.aspx")
        End If

        ' Preparation runs for CSV export as well as for print, so both read tables prepared by
        ' the same eight steps. S1 to S4 take Mn.複保F; S5 to S8 take no argument.
        If 処理4.Checked Or 処理5.Checked Then '印刷指示準備処理 
            pt.Open()
            ' pt gets five values, including gﾈﾝｹﾞﾂ and gdiv, which mae and kou are never given on
            ' this page. They are set after Open and before the first preparation step.
            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv
            ' If any preparation step throws, the later steps are skipped and the message is
            ' shown. pt is still closed, and the handler then ends before the print and CSV
            ' branches below.
            Try
                ' The steps run in fixed order, S1 through S8. Keeping them all inside this Try is
                ' what sends any failure to the message box instead of out of the handler.
                pt.H081FS1(Mn.複保F)
                pt.H081FS2(Mn.複保F)
                pt.H081FS3(Mn.複保F)
                pt.H081FS4(Mn.複保F)
                pt.H081FS5()
                pt.H081FS6()
                pt.H081FS7()
                pt.H081FS8()
            Catch ex As Exception
                JMsgBox("準備処理　様式８－１附表", ex.Message)
                Exit Sub
            Finally
                pt.Close()
            End Try
        End If

        ' When both print and CSV are checked, the preparation above runs once and both branches
        ' use its result. Print is handled first, CSV after it.
        If 処理4.Checked Then '印刷指示
            PriSelSet(7)
            Window_Open("HPRINT.aspx?P=H", "様式８－１附表印刷")
            ' HS印 gets the same bounds as this handler's HEN前 calls, 1 to StHcd組 + 587. It has no
            ' fifth 0 argument, which HS印 never takes on this page.
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, StHcd組 + 587)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－１附表", "")
            Prs_状況Set()
        End If

        If 処理5.Checked Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0801F1", "様式８－１附表", "変様8-1附.csv")
        End If

        If 処理6.Checked Then
            ' Only the form code in the path changes between handlers: here H080100F, followed by
            ' the four-digit year.
            Window_Open("PDF/H080100F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '*** 様式８－１附表続紙 **********************************************************
    Protected Sub 様0801FZ_Click(sender As Object, e As EventArgs) Handles 様0801FZ.Click
        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked Then '更新
            If gLock = 0 Then
                mae.Open() : s = 1
                Try
                    Do
                        ' This follows the 様式８－１附表 pattern of 60 indexed calls and then one call
                        ' with 0, but on the HENY092F11 and HENY092F12 codes.
                        mae.HEN前("HENY092F11", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, 1, StHcd組 + 587)
                        s += 1
                    Loop Until s > 60
                    mae.HEN前("HENY092F12", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, StHcd組 + 587)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' 続紙 uses its own pair of update steps, FZ更1 then FZ更2, rather than the F更
                    ' pair of the 附表 handler.
                    kou.H081FZ更1(0)
                    kou.H081FZ更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            ' The redirect ends the request whether or not the update ran, so none of the blocks
            ' below run when 処理2 is checked.
            Response.Redirect("H081FZ画.aspx")

        End If

        If 処理4.Checked Or 処理5.Checked Then '印刷指示準備処理 
            pt.Open()
            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv
            Try
                ' As in the 附表 preparation, the first four steps take Mn.複保F and the last four
                ' take nothing, in the same S1 to S8 order.
                pt.H081FZS1(Mn.複保F)
                pt.H081FZS2(Mn.複保F)
                pt.H081FZS3(Mn.複保F)
                pt.H081FZS4(Mn.複保F)
                pt.H081FZS5()
                pt.H081FZS6()
                pt.H081FZS7()
                pt.H081FZS8()
            Catch ex As Exception
                JMsgBox("準備処理　様式８－１附表続紙", ex.Message)
                Exit Sub
            Finally
                pt.Close()
            End Try
        End If

        If 処理4.Checked Then
            ' This form passes 選択数 (44). The other forms pass fixed values from 6 to 13.
            PriSelSet(選択数)
            Window_Open("HPRINT.aspx?P=H", "様式８－１附表続紙印刷")
            ' HS印 still takes the fixed bounds 1 to StHcd組 + 587. Only the selection number above
            ' differs from the other 8-series forms.
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, StHcd組 + 587)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－１附表続紙", "")
            Prs_状況Set()
        End If

        If 処理5.Checked Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0801FZ1", "様式８－１附表続紙", "変様8-1附続.csv")
        End If

        If 処理6.Checked Then
            Window_Open("PDF/H080100FZ_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '*** 様式８－１ ************************************************************
    Protected Sub 様0801_Click(sender As Object, e As EventArgs) Handles 様0801.Click

        Prs_処理Ctrl()

        If 処理2.Checked Then '更新
            If gLock = 0 Then
                mae.Open()
                Try
                    ' 様式８－１ has no indexed loop. It makes a single HEN前 call with 0 and the same 1
                    ' to StHcd組 + 587 range.
                    mae.HEN前("HENY091", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, StHcd組 + 587)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' There is only one update step, H0801更 with 0, after the year and codes are
                    ' assigned.
                    kou.H0801更(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H0801画.aspx")
        End If

        ' This form has no pt preparation, so printing goes straight to PriSelSet, the print
        ' window and HS印.
        If 処理4.Checked Then '印刷指示
            PriSelSet(8)
            Window_Open("HPRINT.aspx?P=H", "様式８－１印刷")
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, StHcd組 + 587)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－１", "")
            Prs_状況Set()
        End If

        ' CSV here also runs without any preparation step.
        If 処理5.Checked Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0801", "様式８－１", "変様8-1.csv")
        End If

        If 処理6.Checked Then
            Window_Open("PDF/H080100_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '*** 様式８－２附表 *********************************************************
    Protected Sub 様0802F_Click(sender As Object, e As EventArgs) Handles 様0802F.Click
        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked Then '更新
            If gLock = 0 Then
                ' s is set to 1 right after mae opens, so the loop below starts at index 1 and
                ' ends after index 60.
                mae.Open() : s = 1
                Try
                    Do
                        mae.HEN前("HENY09F21", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, 1, StHcd組 + 587)
                        s += 1
                    Loop Until s > 60
                    ' The second table code, HENY09F22, is called once with 0 after the loop, the
                    ' same pattern as in the 8-1 附表 handler.
                    mae.HEN前("HENY09F22", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, StHcd組 + 587)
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

        If 処理4.Checked Or 処理5.Checked Then '印刷指示準備処理 
            pt.Open()
            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv
            Try
                ' Preparation for 8-2 附表 has the same eight-step shape: S1 to S4 with the flag,
                ' and S5 to S8 without.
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

        If 処理4.Checked Then '印刷指示
            PriSelSet(9)
            Window_Open("HPRINT.aspx?P=H", "様式８－２附表印刷")
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, StHcd組 + 587)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－２附表", "")
            Prs_状況Set()
        End If

        If 処理5.Checked Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0802F1", "様式８－２附表", "変様8-2附.csv")
        End If

        If 処理6.Checked Then
            Window_Open("PDF/H080200F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '*** 様式８－２附表続紙 **********************************************************
    Protected Sub 様0802FZ_Click(sender As Object, e As EventArgs) Handles 様0802FZ.Click
        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked Then '更新
            If gLock = 0 Then
                mae.Open()
                Try
                    ' Here s is set to 1 inside the Try rather than in the same statement as Open.
                    ' The effect is the same, since nothing reads s between Open and the loop.
                    s = 1
                    Do
                        mae.HEN前("HENY092F21", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, 1, StHcd組 + 587)
                        s += 1
                    Loop Until s > 60
                    mae.HEN前("HENY092F22", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, StHcd組 + 587)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' FZ更1 then FZ更2 are the 続紙 counterpart of the H082F pair, run in the same
                    ' order with 0.
                    kou.H082FZ更1(0)
                    kou.H082FZ更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H082FZ画.aspx")
        End If

        If 処理4.Checked Or 処理5.Checked Then '印刷指示準備処理 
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
                JMsgBox("準備処理　様式８－２附表続紙", ex.Message)
                Exit Sub
            Finally
                pt.Close()
            End Try
        End If

        If 処理4.Checked Then '印刷指示
            PriSelSet(10)
            Window_Open("HPRINT.aspx?P=H", "様式８－２附表続紙印刷")
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, StHcd組 + 587)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－２附表続紙", "")
            Prs_状況Set()
        End If

        If 処理5.Checked Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0802FZ1", "様式８－２附表続紙", "変様8-2附続.csv")
        End If

        If 処理6.Checked Then
            Window_Open("PDF/H080200FZ_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '*** 様式８－２ ************************************************************
    Protected Sub 様0802_Click(sender As Object, e As EventArgs) Handles 様0802.Click

        Prs_処理Ctrl()

        If 処理2.Checked Then '更新
            If gLock = 0 Then
                mae.Open()
                Try
                    ' This is a single HEN前 on HENY0912 with 0, the 8-2 counterpart of HENY091 in
                    ' 様式８－１.
                    mae.HEN前("HENY0912", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, StHcd組 + 587)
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

            ' The redirect to H0802画.aspx is reached whether or not the update ran, as in the
            ' other handlers.
            Response.Redirect("H0802画.aspx")
        End If

        If 処理4.Checked Then '印刷指示
            PriSelSet(11)
            Window_Open("HPRINT.aspx?P=H", "様式８－２印刷")
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, StHcd組 + 587)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－２", "")
            Prs_状況Set()
        End If

        If 処理5.Checked Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0802", "様式８－２", "変様8-2.csv")
        End If

        If 処理6.Checked Then
            Window_Open("PDF/H080200_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub

    '*** 様式８－３附表 *********************************************************
    Protected Sub 様0803F_Click(sender As Object, e As EventArgs) Handles 様0803F.Click
        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked Then '更新
            If gLock = 0 Then
                ' s starts at 1 here too, but this loop's test below stops it after 36.
                mae.Open() : s = 1
                Try
                    ' This loop covers s from 1 to 36, which is 36 calls, not the 60 used by the other
                    ' 附表 forms.
                    Do
                        mae.HEN前("HENY09F31", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, 1, StHcd組 + 587)
                        s += 1
                    Loop Until s > 36
                    ' After the loop s is 37, because the body ran with 36 and then s became 37,
                    ' which is greater than 36. This call passes a literal 0, not s.
                    mae.HEN前("HENY09F32", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, StHcd組 + 587)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' There are two update steps again, H083F更1 then H083F更2, both with 0.
                    kou.H083F更1(0)
                    kou.H083F更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H083F画.aspx")

        End If

        If 処理4.Checked Or 処理5.Checked Then '印刷指示準備処理 
            pt.Open()
            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv
            Try
                ' 8-3 附表 has four preparation steps instead of eight. S1 and S2 take Mn.複保F, and
                ' S3 and S4 take nothing.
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

        If 処理4.Checked Then '印刷指示
            ' The selection number is 12. The print window title here is the bare form name
            ' without the print suffix, as it is for 様式８－３ below.
            PriSelSet(12)
            Window_Open("HPRINT.aspx?P=H", "様式８－３附表")
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, StHcd組 + 587)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－３附表", "")
            Prs_状況Set()
        End If

        If 処理5.Checked Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0803F1", "様式８－３附表", "変様8-3附.csv")
        End If

        If 処理6.Checked Then
            Window_Open("PDF/H080300F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub

    '*** 様式８－３ ************************************************************
    Protected Sub 様0803_Click(sender As Object, e As EventArgs) Handles 様0803.Click

        Prs_処理Ctrl()

        If 処理2.Checked Then '更新
            If gLock = 0 Then
                mae.Open()
                Try
                    ' 8-3 has one HEN前 call on HENY0913 with 0 and no loop, like 8-1 and 8-2.
                    mae.HEN前("HENY0913", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, StHcd組 + 587)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' There is a single update step, H0803更, with 0.
                    kou.H0803更(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H0803画.aspx")
        End If

        If 処理4.Checked Then '印刷指示
            ' 8-3 prints without any pt preparation, the same as 8-1 and 8-2.
            PriSelSet(13)
            Window_Open("HPRINT.aspx?P=H", "様式８－３")
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, StHcd組 + 587)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－３", "")
            Prs_状況Set()
        End If

        If 処理5.Checked Then
            ' CSV for 8-3 also needs no preparation. The code HY0803 and the file name are the
            ' only values specific to this form.
            CSVFILE_NAME_SET(Mn.複保F, "HY0803", "様式８－３", "変様8-3.csv")
        End If

        If 処理6.Checked Then
            ' The formula PDF for 8-3 uses the H080300 prefix, and 8-3 附表 above uses H080300F. The
            ' two forms therefore open different files for the same year.
            Window_Open("PDF/H080300_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
End Class
