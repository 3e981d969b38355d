' Handles a page's input check, save, cancel and help buttons, and builds the update statement for
' one HENY13 row. A save runs Gamen_Check first; only when it returns True does the handler open a
' transaction on "kokuho", run Data_Update, ClsKousin.H12更(0) and Data_Set, then commit. The
' gupdchk array is shared state: Sql_Update_Set_01 writes gupdchk(0) into UPDCHK and matches the
' row on gupdchk(1), and a failed save resets the array and stores it in Session("UpdChk").
' Clearing 戻るボタン.OnClientClick after a commit is what later steers the back button toward logging
' instead of deleting the row. Messages and new windows reach the browser as registered script.
Imports System.Web.UI.WebControls

Partial Public Class H12画
    Inherits System.Web.UI.Page

#Region " 画面チェック処理 "
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 処理概要：画面チェック処理を行う
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Function Gamen_Check() As Boolean
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' Declaring this local hides the Visual Basic IsNumeric function for the rest of the
        ' method, so every test below uses the Decimal rule; an empty box fails it and is treated
        ' as an error.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' The result stays False unless the last line is reached, so the early Exit Function below
        ' returns False.
        Gamen_Check = False

#Region " チェック処理 "
        ' errflg and errobj remember only the first failing box in checking order, so focus goes
        ' to the earliest bad box even when several fail.
        Dim errflg As Boolean = False
        Dim errobj As TextBox = Nothing

        ' vbNarrow turns full-width characters into half-width ones, so full-width digits typed as
        ' "１２.５" become "12.5" before the numeric test and format to "12.5".
        H0214.Text = StrConv(H0214.Text, vbNarrow)

        If Not IsNumeric(H0214.Text) Then
            ' Every failing box is reset, not just the first; the Integer 0 is converted to the
            ' text "0", left unformatted, which Decimal.Parse can still read later.
            H0214.Text = 0
            If errflg = False Then
                errflg = True
                errobj = H0214
            End If
        Else
            ' "#0.0" keeps one decimal and rounds: "3" becomes "3.0" and "12.36" becomes "12.4".
            H0214.Text = String.Format("{0:#0.0}", Decimal.Parse(H0214.Text))
        End If

        ' Same narrow, test, reset-or-format pattern as H0214; only a box that fails while errflg
        ' is still False becomes errobj.
        H0219.Text = StrConv(H0219.Text, vbNarrow)

        If Not IsNumeric(H0219.Text) Then
            H0219.Text = 0
            If errflg = False Then
                errflg = True
                errobj = H0219
            End If
        Else
            H0219.Text = String.Format("{0:#0.0}", Decimal.Parse(H0219.Text))
        End If

        H0216.Text = StrConv(H0216.Text, vbNarrow)

        If Not IsNumeric(H0216.Text) Then
            H0216.Text = 0
            If errflg = False Then
                errflg = True
                errobj = H0216
            End If
        Else
            H0216.Text = String.Format("{0:#0.0}", Decimal.Parse(H0216.Text))
        End If

        H0218.Text = StrConv(H0218.Text, vbNarrow)

        If Not IsNumeric(H0218.Text) Then
            H0218.Text = 0
            If errflg = False Then
                errflg = True
                errobj = H0218
            End If
        Else
            H0218.Text = String.Format("{0:#0.0}", Decimal.Parse(H0218.Text))
        End If

        H0223.Text = StrConv(H0223.Text, vbNarrow)

        If Not IsNumeric(H0223.Text) Then
            H0223.Text = 0
            If errflg = False Then
                errflg = True
                errobj = H0223
            End If
        Else
            H0223.Text = String.Format("{0:#0.0}", Decimal.Parse(H0223.Text))
        End If

        H0228.Text = StrConv(H0228.Text, vbNarrow)

        If Not IsNumeric(H0228.Text) Then
            H0228.Text = 0
            If errflg = False Then
                errflg = True
                errobj = H0228
            End If
        Else
            H0228.Text = String.Format("{0:#0.0}", Decimal.Parse(H0228.Text))
        End If

        H0224.Text = StrConv(H0224.Text, vbNarrow)

        If Not IsNumeric(H0224.Text) Then
            H0224.Text = 0
            If errflg = False Then
                errflg = True
                errobj = H0224
            End If
        Else
            H0224.Text = String.Format("{0:#0.0}", Decimal.Parse(H0224.Text))
        End If

        H0227.Text = StrConv(H0227.Text, vbNarrow)

        If Not IsNumeric(H0227.Text) Then
            H0227.Text = 0
            If errflg = False Then
                errflg = True
                errobj = H0227
            End If
        Else
            H0227.Text = String.Format("{0:#0.0}", Decimal.Parse(H0227.Text))
        End If


        ' H0053 is checked last, so it only becomes errobj when none of the eight boxes above
        ' failed.
        H0053.Text = StrConv(H0053.Text, vbNarrow)

        If Not IsNumeric(H0053.Text) Then
            H0053.Text = 0
            If errflg = False Then
                errflg = True
                errobj = H0053
            End If
        Else
            H0053.Text = String.Format("{0:#0.0}", Decimal.Parse(H0053.Text))
        End If



        ' All nine boxes have already been rewritten at this point, so the page shows the
        ' normalized or reset values together with the alert.
        If errflg = True Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            errobj.Focus()
            Exit Function
        End If

#End Region

        Gamen_Check = True

    End Function
#End Region

#Region "Sql_Update_Set_01(データ更新：HENY13) "
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 機能　：データ更新SQL(HENY13)
    ' 戻り値：Sql文
    ' 機能説明：HENY13情報を更新する
    ' 備考　：
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Function Sql_Update_Set_01() As String
        ' Each box must hold text Decimal.Parse accepts, otherwise a FormatException stops the
        ' build; Gamen_Check normalizes only H0214, H0219, H0216, H0218, H0223, H0228, H0224,
        ' H0227 and H0053.
        Sql_Update_Set_01 = "UPDATE HENY13 SET "
        ' Values go in as unquoted numeric literals, and Decimal keeps its scale, so a box reading
        ' "3.0" is written as 3.0.
        Sql_Update_Set_01 += " H0902 =  " & Decimal.Parse(H0902.Text).ToString
        Sql_Update_Set_01 += ",H0903 =  " & Decimal.Parse(H0903.Text).ToString
        Sql_Update_Set_01 += ",H0905 =  " & Decimal.Parse(H0905.Text).ToString
        Sql_Update_Set_01 += ",H0910 =  " & Decimal.Parse(H0910.Text).ToString
        Sql_Update_Set_01 += ",H0906 =  " & Decimal.Parse(H0906.Text).ToString
        Sql_Update_Set_01 += ",H0901 =  " & Decimal.Parse(H0901.Text).ToString
        Sql_Update_Set_01 += ",H0011 =  " & Decimal.Parse(H0011.Text).ToString
        Sql_Update_Set_01 += ",H0012 =  " & Decimal.Parse(H0012.Text).ToString
        Sql_Update_Set_01 += ",H0013 =  " & Decimal.Parse(H0013.Text).ToString
        Sql_Update_Set_01 += ",H0909 =  " & Decimal.Parse(H0909.Text).ToString
        Sql_Update_Set_01 += ",H0911 =  " & Decimal.Parse(H0911.Text).ToString
        Sql_Update_Set_01 += ",H0021 =  " & Decimal.Parse(H0021.Text).ToString
        Sql_Update_Set_01 += ",H0022 =  " & Decimal.Parse(H0022.Text).ToString
        Sql_Update_Set_01 += ",H0023 =  " & Decimal.Parse(H0023.Text).ToString
        Sql_Update_Set_01 += ",H0031 =  " & Decimal.Parse(H0031.Text).ToString
        Sql_Update_Set_01 += ",H0032 =  " & Decimal.Parse(H0032.Text).ToString
        Sql_Update_Set_01 += ",H0033 =  " & Decimal.Parse(H0033.Text).ToString
        Sql_Update_Set_01 += ",H0214 =  " & Decimal.Parse(H0214.Text).ToString
        Sql_Update_Set_01 += ",H0219 =  " & Decimal.Parse(H0219.Text).ToString
        Sql_Update_Set_01 += ",H0216 =  " & Decimal.Parse(H0216.Text).ToString
        Sql_Update_Set_01 += ",H0218 =  " & Decimal.Parse(H0218.Text).ToString
        Sql_Update_Set_01 += ",H0223 =  " & Decimal.Parse(H0223.Text).ToString
        Sql_Update_Set_01 += ",H0228 =  " & Decimal.Parse(H0228.Text).ToString
        Sql_Update_Set_01 += ",H0224 =  " & Decimal.Parse(H0224.Text).ToString
        Sql_Update_Set_01 += ",H0227 =  " & Decimal.Parse(H0227.Text).ToString
        Sql_Update_Set_01 += ",H0041 =  " & Decimal.Parse(H0041.Text).ToString
        Sql_Update_Set_01 += ",H0046 =  " & Decimal.Parse(H0046.Text).ToString
        Sql_Update_Set_01 += ",H0047 =  " & Decimal.Parse(H0047.Text).ToString
        Sql_Update_Set_01 += ",H0042 =  " & Decimal.Parse(H0042.Text).ToString
        Sql_Update_Set_01 += ",H0081 =  " & Decimal.Parse(H0081.Text).ToString
        Sql_Update_Set_01 += ",H0086 =  " & Decimal.Parse(H0086.Text).ToString
        Sql_Update_Set_01 += ",H0087 =  " & Decimal.Parse(H0087.Text).ToString
        Sql_Update_Set_01 += ",H0082 =  " & Decimal.Parse(H0082.Text).ToString
        Sql_Update_Set_01 += ",H0241 =  " & Decimal.Parse(H0241.Text).ToString
        Sql_Update_Set_01 += ",H0246 =  " & Decimal.Parse(H0246.Text).ToString
        Sql_Update_Set_01 += ",H0247 =  " & Decimal.Parse(H0247.Text).ToString
        Sql_Update_Set_01 += ",H0242 =  " & Decimal.Parse(H0242.Text).ToString
        Sql_Update_Set_01 += ",H0093 =  " & Decimal.Parse(H0093.Text).ToString
        Sql_Update_Set_01 += ",H0091 =  " & Decimal.Parse(H0091.Text).ToString
        Sql_Update_Set_01 += ",H0092 =  " & Decimal.Parse(H0092.Text).ToString
        Sql_Update_Set_01 += ",H0094 =  " & Decimal.Parse(H0094.Text).ToString
        Sql_Update_Set_01 += ",H0095 =  " & Decimal.Parse(H0095.Text).ToString
        Sql_Update_Set_01 += ",H0053 =  " & Decimal.Parse(H0053.Text).ToString
        Sql_Update_Set_01 += ",H0051 =  " & Decimal.Parse(H0051.Text).ToString
        Sql_Update_Set_01 += ",H0052 =  " & Decimal.Parse(H0052.Text).ToString
        Sql_Update_Set_01 += ",H0054 =  " & Decimal.Parse(H0054.Text).ToString
        Sql_Update_Set_01 += ",H0055 =  " & Decimal.Parse(H0055.Text).ToString
        Sql_Update_Set_01 += ",H0061 =  " & Decimal.Parse(H0061.Text).ToString
        Sql_Update_Set_01 += ",H0062 =  " & Decimal.Parse(H0062.Text).ToString
        Sql_Update_Set_01 += ",H0064 =  " & Decimal.Parse(H0064.Text).ToString
        Sql_Update_Set_01 += ",H0065 =  " & Decimal.Parse(H0065.Text).ToString
        Sql_Update_Set_01 += ",H0151 =  " & Decimal.Parse(H0151.Text).ToString
        Sql_Update_Set_01 += ",H0152 =  " & Decimal.Parse(H0152.Text).ToString
        Sql_Update_Set_01 += ",H0211 =  " & Decimal.Parse(H0211.Text).ToString
        Sql_Update_Set_01 += ",H0212 =  " & Decimal.Parse(H0212.Text).ToString
        Sql_Update_Set_01 += ",H0173 =  " & Decimal.Parse(H0173.Text).ToString
        Sql_Update_Set_01 += ",H0171 =  " & Decimal.Parse(H0171.Text).ToString
        Sql_Update_Set_01 += ",H0172 =  " & Decimal.Parse(H0172.Text).ToString
        Sql_Update_Set_01 += ",H0174 =  " & Decimal.Parse(H0174.Text).ToString
        Sql_Update_Set_01 += ",H0175 =  " & Decimal.Parse(H0175.Text).ToString
        Sql_Update_Set_01 += ",H0143 =  " & Decimal.Parse(H0143.Text).ToString
        Sql_Update_Set_01 += ",H0144 =  " & Decimal.Parse(H0144.Text).ToString
        Sql_Update_Set_01 += ",H0121 =  " & Decimal.Parse(H0121.Text).ToString
        Sql_Update_Set_01 += ",H0122 =  " & Decimal.Parse(H0122.Text).ToString
        Sql_Update_Set_01 += ",H0131 =  " & Decimal.Parse(H0131.Text).ToString
        Sql_Update_Set_01 += ",H0132 =  " & Decimal.Parse(H0132.Text).ToString
        Sql_Update_Set_01 += ",H0141 =  " & Decimal.Parse(H0141.Text).ToString
        Sql_Update_Set_01 += ",H0142 =  " & Decimal.Parse(H0142.Text).ToString
        Sql_Update_Set_01 += ",H0145 =  " & Decimal.Parse(H0145.Text).ToString
        Sql_Update_Set_01 += ",H0251 =  " & Decimal.Parse(H0251.Text).ToString
        Sql_Update_Set_01 += ",H0252 =  " & Decimal.Parse(H0252.Text).ToString
        Sql_Update_Set_01 += ",H0261 =  " & Decimal.Parse(H0261.Text).ToString
        Sql_Update_Set_01 += ",H0262 =  " & Decimal.Parse(H0262.Text).ToString
        Sql_Update_Set_01 += ",H0271 =  " & Decimal.Parse(H0271.Text).ToString
        Sql_Update_Set_01 += ",H0272 =  " & Decimal.Parse(H0272.Text).ToString
        Sql_Update_Set_01 += ",H0275 =  " & Decimal.Parse(H0275.Text).ToString

        ' UPDCHK receives the new token gupdchk(0) in the same statement that changes the values.
        Sql_Update_Set_01 += ",UPDCHK = '" & gupdchk(0) & "'"

        ' The row is chosen by NENDO, TCD and HCD, and HCD must also lie in 300 to 887 (the same
        ' bounds passed to ch.HS画), otherwise no row matches.
        Sql_Update_Set_01 += "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                             " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
                             "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
                             " and  HCD between 300 and 887"

        ' The row is changed only while its stored UPDCHK still equals gupdchk(1); if another save
        ' replaced the token since, the statement matches zero rows.
        Sql_Update_Set_01 += " AND UPDCHK = '" & gupdchk(1) & "';"

    End Function
#End Region

#Region " チェックボタン_Click "
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 処理概要：チェックボタン押下時の処理
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click

        Call Data_Check()

    End Sub
#End Region

#Region " 登録ボタン_Click "
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 処理概要：登録ボタン押下時の処理
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click

        ' buff holds a copy of the three gupdchk slots, and ThisMthd supplies the method name for
        ' the error log and alert title.
        Dim db_access As New OdbcDbIf
        Dim buff() As String = {String.Empty, String.Empty, String.Empty}
        Dim ThisMthd As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        '画面チェック処理（入力必須チェック、項目間チェック）
        If Not Gamen_Check() Then Exit Sub

        ' The slots are copied before any database work so the Catch block can put them back after
        ' a failure.
        buff(0) = gupdchk(0)        ' 更新処理前に退避
        buff(1) = gupdchk(1)        ' 更新処理前に退避
        buff(2) = gupdchk(2)        ' 更新処理前に退避

        Try
            '★データベース接続（aspの設定）
            db_access.Connect("kokuho")
            'ＤＢのトランザクション演算開始
            db_access.BeginTransaction()

            '更新処理
            Call Data_Update(db_access)

            ' 更新一覧表へ登録
            Dim ck As New ClsKousin(db_access)

            ' The page's key values are copied onto ck before H12更(0) runs; ck was constructed on
            ' the same db_access connection.
            ck.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            ck.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            ck.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ

            Call ck.H12更(0)

            'データ再表示処理
            Call Data_Set(db_access)

            'ＤＢのトランザクション演算完了
            db_access.CommitTransaction()
            '戻るボタンを有効にする
            戻るボタン.OnClientClick = ""

            ' The success alert is registered only after CommitTransaction has returned without
            ' throwing.
            JMsgBox("データ登録", "入力したデータを登録しました。")
            '戻るボタンへフォーカス設定
            戻るボタン.Focus()

        Catch ex As Exception
            ' After a failure slot 0 is cleared while slots 1 and 2 return to their pre-save
            ' values, and the array goes into Session("UpdChk") so the next request starts from
            ' them.
            gupdchk(0) = String.Empty
            gupdchk(1) = buff(1)
            gupdchk(2) = buff(2)

            Session("UpdChk") = gupdchk

            ' Rollback happens here, while Finally disconnects whether the save committed or
            ' failed.
            db_access.RollbackTransaction()

            ' The log line combines client address, browser name and version, user, page name,
            ' method name and the exception's source and message.
            Dim IpAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim Browser As String = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, IpAddress, Browser, guserid, "H12画", ThisMthd, ex.Source, ex.Message))

            ' The exception text passes through JMsgBox, which strips quotes and line breaks
            ' before it reaches the alert.
            JMsgBox(ThisMthd, ex.Message)

        Finally
            db_access.Disconnect()

        End Try


    End Sub
#End Region

#Region " 仕様ボタン_Click "
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 処理概要：仕様ボタン押下時の処理
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click

        ' gﾈﾝﾄﾞ.ToString("yyyy") supplies a four-digit year, so the path reads PDF/H120000_
        ' followed by that year and .pdf.
        Window_Open("PDF/H120000_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub
#End Region

#Region " 戻るボタン_Click "
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 処理概要：戻るボタン押下時の処理
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' ロックレベルにより戻り先を変更
        If pm.gLock = 1 Then
            ' 遷移元がなしの場合、HMENU1へ強制遷移
            If gmenu = "" Then
                ' Response.Redirect with one argument ends the response, so when pm.gLock = 1
                ' nothing further in this handler runs: no log entry and no delete.
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' 戻るボタンがクリックされた場合
        If 戻るボタン.OnClientClick = "" Then
            ' 遷移しようとしているＨＰ名称を取得
            Dim ch As New ClsHan

            ' An empty OnClientClick means a save committed earlier, so this path only records the
            ' move and does not delete the row.
            ch.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, _
                0, 0, 300, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式１２", "")
        Else
            ' This path runs when no save has cleared OnClientClick, and it may remove the HENY13
            ' row for the current key.
            Dim DB As New OdbcDbIf

            Dim sqlstr As String

            ' Unlike the update, this delete has no HCD range condition; it matches on NENDO, TCD
            ' and HCD alone.
            sqlstr = "Delete From HENY13 Where NENDO ='" & gﾈﾝﾄﾞ & "' " & _
                     "And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & _
                     " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' The delete runs only when cm.Refer2 returns 0 for column FLG28 of 変更有無表 under the
            ' same NENDO, TCD and HCD key.
            If cm.Refer2("変更有無表", "FLG28", "NENDO ='" & gﾈﾝﾄﾞ & _
                  "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & _
                  " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then

                'DBオープン
                DB.Connect("kokuho")
                ' Finally disconnects and disposes even if the delete throws; the exception itself
                ' is not caught here and leaves the handler.
                Try
                    DB.ExecuteSql5(sqlstr, -1)
                Finally
                    ' DBクローズ
                    DB.Disconnect()
                    DB.Dispose()
                End Try

            End If
            ' The cancel entry is logged whether or not the delete ran.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式１２（キャンセル）", "")

        End If

        ' 遷移元がなしの場合、HMENU1へ強制遷移
        If gmenu = "" Then Response.Redirect("HMENU1.aspx") : Exit Sub

        ' Both branches end here, returning to gmenu or to HMENU1.aspx when gmenu is empty.
        Response.Redirect(gmenu)

    End Sub
#End Region

#Region " Window_Open "
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 処理概要：別ウィンドウで指定ページを開く
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")

        ' Next(99999) yields 0 to 99998, and "00000" pads it, so 42 becomes the key "Key00042";
        ' separate keys let more than one window script be registered in one request.
        Dim keyNo As Integer = New System.Random().Next(99999)

        ' pTitle is used as the window name, so opening again with the same name reuses a window
        ' of that name that is already open.
        ClientScript.RegisterStartupScript(Me.GetType, "Key" & keyNo.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")

    End Sub
#End Region

#Region " JMsgBox "
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 処理概要：メッセージを表示する
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' Backslashes are doubled and CR, LF and both quote marks are removed so the text fits
        ' inside a single-quoted script string; "a'b\c" becomes "ab\\c".
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")

        ' The fixed key "Mess1" means only the first message registered in a request is sent, and
        ' the literal \n becomes a line break between title and text in the alert.
        ClientScript.RegisterClientScriptBlock(Me.GetType, "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")

    End Sub
#End Region

End Class
