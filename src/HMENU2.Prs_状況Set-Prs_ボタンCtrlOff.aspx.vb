' Reads one row of 状況F for the keys gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and turns its flags
' into one of three display stages. The stage is shown on the labels 状況1 to 状況3 and the arrows 矢1
' and 矢2, and recorded in the shared array g状況f. When no row exists, it asks han.HS作 to create one
' and shows the first stage. Prs_ボタンCtrlOn and Prs_ボタンCtrlOff mirror each other, switching every 様
' and 交 button, its 有無 marker, 一括処理 and the numbered SEL_ checkboxes between usable and greyed
' out. Besides the page controls, 状況Set leaves its result only in g状況f, whose slots 1 to 3 read
' 1,0,0 then 1,1,0 then 1,1,1 as the stage advances.
Imports System.Web.UI.WebControls
Imports System.Drawing
Imports System.Web.UI
Imports SELNETIX.ClsCommon
Imports SELNETIX.ClsHan


Partial Public Class HMENU2
    Inherits System.Web.UI.Page

#Region " 状況Chk&Set"
    ''' <summary>
    ''' The stage comes from the first matching flag in the order 完了f, ﾁｪｯｸf, 画面f, so a row with
    ''' both 完了f and ﾁｪｯｸf set to 1 shows as complete. Each branch leaves through Exit Sub inside
    ''' the Try. The Finally block still closes the connection then, because blnOpen is still True
    ''' at that point.
    ''' </summary>
    Private Sub Prs_状況Set()
        ' Stays Nothing until the query has run, which is why the Finally block tests it before
        ' disposing.
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim pCmd1 As String = ""
        ' odc owns the connection and is disposed in the Finally block on every path, including a
        ' failed Connect.
        Dim odc As OdbcDbIf = New OdbcDbIf
        ' True only between a successful Connect and the explicit Disconnect, so the connection is
        ' closed exactly once however the procedure leaves.
        Dim blnOpen As Boolean = False

        ' NENDO is compared as quoted text, while TCD and HCD are inserted unquoted as numbers and
        ' DIV is fixed to 'H'. With gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ 13 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ 5, the tail of the
        ' statement reads "And TCD =13   And HCD =5   And DIV ='H';".
        pCmd1 = "Select"
        pCmd1 = pCmd1 & " *"
        pCmd1 = pCmd1 & " From 状況F"
        pCmd1 = pCmd1 & " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
        pCmd1 = pCmd1 & "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        pCmd1 = pCmd1 & "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        pCmd1 = pCmd1 & "   And DIV ='H'"
        pCmd1 = pCmd1 & ";"

        ' Clears slots 0 to 10 before any database work. If the connect or query fails, or 画面f
        ' holds something other than 0 or 1, callers therefore see zeros rather than a stage left
        ' over from an earlier call. Only slots 1 to 3 are written afterwards.
        For counta As Integer = 0 To 10
            g状況f(counta) = 0
        Next

        Try
            odc.Connect("kokuho")
            ' Set only after Connect returns, so a failed connect skips the Disconnect in Finally
            ' but still reaches odc.Dispose.
            blnOpen = True

            dr = odc.ExecuteSql2(pCmd1, -1)

            ' Only the first row is read; any further rows matching the same keys are ignored.
            If dr.HasRows Then
                'データがある場合
                dr.Read()
                ' A value that is not a date, including an empty one, blanks the label. Otherwise
                ' the date is formatted as yyyyMMdd and passed to cm.GetWareki, followed by "年",
                ' then month and day without leading zeros, then the stored time text. For
                ' example, month 3 and day 5 give "3月5日 " followed by the ﾁｪｯｸ時間 value.
                If IsDate(dr.Item("ﾁｪｯｸ日付")) Then
                    ﾁｪｯｸ日時.Text = cm.GetWareki(Format(dr.Item("ﾁｪｯｸ日付"), "yyyyMMdd")) & "年" & Format(dr.Item("ﾁｪｯｸ日付"), "M月d日 ") & dr.Item("ﾁｪｯｸ時間").ToString
                Else
                    ﾁｪｯｸ日時.Text = ""
                End If

                ' Same layout as the check stamp above, built from 印刷日付 and 印刷時間; the two labels
                ' are filled independently, so either may be blank.
                If IsDate(dr.Item("印刷日付")) Then
                    印刷日時.Text = cm.GetWareki(Format(dr.Item("印刷日付"), "yyyyMMdd")) & "年" & Format(dr.Item("印刷日付"), "M月d日 ") & dr.Item("印刷時間").ToString
                Else
                    印刷日時.Text = ""
                End If

                ' The branches reuse three color pairs. The pair given to 状況1 and 状況2 here marks
                ' stages already passed. The pair given to 状況3 marks the furthest stage reached.
                ' The pair with green text marks stages not yet reached. Arrows take the passed
                ' pair once the next stage is reached.
                If dr.Item("完了f") = 1 Then
                    '点検完了後処理済
                    状況1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況3.BackColor = Color.FromArgb(&H87, &HCE, &HEB)
                    状況1.ForeColor = Color.FromArgb(&H80, &H0, 0)
                    状況2.ForeColor = Color.FromArgb(&H80, &H0, 0)
                    状況3.ForeColor = Color.FromArgb(0, 0, &HFF)
                    矢1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢1.ForeColor = Color.FromArgb(&H80, &H0, 0)
                    矢2.ForeColor = Color.FromArgb(&H80, &H0, 0)
                    矢1.Text = "▼"
                    矢2.Text = "▼"
                    ' All three slots are 1, so every stage counts as reached.
                    g状況f(1) = 1
                    g状況f(2) = 1
                    g状況f(3) = 1
                    ' Leaving here skips the explicit Disconnect below; the Finally block performs
                    ' it instead because blnOpen is still True.
                    Exit Sub
                ElseIf dr.Item("ﾁｪｯｸf") = 1 Then
                    '点検完了前処理済
                    状況1.BackColor = Color.FromArgb(&H87, &HCE, &HEB)
                    状況2.BackColor = Color.FromArgb(&H87, &HCE, &HEB)
                    状況3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況1.ForeColor = Color.FromArgb(0, 0, &HFF)
                    状況2.ForeColor = Color.FromArgb(0, 0, &HFF)
                    状況3.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢1.ForeColor = Color.FromArgb(&H80, &H0, 0)
                    矢2.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢1.Text = "OR"
                    矢2.Text = "▽"
                    ' Stages 1 and 2 reached, stage 3 not yet; 矢1 shows "OR" in this stage only.
                    g状況f(1) = 1
                    g状況f(2) = 1
                    g状況f(3) = 0
                    Exit Sub
                ElseIf dr.Item("画面f") = 1 Or dr.Item("画面f") = 0 Then
                    '画面展開中
                    状況1.BackColor = Color.FromArgb(&H87, &HCE, &HEB)
                    状況2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況1.ForeColor = Color.FromArgb(0, 0, &HFF)
                    状況2.ForeColor = Color.FromArgb(0, &H80, 0)
                    状況3.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢1.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢2.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢1.Text = "▽"
                    矢2.Text = "▽"
                    ' Only stage 1 reached; this matches the display used after a new row is
                    ' created.
                    g状況f(1) = 1
                    g状況f(2) = 0
                    g状況f(3) = 0
                    Exit Sub
                End If

            Else
                'データがない場合・・・管理登録者しかできない・・・
                If Not han.HS作(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887) Then
                    ' After a failed creation, g状況f stays all zero and the stage labels keep their
                    ' previous colors. The Exit Sub still runs Finally, which disconnects.
                    JMsgBox("状況ファイル", "作成に失敗しました。")
                    Exit Sub
                End If

                状況1.BackColor = Color.FromArgb(&H87, &HCE, &HEB)
                状況2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                状況3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                状況1.ForeColor = Color.FromArgb(0, 0, &HFF)
                状況2.ForeColor = Color.FromArgb(0, &H80, 0)
                状況3.ForeColor = Color.FromArgb(0, &H80, 0)
                矢1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                矢2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                矢1.ForeColor = Color.FromArgb(0, &H80, 0)
                矢2.ForeColor = Color.FromArgb(0, &H80, 0)
                矢1.Text = "▽"
                矢2.Text = "▽"
                '画面展開中
                g状況f(1) = 1
                ' Same slot values as the 画面f branch, set without re-reading the newly created
                ' row.
                g状況f(2) = 0
                g状況f(3) = 0

            End If

            ' Reached after a successful creation, and also when the row's 画面f is neither 0 nor 1.
            ' In that second case no stage colors are changed and g状況f stays all zero. Clearing
            ' blnOpen next keeps Finally from disconnecting a second time.
            odc.Disconnect()
            blnOpen = False
            ' dr is disposed here because Finally disposes it only while blnOpen is still True.
            dr.Dispose()
            Exit Sub

        Catch ex As Exception
            ' Any exception, from Connect, the query or reading a column, is shown as a message
            ' instead of propagating. g状況f keeps whatever values it had reached, which are the
            ' zeros from the reset loop unless a branch had already written its flags.
            JMsgBox("状況Set", ex.Message)
            Exit Sub
        Finally
            ' Runs on every exit, including each Exit Sub and the Catch. On the normal path both
            ' objects were already released above, so only the connection object itself is
            ' disposed.
            If blnOpen Then
                odc.Disconnect()
                If dr IsNot Nothing Then dr.Dispose()
            End If
            ' Disposed on every path, whether or not Connect succeeded.
            odc.Dispose()
        End Try

    End Sub
#End Region
#Region " ボタンコントロール"
    ''' <summary>
    ''' Re-enables each 様 and 交 button with black text and shows its 有無 marker; 一括処理 gets navy text
    ''' instead of black. Every control switched here is switched back in Prs_ボタンCtrlOff, so a
    ''' button added to one list needs matching lines in the other.
    ''' </summary>
    Private Sub Prs_ボタンCtrlOn()
        Dim i As Integer
        Dim chk As CheckBox

        '様02
        様02.Enabled = True
        様02.ForeColor = Color.Black
        有無Y02.Visible = True

        '様04
        様04.Enabled = True
        様04.ForeColor = Color.Black
        有無Y04.Visible = True

        '様05
        様05.Enabled = True
        様05.ForeColor = Color.Black
        有無Y05.Visible = True

        '様0600
        様0600.Enabled = True
        様0600.ForeColor = Color.Black
        有無Y0600.Visible = True

        '様0601
        様0601.Enabled = True
        様0601.ForeColor = Color.Black
        有無Y0601.Visible = True

        '様0602
        様0602.Enabled = True
        様0602.ForeColor = Color.Black
        有無Y0602.Visible = True

        '様0801F
        様0801F.Enabled = True
        様0801F.ForeColor = Color.Black
        有無Y0801F.Visible = True

        '様0801FZ
        様0801FZ.Enabled = True
        様0801FZ.ForeColor = Color.Black
        有無Y0801FZ.Visible = True

        '様0801
        様0801.Enabled = True
        様0801.ForeColor = Color.Black
        有無Y0801.Visible = True

        '様0802F
        様0802F.Enabled = True
        様0802F.ForeColor = Color.Black
        有無Y0802F.Visible = True

        '様0802FZ
        様0802FZ.Enabled = True
        様0802FZ.ForeColor = Color.Black
        有無Y0802FZ.Visible = True

        '様0802
        様0802.Enabled = True
        様0802.ForeColor = Color.Black
        有無Y0802.Visible = True

        '様0803F
        様0803F.Enabled = True
        様0803F.ForeColor = Color.Black
        有無Y0803F.Visible = True

        '様0803
        様0803.Enabled = True
        様0803.ForeColor = Color.Black
        有無Y0803.Visible = True

        '様0804F
        様0804F.Enabled = True
        様0804F.ForeColor = Color.Black
        有無Y0804F.Visible = True

        '様0804
        様0804.Enabled = True
        様0804.ForeColor = Color.Black
        有無Y0804.Visible = True

        '様0901F
        様0901F.Enabled = True
        様0901F.ForeColor = Color.Black
        有無Y0901F.Visible = True

        '様0901
        様0901.Enabled = True
        様0901.ForeColor = Color.Black
        有無Y0901.Visible = True

        '様0902F
        様0902F.Enabled = True
        様0902F.ForeColor = Color.Black
        有無Y0902F.Visible = True

        '様0902FZ
        様0902FZ.Enabled = True
        様0902FZ.ForeColor = Color.Black
        有無Y0902FZ.Visible = True

        '様0902
        様0902.Enabled = True
        様0902.ForeColor = Color.Black
        有無Y0902.Visible = True

        '様0903F
        様0903F.Enabled = True
        様0903F.ForeColor = Color.Black
        有無Y0903F.Visible = True

        '様0903
        様0903.Enabled = True
        様0903.ForeColor = Color.Black
        有無Y0903.Visible = True

        '様0904F
        様0904F.Enabled = True
        様0904F.ForeColor = Color.Black
        有無Y0904F.Visible = True

        '様0904
        様0904.Enabled = True
        様0904.ForeColor = Color.Black
        有無Y0904.Visible = True

        '様070A
        様070A.Enabled = True
        様070A.ForeColor = Color.Black
        有無Y070A.Visible = True

        '様070AZ
        様070AZ.Enabled = True
        様070AZ.ForeColor = Color.Black
        有無Y070AZ.Visible = True

        '様0701
        様0701.Enabled = True
        様0701.ForeColor = Color.Black
        有無Y0701.Visible = True


        '様0701Z
        様0701Z.Enabled = True
        様0701Z.ForeColor = Color.Black
        有無Y0701Z.Visible = True

        '様0702
        様0702.Enabled = True
        様0702.ForeColor = Color.Black
        有無Y0702.Visible = True


        '様0702Z
        様0702Z.Enabled = True
        様0702Z.ForeColor = Color.Black
        有無Y0702Z.Visible = True

        '様0703
        様0703.Enabled = True
        様0703.ForeColor = Color.Black
        有無Y0703.Visible = True


        '様0703Z
        様0703Z.Enabled = True
        様0703Z.ForeColor = Color.Black
        有無Y0703Z.Visible = True

        '様1000
        様1000.Enabled = True
        様1000.ForeColor = Color.Black
        有無Y1000.Visible = True

        '様1001
        様1001.Enabled = True
        様1001.ForeColor = Color.Black
        有無Y1001.Visible = True

        '様1002
        様1002.Enabled = True
        様1002.ForeColor = Color.Black
        有無Y1002.Visible = True

        '様11
        様11.Enabled = True
        様11.ForeColor = Color.Black
        有無Y11.Visible = True

        '様12
        様12.Enabled = True
        様12.ForeColor = Color.Black
        有無Y12.Visible = True

        '様0100
        様0100.Enabled = True
        様0100.ForeColor = Color.Black
        有無Y0100.Visible = True

        '様0102
        様0102.Enabled = True
        様0102.ForeColor = Color.Black
        有無Y0102.Visible = True

        '交0304 
        交0304.Enabled = True
        交0304.ForeColor = Color.Black
        有無K0304.Visible = True

        '交0304B
        交0304B.Enabled = True
        交0304B.ForeColor = Color.Black
        有無K0304B.Visible = True

        '交0305 
        交0305.Enabled = True
        交0305.ForeColor = Color.Black
        有無K0305.Visible = True

        '交0305B
        交0305B.Enabled = True
        交0305B.ForeColor = Color.Black
        有無K0305B.Visible = True

        '一括処理
        一括処理.Enabled = True
        一括処理.ForeColor = Color.Navy


        '選択 
        For i = 1 To 選択数
            ' Ids are zero-padded to three digits, so i = 7 looks up "SEL_007". Each id from
            ' SEL_001 up to 選択数 must be found by Page.FindControl, because chk is used without a
            ' Nothing check. With 選択数 below 1 the loop does not run.
            chk = Page.FindControl("SEL_" + i.ToString("000"))
            chk.Enabled = True
        Next

    End Sub
    ''' <summary>
    ''' Disables, greys and hides the markers of the same controls Prs_ボタンCtrlOn enables, with 一括処理
    ''' turned grey rather than navy.
    ''' </summary>
    Private Sub Prs_ボタンCtrlOff()
        Dim i As Integer
        Dim chk As CheckBox

        '様02
        様02.Enabled = False
        様02.ForeColor = Color.Gray
        有無Y02.Visible = False

        '様04
        様04.Enabled = False
        様04.ForeColor = Color.Gray
        有無Y04.Visible = False

        '様05
        様05.Enabled = False
        様05.ForeColor = Color.Gray
        有無Y05.Visible = False

        '様0600
        様0600.Enabled = False
        様0600.ForeColor = Color.Gray
        有無Y0600.Visible = False

        '様0601
        様0601.Enabled = False
        様0601.ForeColor = Color.Gray
        有無Y0601.Visible = False

        '様0602
        様0602.Enabled = False
        様0602.ForeColor = Color.Gray
        有無Y0602.Visible = False

        '様0801F
        様0801F.Enabled = False
        様0801F.ForeColor = Color.Gray
        有無Y0801F.Visible = False

        '様0801FZ
        様0801FZ.Enabled = False
        様0801FZ.ForeColor = Color.Gray
        有無Y0801FZ.Visible = False

        '様0801
        様0801.Enabled = False
        様0801.ForeColor = Color.Gray
        有無Y0801.Visible = False

        '様0802F
        様0802F.Enabled = False
        様0802F.ForeColor = Color.Gray
        有無Y0802F.Visible = False

        '様0802FZ
        様0802FZ.Enabled = False
        様0802FZ.ForeColor = Color.Gray
        有無Y0802FZ.Visible = False

        '様0802
        様0802.Enabled = False
        様0802.ForeColor = Color.Gray
        有無Y0802.Visible = False

        '様0803F
        様0803F.Enabled = False
        様0803F.ForeColor = Color.Gray
        有無Y0803F.Visible = False

        '様0803
        様0803.Enabled = False
        様0803.ForeColor = Color.Gray
        有無Y0803.Visible = False

        '様0804F
        様0804F.Enabled = False
        様0804F.ForeColor = Color.Gray
        有無Y0804F.Visible = False

        '様0804
        様0804.Enabled = False
        様0804.ForeColor = Color.Gray
        有無Y0804.Visible = False

        '様0901F
        様0901F.Enabled = False
        様0901F.ForeColor = Color.Gray
        有無Y0901F.Visible = False

        '様0901
        様0901.Enabled = False
        様0901.ForeColor = Color.Gray
        有無Y0901.Visible = False

        '様0902F
        様0902F.Enabled = False
        様0902F.ForeColor = Color.Gray
        有無Y0902F.Visible = False

        '様0902FZ
        様0902FZ.Enabled = False
        様0902FZ.ForeColor = Color.Gray
        有無Y0902FZ.Visible = False

        '様0902
        様0902.Enabled = False
        様0902.ForeColor = Color.Gray
        有無Y0902.Visible = False

        '様0903F
        様0903F.Enabled = False
        様0903F.ForeColor = Color.Gray
        有無Y0903F.Visible = False

        '様0903
        様0903.Enabled = False
        様0903.ForeColor = Color.Gray
        有無Y0903.Visible = False

        '様0904F
        様0904F.Enabled = False
        様0904F.ForeColor = Color.Gray
        有無Y0904F.Visible = False

        '様0904
        様0904.Enabled = False
        様0904.ForeColor = Color.Gray
        有無Y0904.Visible = False

        '様070A
        様070A.Enabled = False
        様070A.ForeColor = Color.Gray
        有無Y070A.Visible = False

        '様070AZ
        様070AZ.Enabled = False
        様070AZ.ForeColor = Color.Gray
        有無Y070AZ.Visible = False

        '様0701 
        様0701.Enabled = False
        様0701.ForeColor = Color.Gray
        有無Y0701.Visible = False

        '様0701Z 
        様0701Z.Enabled = False
        様0701Z.ForeColor = Color.Gray
        有無Y0701Z.Visible = False

        '様0702
        様0702.Enabled = False
        様0702.ForeColor = Color.Gray
        有無Y0702.Visible = False


        '様0702Z
        様0702Z.Enabled = False
        様0702Z.ForeColor = Color.Gray
        有無Y0702Z.Visible = False

        '様0703
        様0703.Enabled = False
        様0703.ForeColor = Color.Gray
        有無Y0703.Visible = False


        '様0703Z
        様0703Z.Enabled = False
        様0703Z.ForeColor = Color.Gray
        有無Y0703Z.Visible = False

        '様1000
        様1000.Enabled = False
        様1000.ForeColor = Color.Gray
        有無Y1000.Visible = False

        '様1001
        様1001.Enabled = False
        様1001.ForeColor = Color.Gray
        有無Y1001.Visible = False

        '様1002
        様1002.Enabled = False
        様1002.ForeColor = Color.Gray
        有無Y1002.Visible = False

        '様11
        様11.Enabled = False
        様11.ForeColor = Color.Gray
        有無Y11.Visible = False

        '様12
        様12.Enabled = False
        様12.ForeColor = Color.Gray
        有無Y12.Visible = False

        '様0100
        様0100.Enabled = False
        様0100.ForeColor = Color.Gray
        有無Y0100.Visible = False

        '様0102
        様0102.Enabled = False
        様0102.ForeColor = Color.Gray
        有無Y0102.Visible = False

        '交0304 
        交0304.Enabled = False
        交0304.ForeColor = Color.Gray
        有無K0304.Visible = False

        '交0304B
        交0304B.Enabled = False
        交0304B.ForeColor = Color.Gray
        有無K0304B.Visible = False

        '交0305 
        交0305.Enabled = False
        交0305.ForeColor = Color.Gray
        有無K0305.Visible = False

        '交0305B
        交0305B.Enabled = False
        交0305B.ForeColor = Color.Gray
        有無K0305B.Visible = False

        '一括処理
        一括処理.Enabled = False
        一括処理.ForeColor = Color.Gray

        '選択 
        For i = 1 To 選択数
            ' Uses the same three-digit id pattern and the same 選択数 bound as Prs_ボタンCtrlOn, so
            ' both procedures reach exactly the same checkboxes.
            chk = Page.FindControl("SEL_" + i.ToString("000"))
            chk.Enabled = False
            ' While 処理4 is checked, the boxes keep their ticks while disabled. Otherwise every
            ' disabled box is also cleared, so a later Prs_ボタンCtrlOn starts with nothing selected.
            If 処理4.Checked = False Then
                chk.Checked = False
            End If
        Next

    End Sub
#End Region
End Class
