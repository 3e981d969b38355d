' Code-behind for the H0804画 page. It turns about 120 numeric text boxes and ten check boxes into
' an UPDATE on HENY0914 for the current year, TCD and HCD, guarded by the UPDCHK token pair held
' in gupdchk. The register button checks the screen, then runs Data_Update, ClsKousin.H0804更 and
' Data_Set in one transaction, and on failure restores the tokens in session and logs the error.
' The back button either runs ClsHan.HS画 after a save or may delete the row after a cancel, then
' redirects. Each check box unlocks two paired fields, and two helpers emit client script for
' pop-up windows and alerts.
Imports System.Web

Partial Public Class H0804画
    Inherits System.Web.UI.Page

    '****************************
    '* 更新用Sql文作成処理  *
    '****************************
    Private Function Sql_Update_Set_01() As String

        '更新Sql文作成 
        Dim Sql As String = "UPDATE HENY0914 SET "
        ' Each value goes through Decimal.Parse with the current culture and default number style,
        ' so empty or non-numeric text throws FormatException and no statement is returned. Group
        ' separators are accepted ("1,234" becomes 1234) and the scale is kept ("12.50" stays
        ' "12.50"). The value is inserted unquoted as a numeric literal.
        Sql += " H0001 =  " & Decimal.Parse(H0001.Text).ToString
        Sql += ",H0011 =  " & Decimal.Parse(H0011.Text).ToString
        Sql += ",H0012 =  " & Decimal.Parse(H0012.Text).ToString
        Sql += ",H0013 =  " & Decimal.Parse(H0013.Text).ToString
        Sql += ",H0014 =  " & Decimal.Parse(H0014.Text).ToString
        Sql += ",H0015 =  " & Decimal.Parse(H0015.Text).ToString
        Sql += ",H0016 =  " & Decimal.Parse(H0016.Text).ToString
        Sql += ",H0017 =  " & Decimal.Parse(H0017.Text).ToString
        Sql += ",H0018 =  " & Decimal.Parse(H0018.Text).ToString
        Sql += ",H0021 =  " & Decimal.Parse(H0021.Text).ToString
        Sql += ",H0022 =  " & Decimal.Parse(H0022.Text).ToString
        Sql += ",H0023 =  " & Decimal.Parse(H0023.Text).ToString
        Sql += ",H0024 =  " & Decimal.Parse(H0024.Text).ToString
        Sql += ",H0025 =  " & Decimal.Parse(H0025.Text).ToString
        Sql += ",H0026 =  " & Decimal.Parse(H0026.Text).ToString
        Sql += ",H0027 =  " & Decimal.Parse(H0027.Text).ToString
        Sql += ",H0028 =  " & Decimal.Parse(H0028.Text).ToString
        Sql += ",H0031 =  " & Decimal.Parse(H0031.Text).ToString
        Sql += ",H0032 =  " & Decimal.Parse(H0032.Text).ToString
        Sql += ",H0033 =  " & Decimal.Parse(H0033.Text).ToString
        Sql += ",H0034 =  " & Decimal.Parse(H0034.Text).ToString
        Sql += ",H0035 =  " & Decimal.Parse(H0035.Text).ToString
        Sql += ",H0036 =  " & Decimal.Parse(H0036.Text).ToString
        Sql += ",H0037 =  " & Decimal.Parse(H0037.Text).ToString
        Sql += ",H0038 =  " & Decimal.Parse(H0038.Text).ToString
        Sql += ",H0041 =  " & Decimal.Parse(H0041.Text).ToString
        Sql += ",H0042 =  " & Decimal.Parse(H0042.Text).ToString
        Sql += ",H0043 =  " & Decimal.Parse(H0043.Text).ToString
        Sql += ",H0044 =  " & Decimal.Parse(H0044.Text).ToString
        Sql += ",H0045 =  " & Decimal.Parse(H0045.Text).ToString
        Sql += ",H0046 =  " & Decimal.Parse(H0046.Text).ToString
        Sql += ",H0047 =  " & Decimal.Parse(H0047.Text).ToString
        Sql += ",H0048 =  " & Decimal.Parse(H0048.Text).ToString
        Sql += ",H0051 =  " & Decimal.Parse(H0051.Text).ToString
        Sql += ",H0052 =  " & Decimal.Parse(H0052.Text).ToString
        Sql += ",H0053 =  " & Decimal.Parse(H0053.Text).ToString
        Sql += ",H0054 =  " & Decimal.Parse(H0054.Text).ToString
        Sql += ",H0055 =  " & Decimal.Parse(H0055.Text).ToString
        Sql += ",H0056 =  " & Decimal.Parse(H0056.Text).ToString
        Sql += ",H0057 =  " & Decimal.Parse(H0057.Text).ToString
        Sql += ",H0058 =  " & Decimal.Parse(H0058.Text).ToString
        Sql += ",H0061 =  " & Decimal.Parse(H0061.Text).ToString
        Sql += ",H0062 =  " & Decimal.Parse(H0062.Text).ToString
        Sql += ",H0063 =  " & Decimal.Parse(H0063.Text).ToString
        Sql += ",H0071 =  " & Decimal.Parse(H0071.Text).ToString
        Sql += ",H0072 =  " & Decimal.Parse(H0072.Text).ToString
        Sql += ",H0073 =  " & Decimal.Parse(H0073.Text).ToString
        Sql += ",H0074 =  " & Decimal.Parse(H0074.Text).ToString
        Sql += ",H0075 =  " & Decimal.Parse(H0075.Text).ToString
        Sql += ",H0077 =  " & Decimal.Parse(H0077.Text).ToString
        Sql += ",H0078 =  " & Decimal.Parse(H0078.Text).ToString
        Sql += ",H0081 =  " & Decimal.Parse(H0081.Text).ToString
        Sql += ",H0082 =  " & Decimal.Parse(H0082.Text).ToString
        Sql += ",H0083 =  " & Decimal.Parse(H0083.Text).ToString
        Sql += ",H0084 =  " & Decimal.Parse(H0084.Text).ToString
        Sql += ",H0085 =  " & Decimal.Parse(H0085.Text).ToString
        Sql += ",H0087 =  " & Decimal.Parse(H0087.Text).ToString
        Sql += ",H0088 =  " & Decimal.Parse(H0088.Text).ToString
        Sql += ",H0091 =  " & Decimal.Parse(H0091.Text).ToString
        Sql += ",H0092 =  " & Decimal.Parse(H0092.Text).ToString
        Sql += ",H0093 =  " & Decimal.Parse(H0093.Text).ToString
        Sql += ",H0094 =  " & Decimal.Parse(H0094.Text).ToString
        Sql += ",H0095 =  " & Decimal.Parse(H0095.Text).ToString
        Sql += ",H0097 =  " & Decimal.Parse(H0097.Text).ToString
        Sql += ",H0098 =  " & Decimal.Parse(H0098.Text).ToString
        Sql += ",H0101 =  " & Decimal.Parse(H0101.Text).ToString
        Sql += ",H0102 =  " & Decimal.Parse(H0102.Text).ToString
        Sql += ",H0103 =  " & Decimal.Parse(H0103.Text).ToString
        Sql += ",H0104 =  " & Decimal.Parse(H0104.Text).ToString
        Sql += ",H0105 =  " & Decimal.Parse(H0105.Text).ToString
        Sql += ",H0107 =  " & Decimal.Parse(H0107.Text).ToString
        Sql += ",H0108 =  " & Decimal.Parse(H0108.Text).ToString
        Sql += ",H0111 =  " & Decimal.Parse(H0111.Text).ToString
        Sql += ",H0112 =  " & Decimal.Parse(H0112.Text).ToString
        Sql += ",H0113 =  " & Decimal.Parse(H0113.Text).ToString
        Sql += ",H0114 =  " & Decimal.Parse(H0114.Text).ToString
        Sql += ",H0115 =  " & Decimal.Parse(H0115.Text).ToString
        Sql += ",H0117 =  " & Decimal.Parse(H0117.Text).ToString
        Sql += ",H0118 =  " & Decimal.Parse(H0118.Text).ToString
        Sql += ",H0121 =  " & Decimal.Parse(H0121.Text).ToString
        Sql += ",H0122 =  " & Decimal.Parse(H0122.Text).ToString
        Sql += ",H0123 =  " & Decimal.Parse(H0123.Text).ToString
        Sql += ",H0131 =  " & Decimal.Parse(H0131.Text).ToString
        Sql += ",H0132 =  " & Decimal.Parse(H0132.Text).ToString
        Sql += ",H0133 =  " & Decimal.Parse(H0133.Text).ToString
        Sql += ",H0134 =  " & Decimal.Parse(H0134.Text).ToString
        Sql += ",H0135 =  " & Decimal.Parse(H0135.Text).ToString
        Sql += ",H0136 =  " & Decimal.Parse(H0136.Text).ToString
        Sql += ",H0137 =  " & Decimal.Parse(H0137.Text).ToString
        Sql += ",H0138 =  " & Decimal.Parse(H0138.Text).ToString
        Sql += ",H0141 =  " & Decimal.Parse(H0141.Text).ToString
        Sql += ",H0142 =  " & Decimal.Parse(H0142.Text).ToString
        Sql += ",H0143 =  " & Decimal.Parse(H0143.Text).ToString
        Sql += ",H0144 =  " & Decimal.Parse(H0144.Text).ToString
        Sql += ",H0145 =  " & Decimal.Parse(H0145.Text).ToString
        Sql += ",H0146 =  " & Decimal.Parse(H0146.Text).ToString
        Sql += ",H0147 =  " & Decimal.Parse(H0147.Text).ToString
        Sql += ",H0148 =  " & Decimal.Parse(H0148.Text).ToString
        Sql += ",H0151 =  " & Decimal.Parse(H0151.Text).ToString
        Sql += ",H0152 =  " & Decimal.Parse(H0152.Text).ToString
        Sql += ",H0161 =  " & Decimal.Parse(H0161.Text).ToString
        Sql += ",H0162 =  " & Decimal.Parse(H0162.Text).ToString
        Sql += ",H0163 =  " & Decimal.Parse(H0163.Text).ToString
        Sql += ",H0164 =  " & Decimal.Parse(H0164.Text).ToString
        Sql += ",H0165 =  " & Decimal.Parse(H0165.Text).ToString
        Sql += ",H0166 =  " & Decimal.Parse(H0166.Text).ToString
        Sql += ",H0167 =  " & Decimal.Parse(H0167.Text).ToString
        Sql += ",H0168 =  " & Decimal.Parse(H0168.Text).ToString
        Sql += ",H0171 =  " & Decimal.Parse(H0171.Text).ToString
        Sql += ",H0172 =  " & Decimal.Parse(H0172.Text).ToString
        Sql += ",H0173 =  " & Decimal.Parse(H0173.Text).ToString
        Sql += ",H0174 =  " & Decimal.Parse(H0174.Text).ToString
        Sql += ",H0175 =  " & Decimal.Parse(H0175.Text).ToString
        Sql += ",H0176 =  " & Decimal.Parse(H0176.Text).ToString
        Sql += ",H0177 =  " & Decimal.Parse(H0177.Text).ToString
        Sql += ",H0178 =  " & Decimal.Parse(H0178.Text).ToString
        Sql += ",H0181 =  " & Decimal.Parse(H0181.Text).ToString
        Sql += ",H0182 =  " & Decimal.Parse(H0182.Text).ToString
        Sql += ",H0191 =  " & Decimal.Parse(H0191.Text).ToString
        Sql += ",H0192 =  " & Decimal.Parse(H0192.Text).ToString
        Sql += ",H0193 =  " & Decimal.Parse(H0193.Text).ToString
        ' Each of the ten check boxes is stored as 1 when checked and 0 otherwise. The same boxes
        ' control which paired fields can be edited in 入力_CheckedChanged.
        Sql += ",入力フラグ01 = " & If(入力01.Checked, 1, 0)
        Sql += ",入力フラグ02 = " & If(入力02.Checked, 1, 0)
        Sql += ",入力フラグ03 = " & If(入力03.Checked, 1, 0)
        Sql += ",入力フラグ04 = " & If(入力04.Checked, 1, 0)
        Sql += ",入力フラグ05 = " & If(入力05.Checked, 1, 0)
        Sql += ",入力フラグ06 = " & If(入力06.Checked, 1, 0)
        Sql += ",入力フラグ07 = " & If(入力07.Checked, 1, 0)
        Sql += ",入力フラグ08 = " & If(入力08.Checked, 1, 0)
        Sql += ",入力フラグ09 = " & If(入力09.Checked, 1, 0)
        Sql += ",入力フラグ10 = " & If(入力10.Checked, 1, 0)
        ' The row gets the new token from slot 0, while the WHERE clause below demands that the
        ' stored token still equals slot 1. If another update changed UPDCHK since the page read
        ' it, no row matches and nothing is written.
        Sql += ",UPDCHK = '" & gupdchk(0) & "'"
        ' NENDO is compared as a quoted string and TCD and HCD as bare numbers. The range test
        ' reads 001 as the number 1, so only HCD values 1 to 887 can match, and any other code
        ' leaves the statement affecting no row.
        Sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " _
             & " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " _
             & " and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
             & " and  HCD between 001 and 887"
        ' The statement ends with a semicolon.
        Sql += " AND UPDCHK = '" & gupdchk(1) & "';"

        ' The result is returned by assigning to the function name.
        Sql_Update_Set_01 = Sql

    End Function

    ''' <summary>
    ''' Only delegates to Data_Check. No connection or transaction is opened here.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As System.EventArgs) Handles ﾁｪｯｸボタン.Click

        Data_Check()

    End Sub

    ''' <summary>
    ''' Saving runs in order: screen check, connect, begin transaction, Data_Update, the ClsKousin
    ''' step, Data_Set, commit. Any exception rolls back all of these together.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As System.EventArgs) Handles 登録ボタン.Click

        ' db is created outside the Try so that the Finally block can reach it and disconnect.
        Dim db As New OdbcDbIf
        ' Holds a copy of the three gupdchk slots so the Catch block can put slots 1 and 2 back to
        ' their values from before this attempt.
        Dim OrgUPchk() As String = {String.Empty, String.Empty, String.Empty}
        Dim MID As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        ' A failed screen check returns before any connection or transaction is opened, so the
        ' Finally block is not entered.
        If Gamen_Check() = False Then Return

        ' The copy is taken after the screen check and before anything in the transaction runs.
        OrgUPchk(0) = gupdchk(0)
        OrgUPchk(1) = gupdchk(1)
        OrgUPchk(2) = gupdchk(2)

        Try

            ' Connects using the "kokuho" name. A failure here also lands in the Catch block,
            ' which then calls RollbackTransaction on a transaction that was never begun.
            db.Connect("kokuho")
            db.BeginTransaction()

            Data_Update(db)
            '****************************************
            '* 更新チェック機能 更新後に必ずCall
            '****************************************
            Dim kousin As New ClsKousin(db)
            kousin.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            kousin.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            kousin.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            ' Called inside the same transaction and after Data_Update, so its work commits or
            ' rolls back together with the update.
            kousin.H0804更(0)
            ' Data_Set also uses the open connection and transaction, after the ClsKousin step.
            Data_Set(db)
            ' The commit happens only after all three steps succeed. After it, the back button's
            ' OnClientClick is emptied, and 戻るボタン_Click reads that as the sign of a completed
            ' save.
            db.CommitTransaction()
            戻るボタン.OnClientClick = ""

            ' Registers an alert confirming the save. The alert is shown when the page renders in
            ' the browser.
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()

        Catch ex As Exception
            ' On failure, slot 0 (the token this attempt would have written) is blanked and slots
            ' 1 and 2 are restored. The array is then written to session under "UpdChk" so the
            ' next request starts from the pre-attempt tokens.
            gupdchk(0) = String.Empty
            gupdchk(1) = OrgUPchk(1)
            gupdchk(2) = OrgUPchk(2)
            Session("UpdChk") = gupdchk
            ' The rollback comes after the session restore, so the tokens are reset even if the
            ' rollback itself throws.
            db.RollbackTransaction()
            '******************************
            '*  例外処理 ErrorLog 出力  *
            '******************************
            Dim MyIpa As String = HttpContext.Current.Request.UserHostAddress '// 操作者のPC のIPアドレス
            ' Browser name and version are joined with no separator, for example "Chrome" and
            ' "120.0" give "Chrome120.0".
            Dim MyBrow As String = Request.Browser.Browser & Request.Browser.Version '操作者のBrowser Ver.
            ' The log line combines client IP, browser, user id, page name, the method name taken
            ' by reflection (登録ボタン_Click), and the exception's source and message, using the
            ' shared format string.
            Call cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, MyIpa, MyBrow, guserid, "H0804画", MID, ex.Source, ex.Message))
            '*************************
            '*  ユーザー Err. Msg    *
            '*************************
            JMsgBox(MID, ex.Message)
        Finally
            ' Runs after both commit and rollback, so the connection is always released whichever
            ' path was taken.
            db.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the PDF for the current year's calculation formulas in a new window. For example, a
    ''' year value in 2023 gives "PDF/H080400_2023.pdf" with the window name 計算式表示.
    ''' </summary>
    Protected Sub 仕様ボタン_Click(sender As Object, e As System.EventArgs) Handles 仕様ボタン.Click

        Window_Open("PDF/H080400_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub

    ''' <summary>
    ''' Leaves the page. The path depends on whether a save committed during this request.
    ''' </summary>
    Protected Sub 戻るボタン_Click(sender As Object, e As System.EventArgs) Handles 戻るボタン.Click
        ' When pm.gLock is 1, the user is sent to the menu at once. Response.Redirect ends the
        ' response by default, so neither the save path nor the delete path below runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If
        ' An empty OnClientClick is the sign that 登録ボタン_Click committed its save in this
        ' page's life.
        If 戻るボタン.OnClientClick = "" Then
            ' Runs after a committed save. It calls HS画 for the same year, TCD and HCD, then logs
            ' a "変更申請" entry with the form 8-4 input label.
            Dim han As New ClsHan
            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－４", "")
        Else
            ' Runs for a cancel, meaning no save completed during this request.
            Dim db As New OdbcDbIf
            Dim Sql As String
            ' Unlike the update, this DELETE has no HCD range or UPDCHK condition. It removes the
            ' row for the whole key.
            Sql = "Delete From HENY0914 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' The delete runs only when the Refer2 call on 変更有無表, column FLG43, for the same key
            ' returns 0. Otherwise the row is kept.
            If cm.Refer2("変更有無表", "FLG43",
                      "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                ' This uses its own connection with no transaction, separate from the one used by
                ' the register button.
                db.Connect("kokuho")
                Try
                    ' If ExecuteSql5 throws, the Finally block still runs and the exception then
                    ' leaves this handler, so neither the cancel log nor the redirect below
                    ' happens.
                    db.ExecuteSql5(Sql, -1)
                Finally
                    ' The connection is disconnected and then disposed whether or not the delete
                    ' succeeded.
                    db.Disconnect()
                    db.Dispose()
                End Try
            End If
            ' The cancel is logged whether or not the delete actually ran.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－４（キャンセル）", "")
        End If
        ' Returns to the menu page held in gmenu. When gmenu is empty, it falls back to
        ' HMENU1.aspx.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all ten check boxes and branches on the sender's id through late binding.
    ''' Box 入力01 pairs with H0017/H0018, 入力02 with H0037/H0038, and so on up to 入力10 with
    ''' H0177/H0178.
    ''' </summary>
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) Handles 入力10.CheckedChanged, 入力09.CheckedChanged, 入力08.CheckedChanged, 入力07.CheckedChanged, 入力06.CheckedChanged, 入力05.CheckedChanged, 入力04.CheckedChanged, 入力03.CheckedChanged, 入力02.CheckedChanged, 入力01.CheckedChanged

        Select Case sender.id
            Case "入力01"
                ' Checked makes both fields editable with a white background. Unchecked makes them
                ' read-only with #FFFFC0. Style.Add replaces an existing background-color value
                ' rather than adding a second one.
                If 入力01.Checked Then
                    H0017.ReadOnly = False
                    H0017.Style.Add("background-color", "#FFFFFF")

                    H0018.ReadOnly = False
                    H0018.Style.Add("background-color", "#FFFFFF")
                Else
                    H0017.ReadOnly = True
                    H0017.Style.Add("background-color", "#FFFFC0")

                    H0018.ReadOnly = True
                    H0018.Style.Add("background-color", "#FFFFC0")
                End If
                ' Focus moves to the first field of the pair whether it was just unlocked or
                ' locked. ASP.NET does not load posted text into a read-only TextBox, so locked
                ' fields keep their server-side value on postback.
                H0017.Focus()
            Case "入力02"
                If 入力02.Checked Then
                    H0037.ReadOnly = False
                    H0037.Style.Add("background-color", "#FFFFFF")

                    H0038.ReadOnly = False
                    H0038.Style.Add("background-color", "#FFFFFF")
                Else
                    H0037.ReadOnly = True
                    H0037.Style.Add("background-color", "#FFFFC0")

                    H0038.ReadOnly = True
                    H0038.Style.Add("background-color", "#FFFFC0")
                End If
                H0037.Focus()
            Case "入力03"
                If 入力03.Checked Then
                    H0057.ReadOnly = False
                    H0057.Style.Add("background-color", "#FFFFFF")

                    H0058.ReadOnly = False
                    H0058.Style.Add("background-color", "#FFFFFF")
                Else
                    H0057.ReadOnly = True
                    H0057.Style.Add("background-color", "#FFFFC0")

                    H0058.ReadOnly = True
                    H0058.Style.Add("background-color", "#FFFFC0")
                End If
                H0057.Focus()
            Case "入力04"
                If 入力04.Checked Then
                    H0077.ReadOnly = False
                    H0077.Style.Add("background-color", "#FFFFFF")

                    H0078.ReadOnly = False
                    H0078.Style.Add("background-color", "#FFFFFF")
                Else
                    H0077.ReadOnly = True
                    H0077.Style.Add("background-color", "#FFFFC0")

                    H0078.ReadOnly = True
                    H0078.Style.Add("background-color", "#FFFFC0")
                End If
                H0077.Focus()
            Case "入力05"
                If 入力05.Checked Then
                    H0097.ReadOnly = False
                    H0097.Style.Add("background-color", "#FFFFFF")

                    H0098.ReadOnly = False
                    H0098.Style.Add("background-color", "#FFFFFF")
                Else
                    H0097.ReadOnly = True
                    H0097.Style.Add("background-color", "#FFFFC0")

                    H0098.ReadOnly = True
                    H0098.Style.Add("background-color", "#FFFFC0")
                End If
                H0097.Focus()
            Case "入力06"
                If 入力06.Checked Then
                    H0117.ReadOnly = False
                    H0117.Style.Add("background-color", "#FFFFFF")

                    H0118.ReadOnly = False
                    H0118.Style.Add("background-color", "#FFFFFF")
                Else
                    H0117.ReadOnly = True
                    H0117.Style.Add("background-color", "#FFFFC0")

                    H0118.ReadOnly = True
                    H0118.Style.Add("background-color", "#FFFFC0")
                End If
                H0117.Focus()
            Case "入力07"
                If 入力07.Checked Then
                    H0137.ReadOnly = False
                    H0137.Style.Add("background-color", "#FFFFFF")

                    H0138.ReadOnly = False
                    H0138.Style.Add("background-color", "#FFFFFF")
                Else
                    H0137.ReadOnly = True
                    H0137.Style.Add("background-color", "#FFFFC0")

                    H0138.ReadOnly = True
                    H0138.Style.Add("background-color", "#FFFFC0")
                End If
                H0137.Focus()
            Case "入力08"
                If 入力08.Checked Then
                    H0147.ReadOnly = False
                    H0147.Style.Add("background-color", "#FFFFFF")

                    H0148.ReadOnly = False
                    H0148.Style.Add("background-color", "#FFFFFF")
                Else
                    H0147.ReadOnly = True
                    H0147.Style.Add("background-color", "#FFFFC0")

                    H0148.ReadOnly = True
                    H0148.Style.Add("background-color", "#FFFFC0")
                End If
                H0147.Focus()
            Case "入力09"
                If 入力09.Checked Then
                    H0167.ReadOnly = False
                    H0167.Style.Add("background-color", "#FFFFFF")

                    H0168.ReadOnly = False
                    H0168.Style.Add("background-color", "#FFFFFF")
                Else
                    H0167.ReadOnly = True
                    H0167.Style.Add("background-color", "#FFFFC0")

                    H0168.ReadOnly = True
                    H0168.Style.Add("background-color", "#FFFFC0")
                End If
                H0167.Focus()
            Case "入力10"
                If 入力10.Checked Then
                    H0177.ReadOnly = False
                    H0177.Style.Add("background-color", "#FFFFFF")

                    H0178.ReadOnly = False
                    H0178.Style.Add("background-color", "#FFFFFF")
                Else
                    H0177.ReadOnly = True
                    H0177.Style.Add("background-color", "#FFFFC0")

                    H0178.ReadOnly = True
                    H0178.Style.Add("background-color", "#FFFFC0")
                End If
                H0177.Focus()
        End Select
    End Sub

#Region " ウィンドウを開く関数 Window_Open(pName As String)　＊ "
    ''' <summary>
    ''' Opens a new browser window through a startup script. pTitle becomes the window name, and the
    ''' features fix the size at 900 by 750 with scrolling and resizing allowed.
    ''' </summary>
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")
        Dim rnd As New System.Random
        ' Next(99999) returns a number from 0 to 99998. It is formatted to five digits, for
        ' example 42 gives "Key00042", so separate calls in one request usually register under
        ' different keys and each opens its window.
        Dim myKey As Integer = rnd.Next(99999)
        ClientScript.RegisterStartupScript(Me.GetType, "Key" & myKey.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub
#End Region

#Region " メッセージボックスを表示する関数 JMsgBox(pMsg1 As String, pMes2 As String)　＊ "
    ''' <summary>
    ''' Shows pMsg1 and pMsg2 on two lines of a JavaScript alert, joined by "\n".
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Only pMsg2 is cleaned. Backslashes are doubled, CR and LF are removed, and single and
        ' double quotes are dropped so the text stays inside the single-quoted string. For
        ' example, C:\a'b becomes C:\\ab.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The key "Mess1" is fixed, and a second registration with the same type and key is
        ' ignored, so only the first message registered in a request is shown.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub
#End Region
End Class
