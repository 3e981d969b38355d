' Reads the status row in 状況F for the current year, prefecture number and insurer number, and
' paints four stage cells (状況1–4) and three arrow cells (矢1–3) to show how far processing has
' gone. It also records the stages reached in g状況f(1..4) for other code to read. If no row exists,
' it first creates one through han.HS作 and then shows the first stage. The other two routines are
' mirror images: Prs_ボタンCtrlOn enables every form button, its presence marker, 一括処理 and the SEL_
' checkboxes, and Prs_ボタンCtrlOff disables or hides them all.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc
Imports System.Drawing
Imports System.Web.UI.WebControls

Partial Public Class HMENU1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Shows the current stage of the 状況F row for gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ (DIV 'H').
    ''' It sets date labels, the report label and stage colours, and fills g状況f.
    ''' </summary>
    Private Sub Prs_状況Set()
        ' Declared outside the Try so that Finally can dispose it after an early Exit Sub or an
        ' exception.
        Dim OdbcReader As OdbcDataReader = Nothing


        Dim sql As String = ""
        Dim Odbc As New OdbcDbIf
        ' Tracks whether the connection is still open. The normal path closes it itself and clears
        ' this flag, so Finally only disconnects when an Exit Sub or an exception skipped that
        ' step.
        Dim DB_OPEN As Boolean = False

        sql = "Select"
        sql += " *"
        sql += " From 状況F"
        ' The year is quoted and single quotes are doubled. The two numeric codes that follow are
        ' appended without quotes.
        sql += " Where NENDO ='" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "'"
        sql += "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        sql += "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        sql += "   And DIV ='H'"
        sql += ";"
        Dim i As Integer
        ' Clears slots 0 to 10 before the query, although only 1 to 4 are set below. If creation
        ' fails or an exception occurs, every stage therefore reads 0.
        For i = 0 To 10
            g状況f(i) = 0
        Next
        Try
            Call Odbc.Connect("kokuho")
            DB_OPEN = True

            ' Only the first row returned is used. Extra matching rows are ignored.
            OdbcReader = Odbc.ExecuteSql2(sql, -1)


            If OdbcReader.HasRows Then
                OdbcReader.Read()
                ' IsDate lets null or non-date values fall through to an empty label. A valid date
                ' is passed to cm.GetWareki as a yyyyMMdd string, and "年", "M月d日 " and the time
                ' column are appended. For example, 5 April 2020 passes "20200405" and then adds
                ' "4月5日 ".
                If IsDate(OdbcReader.Item("ﾁｪｯｸ日付")) Then
                    ﾁｪｯｸ日時.Text = cm.GetWareki(Format(OdbcReader.Item("ﾁｪｯｸ日付"), "yyyyMMdd")) & "年" & Format(OdbcReader.Item("ﾁｪｯｸ日付"), "M月d日 ") & OdbcReader.Item("ﾁｪｯｸ時間").ToString
                Else
                    ﾁｪｯｸ日時.Text = ""
                End If
                ' Uses the same formatting as the check date, taken from the print date and print
                ' time columns.
                If IsDate(OdbcReader.Item("印刷日付")) Then
                    印刷日時.Text = cm.GetWareki(Format(OdbcReader.Item("印刷日付"), "yyyyMMdd")) & "年" & Format(OdbcReader.Item("印刷日付"), "M月d日 ") & OdbcReader.Item("印刷時間").ToString
                Else
                    印刷日時.Text = ""
                End If
                ' With a report date, the label reads, for example, "報告済 2020/04/05 " in black.
                ' Without one, 県報告状態 decides what the label shows.
                If IsDate(OdbcReader.Item("報告日付")) Then
                    lbl報告.Text = "報告済 " & Format(OdbcReader.Item("報告日付"), "yyyy/MM/dd ")
                    lbl報告.Style("color") = "#000000"
                Else
                    Call 県報告状態()
                End If

                ' The flags are tested from the last stage back to the first, and the first match
                ' wins. A row with both 完了f and ﾁｪｯｸf set to 1 therefore shows as complete. In
                ' every branch, sky blue with blue text marks the current stage, cream with dark
                ' red text marks passed stages, and green text marks stages not yet reached. A
                ' filled ▼ arrow means passed and a hollow ▽ means not yet.
                If OdbcReader.Item("完了f") = 1 Then '完了
                    状況1.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    状況2.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    状況3.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    状況4.BackColor = System.Drawing.Color.FromArgb(&H87, &HCE, &HEB)

                    状況1.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
                    状況2.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
                    状況3.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
                    状況4.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)

                    矢1.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    矢2.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    矢3.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    矢1.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
                    矢2.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
                    矢3.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
                    矢1.Text = "▼"
                    矢2.Text = "▼"
                    矢3.Text = "▼"


                    ' Complete means all four stages are flagged.
                    g状況f(1) = 1
                    g状況f(2) = 1
                    g状況f(3) = 1
                    g状況f(4) = 1
                    ' This leaves before the normal Disconnect, with DB_OPEN still True. Finally
                    ' therefore closes the connection and disposes the reader. The same holds for
                    ' the other Exit Sub lines.
                    Exit Sub

                ElseIf OdbcReader.Item("ﾌﾛｯﾋﾟｨf") = 1 Then '確定処理実行済み
                    状況1.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    状況2.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    状況3.BackColor = System.Drawing.Color.FromArgb(&H87, &HCE, &HEB)
                    状況4.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)

                    状況1.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
                    状況2.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
                    状況3.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
                    状況4.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)

                    矢1.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    矢2.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    矢3.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    矢1.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
                    矢2.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
                    矢3.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                    矢1.Text = "▼"
                    矢2.Text = "▼"
                    矢3.Text = "▽"

                    ' Stages 1 to 3 are reached and stage 4 is not.
                    g状況f(1) = 1
                    g状況f(2) = 1
                    g状況f(3) = 1
                    g状況f(4) = 0
                    Exit Sub

                ElseIf OdbcReader.Item("ﾁｪｯｸf") = 1 Then 'チェック済み
                    状況1.BackColor = System.Drawing.Color.FromArgb(&H87, &HCE, &HEB)
                    状況2.BackColor = System.Drawing.Color.FromArgb(&H87, &HCE, &HEB)
                    状況3.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    状況4.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)

                    状況1.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
                    状況2.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
                    状況3.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                    状況4.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)

                    矢1.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    矢2.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    矢3.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    矢1.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
                    矢2.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                    矢3.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                    矢1.Text = "OR"
                    矢2.Text = "▽"
                    矢3.Text = "▽"

                    ' Stages 1 and 2 are flagged together. In this state 矢1 shows "OR" instead of
                    ' an arrow.
                    g状況f(1) = 1
                    g状況f(2) = 1
                    g状況f(3) = 0
                    g状況f(4) = 0
                    Exit Sub


                ElseIf OdbcReader.Item("画面f") = 1 Or OdbcReader.Item("画面f") = 0 Then '新規、又は、作成中
                    状況1.BackColor = System.Drawing.Color.FromArgb(&H87, &HCE, &HEB)
                    状況2.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    状況3.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    状況4.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)

                    状況1.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
                    状況2.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                    状況3.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                    状況4.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)

                    矢1.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    矢2.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    矢3.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                    矢1.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                    矢2.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                    矢3.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                    矢1.Text = "▽"
                    矢2.Text = "▽"
                    矢3.Text = "▽"

                    ' Only stage 1 is reached.
                    g状況f(1) = 1
                    g状況f(2) = 0
                    g状況f(3) = 0
                    g状況f(4) = 0
                    Exit Sub
                End If
            Else
                ' No row exists yet, so one is created for the same year, prefecture and insurer,
                ' using Mn.複保F. On failure a message is shown and Finally closes the connection.
                ' g状況f then stays all 0 and the colours are left as they were.
                If Not han.HS作(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887) Then
                    Call JMsgBox("状況ファイル", "作成に失敗しました。")
                    Exit Sub
                End If


                状況1.BackColor = System.Drawing.Color.FromArgb(&H87, &HCE, &HEB)
                状況2.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                状況3.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                状況4.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)

                状況1.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
                状況2.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                状況3.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                状況4.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)

                矢1.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                矢2.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                矢3.BackColor = System.Drawing.Color.FromArgb(255, 237, 169)
                矢1.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                矢2.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                矢3.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
                矢1.Text = "▽"
                矢2.Text = "▽"
                矢3.Text = "▽"
                ' A newly created row is shown exactly like the 画面f 0/1 case, with only stage 1
                ' flagged.
                g状況f(1) = 1
                g状況f(2) = 0
                g状況f(3) = 0
                g状況f(4) = 0
            End If

            ' This is the normal exit, reached only after the no-row path or an unmatched 画面f
            ' value. DB_OPEN is cleared so that Finally does not disconnect a second time.
            Call Odbc.Disconnect()
            DB_OPEN = False

            ' Disposed here because Finally only disposes the reader while DB_OPEN is True.
            OdbcReader.Dispose()

        Catch ex As Exception
            ' The error is shown rather than rethrown, so the page keeps running. g状況f keeps
            ' whatever values it held when the error occurred.
            Call JMsgBox("状況Set", ex.Message)
        Finally
            ' This runs after any Exit Sub inside the Try, or after an exception thrown once the
            ' connection was opened. A failure inside Connect leaves DB_OPEN False, so no
            ' disconnect is attempted.
            If DB_OPEN = True Then
                Call Odbc.Disconnect()
                If OdbcReader IsNot Nothing Then
                    OdbcReader.Dispose()
                End If
            End If

            ' Runs on every path, including when Connect itself failed.
            Odbc.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' For each form button, this sets Enabled and black text and shows its 有無 marker. 一括処理 gets
    ''' navy text. Prs_ボタンCtrlOff undoes each of these settings, so a control added here needs a
    ''' matching line there.
    ''' </summary>
    Private Sub Prs_ボタンCtrlOn()
        様02.Enabled = True
        様02.ForeColor = Color.Black

        有無Y02.Visible = True

        様04.Enabled = True
        様04.ForeColor = Color.Black

        有無Y04.Visible = True

        様05.Enabled = True
        様05.ForeColor = Color.Black
        有無Y05.Visible = True

        様0600.Enabled = True
        様0600.ForeColor = Color.Black
        有無Y0600.Visible = True

        様0601.Enabled = True
        様0601.ForeColor = Color.Black
        有無Y0601.Visible = True

        様0602.Enabled = True
        様0602.ForeColor = Color.Black
        有無Y0602.Visible = True

        様0801F.Enabled = True
        様0801F.ForeColor = Color.Black
        有無Y0801F.Visible = True

        様0801FZ.Enabled = True
        様0801FZ.ForeColor = Color.Black
        有無Y0801FZ.Visible = True

        様0801.Enabled = True
        様0801.ForeColor = Color.Black
        有無Y0801.Visible = True

        様0802F.Enabled = True
        様0802F.ForeColor = Color.Black
        有無Y0802F.Visible = True

        様0802FZ.Enabled = True
        様0802FZ.ForeColor = Color.Black
        有無Y0802FZ.Visible = True

        様0802.Enabled = True
        様0802.ForeColor = Color.Black
        有無Y0802.Visible = True

        様0803F.Enabled = True
        様0803F.ForeColor = Color.Black
        有無Y0803F.Visible = True

        様0803.Enabled = True
        様0803.ForeColor = Color.Black
        有無Y0803.Visible = True

        様0804F.Enabled = True
        様0804F.ForeColor = Color.Black
        有無Y0804F.Visible = True

        様0804.Enabled = True
        様0804.ForeColor = Color.Black
        有無Y0804.Visible = True

        様0901F.Enabled = True
        様0901F.ForeColor = Color.Black
        有無Y0901F.Visible = True

        様0901.Enabled = True
        様0901.ForeColor = Color.Black
        有無Y0901.Visible = True

        様0902F.Enabled = True
        様0902F.ForeColor = Color.Black
        有無Y0902F.Visible = True

        様0902FZ.Enabled = True
        様0902FZ.ForeColor = Color.Black
        有無Y0902FZ.Visible = True

        様0902.Enabled = True
        様0902.ForeColor = Color.Black
        有無Y0902.Visible = True

        様0903F.Enabled = True
        様0903F.ForeColor = Color.Black
        有無Y0903F.Visible = True

        様0903.Enabled = True
        様0903.ForeColor = Color.Black
        有無Y0903.Visible = True

        様0904F.Enabled = True
        様0904F.ForeColor = Color.Black
        有無Y0904F.Visible = True

        様0904.Enabled = True
        様0904.ForeColor = Color.Black
        有無Y0904.Visible = True

        様070A.Enabled = True
        様070A.ForeColor = Color.Black
        有無Y070A.Visible = True

        様070AZ.Enabled = True
        様070AZ.ForeColor = Color.Black
        有無Y070AZ.Visible = True

        様0701.Enabled = True
        様0701.ForeColor = Color.Black
        有無Y0701.Visible = True

        様0701Z.Enabled = True
        様0701Z.ForeColor = Color.Black
        有無Y0701Z.Visible = True

        様0702.Enabled = True
        様0702.ForeColor = Color.Black
        有無Y0702.Visible = True

        様0702Z.Enabled = True
        様0702Z.ForeColor = Color.Black
        有無Y0702Z.Visible = True

        様0703.Enabled = True
        様0703.ForeColor = Color.Black
        有無Y0703.Visible = True

        様0703Z.Enabled = True
        様0703Z.ForeColor = Color.Black
        有無Y0703Z.Visible = True

        様1000.Enabled = True
        様1000.ForeColor = Color.Black
        有無Y1000.Visible = True

        様1001.Enabled = True
        様1001.ForeColor = Color.Black
        有無Y1001.Visible = True

        様1002.Enabled = True
        様1002.ForeColor = Color.Black
        有無Y1002.Visible = True

        様11.Enabled = True
        様11.ForeColor = Color.Black
        有無Y11.Visible = True

        様12.Enabled = True
        様12.ForeColor = Color.Black
        有無Y12.Visible = True

        様0100.Enabled = True
        様0100.ForeColor = Color.Black
        有無Y0100.Visible = True

        様0102.Enabled = True
        様0102.ForeColor = Color.Black
        有無Y0102.Visible = True

        交0304.Enabled = True
        交0304.ForeColor = Color.Black
        有無K0304.Visible = True

        交0304B.Enabled = True
        交0304B.ForeColor = Color.Black
        有無K0304B.Visible = True

        交0305.Enabled = True
        交0305.ForeColor = Color.Black
        有無K0305.Visible = True

        交0305B.Enabled = True
        交0305B.ForeColor = Color.Black
        有無K0305B.Visible = True


        一括処理.Enabled = True
        一括処理.ForeColor = Color.Navy

        Dim i As Integer
        ' IDs are zero-padded to three digits, so i = 7 looks up "SEL_007". Every ID from SEL_001
        ' to SEL_ plus 選択数 must exist as a CheckBox on the page, otherwise FindControl or CType
        ' fails. When 選択数 is 0 or less, the loop does not run.
        For i = 1 To 選択数
            CType(Page.FindControl("SEL_" & i.ToString("000")), CheckBox).Enabled = True
        Next i


    End Sub

    ''' <summary>
    ''' Greys out and disables every control that Prs_ボタンCtrlOn enables, and hides the 有無 markers.
    ''' Unlike the On routine, it can also clear the selection checkboxes.
    ''' </summary>
    Private Sub Prs_ボタンCtrlOff()
        様02.Enabled = False
        様02.ForeColor = Color.Gray

        有無Y02.Visible = False

        様04.Enabled = False
        様04.ForeColor = Color.Gray

        有無Y04.Visible = False

        様05.Enabled = False
        様05.ForeColor = Color.Gray
        有無Y05.Visible = False

        様0600.Enabled = False
        様0600.ForeColor = Color.Gray
        有無Y0600.Visible = False

        様0601.Enabled = False
        様0601.ForeColor = Color.Gray
        有無Y0601.Visible = False

        様0602.Enabled = False
        様0602.ForeColor = Color.Gray
        有無Y0602.Visible = False


        様0801F.Enabled = False
        様0801F.ForeColor = Color.Gray
        有無Y0801F.Visible = False

        様0801FZ.Enabled = False
        様0801FZ.ForeColor = Color.Gray
        有無Y0801FZ.Visible = False

        様0801.Enabled = False
        様0801.ForeColor = Color.Gray
        有無Y0801.Visible = False

        様0802F.Enabled = False
        様0802F.ForeColor = Color.Gray
        有無Y0802F.Visible = False

        様0802FZ.Enabled = False
        様0802FZ.ForeColor = Color.Gray
        有無Y0802FZ.Visible = False

        様0802.Enabled = False
        様0802.ForeColor = Color.Gray
        有無Y0802.Visible = False

        様0803F.Enabled = False
        様0803F.ForeColor = Color.Gray
        有無Y0803F.Visible = False

        様0803.Enabled = False
        様0803.ForeColor = Color.Gray
        有無Y0803.Visible = False

        様0804F.Enabled = False
        様0804F.ForeColor = Color.Gray
        有無Y0804F.Visible = False

        様0804.Enabled = False
        様0804.ForeColor = Color.Gray
        有無Y0804.Visible = False

        様0901F.Enabled = False
        様0901F.ForeColor = Color.Gray
        有無Y0901F.Visible = False

        様0901.Enabled = False
        様0901.ForeColor = Color.Gray
        有無Y0901.Visible = False

        様0902F.Enabled = False
        様0902F.ForeColor = Color.Gray
        有無Y0902F.Visible = False

        様0902FZ.Enabled = False
        様0902FZ.ForeColor = Color.Gray
        有無Y0902FZ.Visible = False

        様0902.Enabled = False
        様0902.ForeColor = Color.Gray
        有無Y0902.Visible = False

        様0903F.Enabled = False
        様0903F.ForeColor = Color.Gray
        有無Y0903F.Visible = False

        様0903.Enabled = False
        様0903.ForeColor = Color.Gray
        有無Y0903.Visible = False

        様0904F.Enabled = False
        様0904F.ForeColor = Color.Gray
        有無Y0904F.Visible = False

        様0904.Enabled = False
        様0904.ForeColor = Color.Gray
        有無Y0904.Visible = False

        様070A.Enabled = False
        様070A.ForeColor = Color.Gray
        有無Y070A.Visible = False

        様070AZ.Enabled = False
        様070AZ.ForeColor = Color.Gray
        有無Y070AZ.Visible = False

        様0701.Enabled = False
        様0701.ForeColor = Color.Gray
        有無Y0701.Visible = False

        様0701Z.Enabled = False
        様0701Z.ForeColor = Color.Gray
        有無Y0701Z.Visible = False

        様0702.Enabled = False
        様0702.ForeColor = Color.Gray
        有無Y0702.Visible = False

        様0702Z.Enabled = False
        様0702Z.ForeColor = Color.Gray
        有無Y0702Z.Visible = False

        様0703.Enabled = False
        様0703.ForeColor = Color.Gray
        有無Y0703.Visible = False

        様0703Z.Enabled = False
        様0703Z.ForeColor = Color.Gray
        有無Y0703Z.Visible = False

        様1000.Enabled = False
        様1000.ForeColor = Color.Gray
        有無Y1000.Visible = False

        様1001.Enabled = False
        様1001.ForeColor = Color.Gray
        有無Y1001.Visible = False

        様1002.Enabled = False
        様1002.ForeColor = Color.Gray
        有無Y1002.Visible = False

        様11.Enabled = False
        様11.ForeColor = Color.Gray
        有無Y11.Visible = False

        様12.Enabled = False
        様12.ForeColor = Color.Gray
        有無Y12.Visible = False

        様0100.Enabled = False
        様0100.ForeColor = Color.Gray
        有無Y0100.Visible = False

        様0102.Enabled = False
        様0102.ForeColor = Color.Gray
        有無Y0102.Visible = False

        交0304.Enabled = False
        交0304.ForeColor = Color.Gray
        有無K0304.Visible = False

        交0304B.Enabled = False
        交0304B.ForeColor = Color.Gray
        有無K0304B.Visible = False

        交0305.Enabled = False
        交0305.ForeColor = Color.Gray
        有無K0305.Visible = False

        交0305B.Enabled = False
        交0305B.ForeColor = Color.Gray
        有無K0305B.Visible = False

        一括処理.Enabled = False
        一括処理.ForeColor = Color.Gray

        Dim i As Integer
        For i = 1 To 選択数
            ' Looks up the same zero-padded SEL_ IDs as the On routine, so the same
            ' every-ID-must-exist rule applies.
            CType(Page.FindControl("SEL_" & i.ToString("000")), CheckBox).Enabled = False
            ' While 処理4 is checked, the selection checkboxes keep their ticks even though they are
            ' disabled. Otherwise every tick is cleared.
            If Not 処理4.Checked Then
                CType(Page.FindControl("SEL_" & i.ToString("000")), CheckBox).Checked = False
            End If
        Next i

    End Sub

End Class
