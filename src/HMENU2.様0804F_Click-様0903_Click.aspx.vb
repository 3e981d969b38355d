' Click handlers for a page that saves, edits, prints and exports forms 8-4, 9-1, 9-2 and 9-3 and
' their attachment sheets, one handler per button. Each handler calls Prs_処理Ctrl and then tests
' the options 処理2, 処理4, 処理5 and 処理6 one after another. With 処理2 checked, it stores prior values
' through mae, updates through kou when gLock is 0, and redirects to the form's edit page.
' Otherwise the attachment-sheet handlers first prepare data through pt, then print, set a CSV
' name or open a formula PDF. The page-level key values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ are
' passed to each helper.
Imports System.Data.SqlClient

Partial Public Class HMENU2
    Inherits System.Web.UI.Page

    Protected Sub 様0804F_Click(sender As Object, e As EventArgs) Handles 様0804F.Click
        Dim s As Integer = 0
        ' Prs_処理Ctrl runs before any option is read, in every handler on this page.
        Prs_処理Ctrl()
        If 処理2.Checked Then
            ' A nonzero gLock skips both the save through mae and the update through kou, but the
            ' redirect below still runs, so the edit page opens without either step.
            If gLock = 0 Then
                ' Open sits outside the Try, so Finally closes mae only after a successful Open.
                ' If a HEN前 call throws, mae is still closed, and the exception then skips kou and
                ' the redirect.
                mae.Open()
                Try
                    s = 1
                    ' s runs from 1 to 36, so there are 36 numbered calls under key HENY09F41 and
                    ' then one call with 0 under HENY09F42.
                    While s <= 36
                        ' The 8-4 handlers pass a literal 1 in this argument, where the 9-x
                        ' handlers pass StHcd組. The trailing 887 is the same in every call on the
                        ' page.
                        Call mae.HEN前("HENY09F41", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, 1, 887)
                        s += 1
                    End While
                    Call mae.HEN前("HENY09F42", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)
                Finally
                    mae.Close()
                End Try

                ' kou opens only after mae has been closed. The three key values are copied onto
                ' it before the update calls, which themselves take only 0.
                kou.Open()                  '###0507
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' The two updates run in order 1 then 2. A throw from the first skips the
                    ' second but still closes kou.
                    kou.H084F更1(0)
                    kou.H084F更2(0)
                Finally
                    kou.Close()
                End Try
            End If
            ' Response.Redirect with only a URL ends the response. When 処理2 is checked, the print,
            ' CSV and PDF blocks below never run in that request.
            Response.Redirect("H084F画.aspx")
        End If
        ' The pt preparation feeds both print and CSV, and only the attachment-sheet forms have
        ' it. A failure is shown by JMsgBox, pt is still closed in Finally, and the print and
        ' CSV steps below are skipped.
        If 処理4.Checked Or 処理5.Checked Then      '####0103
            ' pt receives all five values, including gﾈﾝｹﾞﾂ and gdiv, which mae and kou are not
            ' given.
            pt.Open()
            pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
            pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            pt.gdiv = gdiv
            Try
                ' The four preparation steps run in order 1 to 4. Only the first two take Mn.複保F,
                ' and a throw from any step stops the remaining ones.
                pt.H084FS1(Mn.複保F)
                pt.H084FS2(Mn.複保F)
                pt.H084FS3()
                pt.H084FS4()

            Catch ex As Exception
                JMsgBox("準備処理　様式８－４附表", ex.Message)
                Exit Sub

            Finally
                pt.Close()

            End Try
        End If

        If 処理4.Checked Then
            ' The print selection number is set before the HPRINT window is opened. Each form on
            ' this page uses its own number, from 14 through 22.
            PriSelSet(14)                               '###030　追加
            Window_Open("HPRINT.aspx?P=H", "様式８－４附表")

            ' HS印 receives the same keys and trailing arguments as the save path. The print is
            ' then logged with guserid and HNM.Text, and Prs_状況Set runs. Of the three options,
            ' only printing writes a log entry.
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－４附表", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            ' CSVFILE_NAME_SET receives the data key HY0804F1 and the download file name. No log
            ' entry or status refresh follows an export.
            Call CSVFILE_NAME_SET(Mn.複保F, "HY0804F1", "様式８－４附表", "変様8-4附.csv")
        End If
        If 処理6.Checked Then
            ' The PDF path is built from gﾈﾝﾄﾞ formatted with yyyy, so a separate file per year
            ' must exist under PDF/ with this prefix.
            Window_Open("PDF/H080400F_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Form 8-4 itself has no numbered rows, so it needs one HEN前 call with 0 and one update. It
    ''' has no pt preparation, so print and CSV go straight to PriSelSet and CSVFILE_NAME_SET.
    ''' </summary>
    Protected Sub 様0804_Click(sender As Object, e As EventArgs) Handles 様0804.Click
        Prs_処理Ctrl()
        If 処理2.Checked Then
            If gLock = 0 Then
                mae.Open()
                Try
                    ' Key HENY0914 differs in pattern from the attachment keys, so new forms
                    ' cannot be keyed by analogy alone.
                    Call mae.HEN前("HENY0914", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()                  '###0507
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0804更(0)
                Finally
                    kou.Close()
                End Try
            End If
            ' As in the other handlers, this redirect ends the request, so the print, CSV and PDF
            ' options are not reached when 処理2 is checked.
            Response.Redirect("H0804画.aspx")
        End If
        If 処理4.Checked Then
            PriSelSet(15)                               '###030　追加
            Window_Open("HPRINT.aspx?P=H", "様式８－４")

            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式８－４", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY0804", "様式８－４", "変様8-4.csv")
        End If
        If 処理6.Checked Then
            Window_Open("PDF/H080400_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The flow matches the 8-4 attachment handler, except that StHcd組 replaces the literal 1 and
    ''' only some row numbers are saved.
    ''' </summary>
    Protected Sub 様0901F_Click(sender As Object, e As EventArgs) Handles 様0901F.Click
        Dim s As Integer = 0
        Prs_処理Ctrl()
        If 処理2.Checked Then
            If gLock = 0 Then
                mae.Open()
                Try
                    s = 1
                    ' s runs from 1 to 54, but only four blocks of nine are saved: 1-9, 16-24,
                    ' 31-39 and 46-54. That gives 36 calls; for example s=12 is skipped and s=16
                    ' is saved.
                    While s <= 54
                        If (s >= 1 And s <= 9) _
                        Or (s >= 16 And s <= 24) _
                        Or (s >= 31 And s <= 39) _
                        Or (s >= 46 And s <= 54) Then
                            Call mae.HEN前("HENY101F11", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, StHcd組, 887)
                        End If
                        s += 1
                    End While
                    ' The closing call with 0 under key HENY101F12 runs once, after every numbered
                    ' row has been handled.
                    Call mae.HEN前("HENY101F12", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()                  '###0507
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
            Response.Redirect("H091F画.aspx")
        End If


        ' The preparation follows the same pattern as form 8-4, using the H091FS steps.
        If 処理4.Checked Or 処理5.Checked Then      '####0103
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

        If 処理4.Checked Then
            ' Selection number 16 must match the form this print window shows.
            PriSelSet(16)                               '###030　追加
            Window_Open("HPRINT.aspx?P=H", "様式９－１附表")

            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－１附表", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY0901F1", "様式９－１附表", "変様9-1附.csv")
        End If
        If 処理6.Checked Then
            Window_Open("PDF/H090100F_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The single form 9-1 saves once under key HENY1011 and then updates through H0901更.
    ''' </summary>
    Protected Sub 様0901_Click(sender As Object, e As EventArgs) Handles 様0901.Click
        Prs_処理Ctrl()
        If 処理2.Checked Then
            If gLock = 0 Then
                mae.Open()
                Try
                    Call mae.HEN前("HENY1011", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()                  '###0507
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0901更(0)
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("H0901画.aspx")
        End If
        If 処理4.Checked Then
            PriSelSet(17)                               '###030　追加
            Window_Open("HPRINT.aspx?P=H", "様式９－１")

            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－１", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY0901", "様式９－１", "変様9-1.csv")
        End If
        If 処理6.Checked Then
            Window_Open("PDF/H090100_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The 9-2 attachment uses the same four blocks of nine row numbers as 9-1, with keys
    ''' HENY101F21 and HENY101F22.
    ''' </summary>
    Protected Sub 様0902F_Click(sender As Object, e As EventArgs) Handles 様0902F.Click
        Dim s As Integer = 0
        Prs_処理Ctrl()
        If 処理2.Checked Then
            If gLock = 0 Then
                mae.Open()
                Try
                    s = 1
                    While s <= 54
                        If (s >= 1 And s <= 9) _
                        Or (s >= 16 And s <= 24) _
                        Or (s >= 31 And s <= 39) _
                        Or (s >= 46 And s <= 54) Then
                            Call mae.HEN前("HENY101F21", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, StHcd組, 887)
                        End If
                        s += 1
                    End While
                    Call mae.HEN前("HENY101F22", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()                  '###0507
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' Updates 1 and 2 must keep this order, as in each attachment handler.
                    kou.H092F更1(0)
                    kou.H092F更2(0)
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("H092F画.aspx")
        End If


        If 処理4.Checked Or 処理5.Checked Then      '####0103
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

        If 処理4.Checked Then
            PriSelSet(18)                               '###030　追加
            Window_Open("HPRINT.aspx?P=H", "様式９－２附表")

            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－２附表", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY0902F1", "様式９－２附表", "変様9-2附.csv")
        End If
        If 処理6.Checked Then
            Window_Open("PDF/H090200F_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The 9-2 continuation sheet follows the attachment flow, but its numbered rows go through
    ''' HEN前09 rather than HEN前.
    ''' </summary>
    Protected Sub 様0902FZ_Click(sender As Object, e As EventArgs) Handles 様0902FZ.Click
        Dim s As Integer = 0
        Prs_処理Ctrl()
        If 処理2.Checked Then
            If gLock = 0 Then
                mae.Open()
                Try
                    s = 1
                    While s <= 54
                        If (s >= 1 And s <= 9) _
                        Or (s >= 16 And s <= 24) _
                        Or (s >= 31 And s <= 39) _
                        Or (s >= 46 And s <= 54) Then
                            Call mae.HEN前09("HENY102F21", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, StHcd組, 887)  '下位互換対象データなし
                        End If
                        s += 1
                    End While
                    ' Only the numbered rows use HEN前09. The closing call with 0 under HENY102F22
                    ' still goes through HEN前.
                    Call mae.HEN前("HENY102F22", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()                  '###0507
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
            Response.Redirect("H092FZ画.aspx")
        End If

        ' The continuation sheet has its own preparation steps H092FZS1 to H092FZS4 and its own
        ' error title.
        If 処理4.Checked Or 処理5.Checked Then      '####0103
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

        If 処理4.Checked Then
            ' Selection number 19 belongs to the continuation sheet, and the log text below names
            ' it separately.
            PriSelSet(19)                               '###031　追加
            Window_Open("HPRINT.aspx?P=H", "様式９－２附表続紙")
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－２附表続紙", "")
            Call Prs_状況Set()
        End If

        If 処理5.Checked Then
            ' The CSV for the continuation sheet gets its own data key HY0902FZ1 and file name,
            ' separate from the 9-2 attachment.
            Call CSVFILE_NAME_SET(Mn.複保F, "HY0902FZ1", "様式９－２附表続紙", "変様9-2附続.csv")
        End If
        If 処理6.Checked Then
            Window_Open("PDF/H090200FZ_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The single form 9-2 saves once under key HENY10112 and then updates through H0902更.
    ''' </summary>
    Protected Sub 様0902_Click(sender As Object, e As EventArgs) Handles 様0902.Click
        Prs_処理Ctrl()
        If 処理2.Checked Then
            If gLock = 0 Then
                mae.Open()
                Try
                    Call mae.HEN前("HENY10112", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()                  '###0507
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0902更(0)
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("H0902画.aspx")
        End If
        If 処理4.Checked Then
            ' Selection number 20 keeps the single form 9-2 apart from the attachment print, which
            ' uses 18.
            PriSelSet(20)                               '###030　追加
            Window_Open("HPRINT.aspx?P=H", "様式９－２")
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－２", "")
            Call Prs_状況Set()

        End If
        If 処理5.Checked Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY0902", "様式９－２", "変様9-2.csv")
        End If
        If 処理6.Checked Then
            Window_Open("PDF/H090200_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The 9-3 attachment uses a different row layout from 9-1 and 9-2; the loop still runs to 54.
    ''' </summary>
    Protected Sub 様0903F_Click(sender As Object, e As EventArgs) Handles 様0903F.Click
        Dim s As Integer = 0
        Prs_処理Ctrl()
        If 処理2.Checked Then
            If gLock = 0 Then
                mae.Open()
                Try
                    s = 1
                    While s <= 54
                        ' Without inner parentheses, And binds tighter than Or, so the test is
                        ' four ranges of seven: 1-7, 10-16, 19-25 and 28-34. That gives 28 calls;
                        ' s=8 is skipped, s=10 is saved, and no value from 35 to 54 matches.
                        If (s >= 1 And s <= 7 _
                        Or s >= 10 And s <= 16 _
                        Or s >= 19 And s <= 25 _
                        Or s >= 28 And s <= 34) Then
                            Call mae.HEN前("HENY101F31", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, s, Mn.複保F, StHcd組, 887)
                        End If
                        s += 1
                    End While
                    ' The closing call with 0 under HENY101F32 runs once after the loop.
                    Call mae.HEN前("HENY101F32", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()                  '###0507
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
            Response.Redirect("H093F画.aspx")
        End If


        ' Preparation for 9-3 uses the H093FS steps, and a failure shows its own title through
        ' JMsgBox.
        If 処理4.Checked Or 処理5.Checked Then      '####0103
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

        If 処理4.Checked Then
            ' Selection number 21 is for the 9-3 attachment, and 22 is for the single form.
            PriSelSet(21)                               '###030　追加
            Window_Open("HPRINT.aspx?P=H", "様式９－３附表")
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－３附表", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY0903F1", "様式９－３附表", "変様9-3附.csv")
        End If
        If 処理6.Checked Then
            Window_Open("PDF/H090300F_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The single form 9-3 saves once under key HENY10113 and then updates through H0903更.
    ''' </summary>
    Protected Sub 様0903_Click(sender As Object, e As EventArgs) Handles 様0903.Click
        Prs_処理Ctrl()
        If 処理2.Checked Then
            If gLock = 0 Then
                mae.Open()
                Try
                    Call mae.HEN前("HENY10113", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()                  '###0507
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0903更(0)
                Finally
                    kou.Close()
                End Try
            End If
            ' The redirect to H0903画.aspx ends the request here as well, so the later options are
            ' skipped.
            Response.Redirect("H0903画.aspx")
        End If
        If 処理4.Checked Then
            PriSelSet(22)                               '###030　追加
            Window_Open("HPRINT.aspx?P=H", "様式９－３")
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式９－３", "")
            Call Prs_状況Set()

        End If
        If 処理5.Checked Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HY0903", "様式９－３", "変様9-3.csv")
        End If
        If 処理6.Checked Then
            ' The PDF name has no F suffix, which keeps it apart from the attachment file
            ' H090300F.
            Window_Open("PDF/H090300_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If

    End Sub


End Class
