' Handles the click events for the 8-4, 9-1, 9-2 and 9-3 form buttons on the menu page. Every
' handler first calls Prs_処理Ctrl and then acts on whichever of the options 処理2, 処理4, 処理5 and 処理6
' are checked. 処理2 carries the previous year's data forward through mae and then kou, but only
' when gLock is 0, and then redirects to the form's input screen. For the attached-table (F)
' forms, printing or CSV output is preceded by the pt preparation steps S1 to S4. The page-level
' year, prefecture and insurer values are copied onto kou and pt before their methods run, and
' every connection is opened and closed inside the same handler.
Imports SELNETIX.ClsCommon

Partial Public Class HMENU1
    Inherits System.Web.UI.Page

    '----------------------------
    ' メニューパラメータ
    '----------------------------

    '----------------------------
    ' MDBファイル構造体
    '----------------------------

    '----------------------------
    ' 定数定義
    '----------------------------
    Const StHcd組 As Integer = 300 ' 市町村コード組


    ''' <summary>
    ''' The 8-4 attached-table button differs from the plain 8-4 button in three ways: it carries
    ''' over many rows, it runs two kou updates, and it runs the pt preparation before printing or
    ''' CSV output.
    ''' </summary>
    Protected Sub 様0804F_Click(sender As Object, e As EventArgs) Handles 様0804F.Click
        Dim s As Integer = 0

        ' Runs before any option is tested, so it happens on every click whatever is checked.
        Prs_処理Ctrl()

        ' Response.Redirect with its default arguments ends the current request, so when 処理2 is
        ' checked none of the later branches in this handler run.
        If 処理2.Checked = True Then ' 前年度引継
            ' When gLock is not 0 the carry-over is skipped, but the redirect below still happens,
            ' so the user reaches the input screen without any data being copied.
            If gLock = 0 Then
                ' The Finally closes mae even if a HEN前 call throws; the exception still
                ' propagates, so the kou updates and the redirect are then skipped.
                mae.Open()
                Try
                    ' Makes 36 calls for HENY09F41, one for each index s from 1 to 36, each
                    ' passing 1 and 887 as trailing arguments.
                    For s = 1 To 36
                        mae.HEN前("HENY09F41", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, 1, 887)
                    Next
                    ' Follows the loop with a single HENY09F42 call using index 0.
                    mae.HEN前("HENY09F42", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)
                Finally
                    mae.Close()
                End Try
                ' kou needs the year, prefecture and insurer numbers assigned before H084F更1 and
                ' H084F更2 are called, because these methods take only the 0 argument.
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' The two updates run in order 1 then 2, both with 0; if the first one throws,
                    ' the second is skipped and the Finally still closes kou.
                    kou.H084F更1(0)
                    kou.H084F更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            '入力画面へ遷移
            Response.Redirect("H084F画.aspx")
        End If

        ' The preparation runs once even when both print and CSV are checked, and the two outputs
        ' that follow then share its result.
        If 処理4.Checked = True Or 処理5.Checked = True Then
            ' pt.Open sits outside the Try, so the Finally that closes pt is reached only once
            ' Open has succeeded.
            pt.Open()
            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv

            ' A failure is shown through JMsgBox and ends the handler, so the print and CSV steps
            ' below do not run on incomplete data.
            Try
                ' S1 and S2 take Mn.複保F; S3 and S4 take no arguments and rely on the fields
                ' assigned just above.
                pt.H084FS1(Mn.複保F)
                pt.H084FS2(Mn.複保F)
                pt.H084FS3()
                pt.H084FS4()
            Catch ex As Exception
                JMsgBox("準備処理　様式８－４附表", ex.Message)
                Exit Sub
            Finally
                ' Also runs on the Exit Sub path, so pt is closed whether preparation succeeds or
                ' fails.
                pt.Close()
            End Try
        End If

        ' The print and CSV branches are independent Ifs, so a single click can produce both
        ' outputs in turn.
        If 処理4.Checked = True Then
            ' Each handler passes its own number here, running from 14 for this form up to 22 for
            ' the 9-3 form.
            PriSelSet(14)
            Window_Open("HPRINT.aspx?P=H", "様式８－４附表")

            '帳票データ作成
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)

            'プロセスログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－４附表", "")

            ' Called after the log entry, and only on the print path; the CSV branch does not call
            ' it.
            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            ' Arguments are the Mn.複保F flag, a form identifier, the form title and the CSV file
            ' name offered to the user.
            CSVFILE_NAME_SET(Mn.複保F, "HY0804F1", "様式８－４附表", "変様8-4附.csv")
        End If

        If 処理6.Checked = True Then
            ' The PDF name embeds gﾈﾝﾄﾞ formatted with "yyyy", so each year opens its own formula
            ' file; this branch does not depend on the preparation above.
            Window_Open("PDF/H080400F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The plain 8-4 form carries over a single HEN前 call with index 0 and has no pt preparation,
    ''' so printing and CSV output go straight to their calls.
    ''' </summary>
    Protected Sub 様0804_Click(sender As Object, e As EventArgs) Handles 様0804.Click
        Prs_処理Ctrl()

        ' As in every handler, the redirect ends the request, so the print, CSV and PDF branches
        ' below are not reached when 処理2 is checked.
        If 処理2.Checked = True Then ' 前年度引継
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY0914", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' A single update call with 0, made after kou's three fields are set.
                    kou.H0804更(0)
                Finally
                    kou.Close()
                End Try
            End If

            '入力画面へ遷移
            Response.Redirect("H0804画.aspx")
        End If

        If 処理4.Checked = True Then
            ' Uses print selection 15; the attached-table variant uses 14.
            PriSelSet(15)
            Window_Open("HPRINT.aspx?P=H", "様式８－４")

            '帳票データ作成
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)

            'プロセスログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－４", "")

            Prs_状況Set()
        End If

        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0804", "様式８－４", "変様8-4.csv")
        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H080400_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Like the 8-4 attached-table handler, but it passes StHcd組 instead of 1 and filters the
    ''' carry-over indices.
    ''' </summary>
    Protected Sub 様0901F_Click(sender As Object, e As EventArgs) Handles 様0901F.Click
        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked = True Then ' 前年度引継
            If gLock = 0 Then
                mae.Open()
                Try
                    ' Loops over 1 to 54 but calls HEN前 only for four blocks of nine: 1–9, 16–24,
                    ' 31–39 and 46–54, which is 36 calls. For example, s = 12 is skipped and s =
                    ' 16 is processed.
                    For s = 1 To 54
                        If (s >= 1 And s <= 9) Or (s >= 16 And s <= 24) Or (s >= 31 And s <= 39) Or (s >= 46 And s <= 54) Then
                            mae.HEN前("HENY101F11", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, StHcd組, 887)
                        End If
                    Next
                    ' The closing HENY101F12 call with index 0 runs once, after all the filtered
                    ' rows.
                    mae.HEN前("HENY101F12", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H091F更1(0)
                    kou.H091F更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            '入力画面へ遷移
            Response.Redirect("H091F画.aspx")
        End If

        ' The error shown through JMsgBox ends the handler here too, before PriSelSet or
        ' CSVFILE_NAME_SET are reached.
        If 処理4.Checked = True Or 処理5.Checked = True Then
            pt.Open()
            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv

            Try
                pt.H091FS1(Mn.複保F)
                pt.H091FS2(Mn.複保F)
                pt.H091FS3()
                pt.H091FS4()
            Catch ex As Exception
                JMsgBox("準備処理　様式９－１附表", ex.Message)
                Exit Sub
            Finally
                pt.Close()
            End Try
        End If

        If 処理4.Checked = True Then
            PriSelSet(16)
            Window_Open("HPRINT.aspx?P=H", "様式９－１附表")

            '帳票データ作成
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'プロセスログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－１附表", "")

            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0901F1", "様式９－１附表", "変様9-1附.csv")
        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H090100F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub


    ''' <summary>
    ''' The plain 9-1 form: one carry-over call with index 0 and one kou update, then print, CSV or
    ''' PDF directly without pt preparation.
    ''' </summary>
    Protected Sub 様0901_Click(sender As Object, e As EventArgs) Handles 様0901.Click
        Prs_処理Ctrl()

        If 処理2.Checked = True Then ' 前年度引継
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY1011", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)

                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0901更(0)
                Finally
                    kou.Close()
                End Try
            End If

            '入力画面へ遷移
            Response.Redirect("H0901画.aspx")
        End If

        If 処理4.Checked = True Then
            ' Print selection 17 pairs with the 様式９－１ title passed to Window_Open and to the log.
            PriSelSet(17)
            Window_Open("HPRINT.aspx?P=H", "様式９－１")

            '帳票データ作成
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'プロセスログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－１", "")

            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0901", "様式９－１", "変様9-1.csv")
        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H090100_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The same block filter as the 9-1 attached table (indices 1–9, 16–24, 31–39 and 46–54), using
    ''' the HENY101F21 and HENY101F22 identifiers and the H092F updates.
    ''' </summary>
    Protected Sub 様0902F_Click(sender As Object, e As EventArgs) Handles 様0902F.Click
        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked = True Then ' 前年度引継
            If gLock = 0 Then
                mae.Open()
                Try
                    For s = 1 To 54
                        If (s >= 1 And s <= 9) Or (s >= 16 And s <= 24) Or (s >= 31 And s <= 39) Or (s >= 46 And s <= 54) Then
                            mae.HEN前("HENY101F21", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, StHcd組, 887)
                        End If
                    Next
                    mae.HEN前("HENY101F22", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H092F更1(0)
                    kou.H092F更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            '入力画面へ遷移
            Response.Redirect("H092F画.aspx")
        End If

        ' Runs the H092F preparation series; a failure ends the handler after the error has been
        ' shown through JMsgBox.
        If 処理4.Checked = True Or 処理5.Checked = True Then
            pt.Open()
            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv

            Try
                pt.H092FS1(Mn.複保F)
                pt.H092FS2(Mn.複保F)
                pt.H092FS3()
                pt.H092FS4()
            Catch ex As Exception
                JMsgBox("準備処理　様式９－２附表", ex.Message)
                Exit Sub
            Finally
                pt.Close()
            End Try
        End If

        If 処理4.Checked = True Then
            PriSelSet(18)
            Window_Open("HPRINT.aspx?P=H", "様式９－２附表")

            '帳票データ作成
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'プロセスログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－２附表", "")

            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0902F1", "様式９－２附表", "変様9-2附.csv")
        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H090200F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub

    ''' <summary>
    ''' The continuation sheet of the 9-2 attached table uses the same 36-index filter, but its
    ''' per-row calls go through HEN前09.
    ''' </summary>
    Protected Sub 様0902FZ_Click(sender As Object, e As EventArgs) Handles 様0902FZ.Click
        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked = True Then ' 前年度引継
            If gLock = 0 Then
                mae.Open()
                Try
                    For s = 1 To 54
                        If (s >= 1 And s <= 9) Or (s >= 16 And s <= 24) Or (s >= 31 And s <= 39) Or (s >= 46 And s <= 54) Then
                            ' Only the per-row calls use HEN前09; the closing HENY102F22 call below
                            ' still uses HEN前.
                            mae.HEN前09("HENY102F21", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, StHcd組, 887)
                        End If
                    Next
                    mae.HEN前("HENY102F22", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H092FZ更1(0)
                    kou.H092FZ更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            '入力画面へ遷移
            Response.Redirect("H092FZ画.aspx")
        End If

        ' The preparation series is H092FZS1 to H092FZS4, so the continuation sheet gets its own
        ' prepared data rather than sharing the 9-2 attached table's.
        If 処理4.Checked = True Or 処理5.Checked = True Then
            pt.Open()
            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv

            Try
                pt.H092FZS1(Mn.複保F)
                pt.H092FZS2(Mn.複保F)
                pt.H092FZS3()
                pt.H092FZS4()
            Catch ex As Exception
                JMsgBox("準備処理　様式９－２附表続紙", ex.Message)
                Exit Sub
            Finally
                pt.Close()
            End Try
        End If

        If 処理4.Checked = True Then
            ' Print selection 19 sits between the 9-2 attached table (18) and the plain 9-2 form
            ' (20).
            PriSelSet(19)
            Window_Open("HPRINT.aspx?P=H", "様式９－２附表続紙")

            '帳票データ作成
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'プロセスログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－２附表続紙", "")

            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0902FZ1", "様式９－２附表続紙", "変様9-2附続.csv")
        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H090200FZ_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub

    ''' <summary>
    ''' The plain 9-2 form carries over one HENY10112 call with index 0; its print, CSV and PDF
    ''' branches follow the plain 9-1 pattern.
    ''' </summary>
    Protected Sub 様0902_Click(sender As Object, e As EventArgs) Handles 様0902.Click
        Prs_処理Ctrl()

        If 処理2.Checked = True Then ' 前年度引継
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY10112", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0902更(0)
                Finally
                    kou.Close()
                End Try
            End If

            '入力画面へ遷移
            Response.Redirect("H0902画.aspx")
        End If

        If 処理4.Checked = True Then
            ' Print selection 20, with the same HS印 arguments as the other 9-series forms.
            PriSelSet(20)
            Window_Open("HPRINT.aspx?P=H", "様式９－２")

            '帳票データ作成
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'プロセスログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－２", "")

            Prs_状況Set()
        End If

        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0902", "様式９－２", "変様9-2.csv")
        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H090200_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub

    ''' <summary>
    ''' The 9-3 attached table uses a different index filter from the 9-1 and 9-2 attached tables.
    ''' </summary>
    Protected Sub 様0903F_Click(sender As Object, e As EventArgs) Handles 様0903F.Click
        Dim s As Integer = 0

        Prs_処理Ctrl()

        If 処理2.Checked = True Then ' 前年度引継
            If gLock = 0 Then
                mae.Open()
                Try
                    For s = 1 To 54
                        ' Only 1–7, 10–16, 19–25 and 28–34 match, which is 28 calls. Indices 8–9,
                        ' 17–18 and 26–27 are skipped, and no index from 35 to 54 ever matches,
                        ' although the loop still runs through them.
                        If (s >= 1 And s <= 7) Or (s >= 10 And s <= 16) Or (s >= 19 And s <= 25) Or (s >= 28 And s <= 34) Then
                            mae.HEN前("HENY101F31", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, StHcd組, 887)
                        End If
                    Next
                    mae.HEN前("HENY101F32", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H093F更1(0)
                    kou.H093F更2(0)
                Finally
                    kou.Close()
                End Try
            End If

            '入力画面へ遷移
            Response.Redirect("H093F画.aspx")
        End If

        ' Prepares the H093F series before printing or CSV output, like the other attached-table
        ' handlers.
        If 処理4.Checked = True Or 処理5.Checked = True Then
            pt.Open()
            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv

            Try
                pt.H093FS1(Mn.複保F)
                pt.H093FS2(Mn.複保F)
                pt.H093FS3()
                pt.H093FS4()
            Catch ex As Exception
                JMsgBox("準備処理　様式９－３附表", ex.Message)
                Exit Sub
            Finally
                pt.Close()
            End Try
        End If

        If 処理4.Checked = True Then
            PriSelSet(21)
            Window_Open("HPRINT.aspx?P=H", "様式９－３附表")

            '帳票データ作成
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'プロセスログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－３附表", "")

            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0903F1", "様式９－３附表", "変様9-3附.csv")
        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H090300F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub

    ''' <summary>
    ''' The plain 9-3 form: a single HENY10113 carry-over call and the H0903更 update, with no
    ''' preparation step.
    ''' </summary>
    Protected Sub 様0903_Click(sender As Object, e As EventArgs) Handles 様0903.Click
        Prs_処理Ctrl()

        If 処理2.Checked = True Then ' 前年度引継
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY10113", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0903更(0)
                Finally
                    kou.Close()
                End Try
            End If

            '入力画面へ遷移
            Response.Redirect("H0903画.aspx")
        End If

        If 処理4.Checked = True Then
            ' Print selection 22 is the highest number used by these handlers.
            PriSelSet(22)
            Window_Open("HPRINT.aspx?P=H", "様式９－３")

            '帳票データ作成
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'プロセスログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－３", "")

            Prs_状況Set()
        End If
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0903", "様式９－３", "変様9-3.csv")
        End If

        If 処理6.Checked = True Then
            ' As in every handler, the formula PDF name combines the form code with gﾈﾝﾄﾞ
            ' formatted as "yyyy".
            Window_Open("PDF/H090300_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub

End Class
