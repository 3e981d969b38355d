' Edits one HENY101F32 record, selected by year, prefecture number and insurer number, from about
' thirty numeric text boxes, with check, register, spec and return buttons. Registration runs
' inside one ODBC transaction: the data update, two ClsKousin passes on the same connection, then
' a reload. On failure it rolls back, restores the UPDCHK tokens in Session and logs the error. A
' successful registration empties the return button's OnClientClick, and the return handler reads
' that to choose between logging and deleting the buffered rows. Check boxes unlock pairs of text
' boxes, and two helpers emit client script for pop-ups and alerts.
Imports System.Reflection
Imports System.Web.UI.WebControls

Partial Public Class H093F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Page fields live for a single request, because ASP.NET creates a new page instance per
    ''' request, so they must be set before any handler below reads them.
    ''' </summary>
    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝﾄﾞ As Date
    Dim gmenu As String

    ''' <summary>
    ''' Each value goes through Decimal.Parse, so an empty or non-numeric box throws FormatException
    ''' before any SQL exists; "1,234" in a comma-grouping culture is written as 1234.
    ''' </summary>
    Private Function Sql_Update_Set_02() As String
        Dim sSql As String = ""
        sSql += "UPDATE HENY101F32 SET "
        sSql += " H0151 =  " + Decimal.Parse(H0151.Text).ToString()
        sSql += ",H1141 =  " + Decimal.Parse(H1141.Text).ToString()
        sSql += ",H1142 =  " + Decimal.Parse(H1142.Text).ToString()
        sSql += ",H1143 =  " + Decimal.Parse(H1143.Text).ToString()
        sSql += ",H1144 =  " + Decimal.Parse(H1144.Text).ToString()
        sSql += ",H1145 =  " + Decimal.Parse(H1145.Text).ToString()
        sSql += ",H1146 =  " + Decimal.Parse(H1146.Text).ToString()
        sSql += ",H1148 =  " + Decimal.Parse(H1148.Text).ToString()
        sSql += ",H1149 =  " + Decimal.Parse(H1149.Text).ToString()
        sSql += ",H2141 =  " + Decimal.Parse(H2141.Text).ToString()
        sSql += ",H2142 =  " + Decimal.Parse(H2142.Text).ToString()
        sSql += ",H2143 =  " + Decimal.Parse(H2143.Text).ToString()
        sSql += ",H2144 =  " + Decimal.Parse(H2144.Text).ToString()
        sSql += ",H2145 =  " + Decimal.Parse(H2145.Text).ToString()
        sSql += ",H2146 =  " + Decimal.Parse(H2146.Text).ToString()
        sSql += ",H2148 =  " + Decimal.Parse(H2148.Text).ToString()
        sSql += ",H2149 =  " + Decimal.Parse(H2149.Text).ToString()
        sSql += ",H3141 =  " + Decimal.Parse(H3141.Text).ToString()
        sSql += ",H3142 =  " + Decimal.Parse(H3142.Text).ToString()
        sSql += ",H3143 =  " + Decimal.Parse(H3143.Text).ToString()
        sSql += ",H3144 =  " + Decimal.Parse(H3144.Text).ToString()
        sSql += ",H3145 =  " + Decimal.Parse(H3145.Text).ToString()
        sSql += ",H3148 =  " + Decimal.Parse(H3148.Text).ToString()
        sSql += ",H3149 =  " + Decimal.Parse(H3149.Text).ToString()
        sSql += ",H4141 =  " + Decimal.Parse(H4141.Text).ToString()
        sSql += ",H4142 =  " + Decimal.Parse(H4142.Text).ToString()
        sSql += ",H4143 =  " + Decimal.Parse(H4143.Text).ToString()
        sSql += ",H4144 =  " + Decimal.Parse(H4144.Text).ToString()
        sSql += ",H4145 =  " + Decimal.Parse(H4145.Text).ToString()
        sSql += ",H4148 =  " + Decimal.Parse(H4148.Text).ToString()
        sSql += ",H4149 =  " + Decimal.Parse(H4149.Text).ToString()
        ' UPDCHK is written with token 0 only where the row still holds token 2, so a row changed
        ' by someone else since loading no longer matches.
        sSql += ",UPDCHK = '" + gupdchk(0) + "'"
        ' The year literal is built by VB's default Date-to-String conversion, so that text must
        ' match how NENDO is stored; HCD must also lie in 300..887, so insurer number 299 matches
        ' no row.
        sSql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
        & "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
        & "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
        & "  and   HCD between 300 and 887"
        sSql += " AND UPDCHK = '" + gupdchk(2) + "'"
        sSql += " AND DIV = 0;"
        Return sSql
    End Function

    ''' <summary>
    ''' Runs validation only; nothing is written.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Call Data_Check()
    End Sub

    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim odbc As OdbcDbIf = New OdbcDbIf()
        ' Three-slot copy of the session tokens, filled before the transaction so the catch block
        ' can restore slots 1 and 2.
        Dim sUpdChk() As String = New String() {String.Empty, String.Empty, String.Empty}
        Dim sMetName As String = MethodBase.GetCurrentMethod.Name

        ' When Gamen_Check returns False the click does nothing more.
        If Gamen_Check() Then
            sUpdChk(0) = gupdchk(0)
            sUpdChk(1) = gupdchk(1)
            sUpdChk(2) = gupdchk(2)
            Try
                '
                '   トランザクションの開始
                '
                odbc.Connect("kokuho")
                ' The update, both ClsKousin passes and the reload share this transaction, so they
                ' commit or roll back together.
                odbc.BeginTransaction()
                '
                '       データ更新処理
                '
                Call Data_Update(odbc)
                ' Built on the same connection object, so whatever it runs through it belongs to
                ' this transaction; the three key values are assigned before its two passes.
                Dim cls As ClsKousin = New ClsKousin(odbc)
                cls.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                cls.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                cls.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                Call cls.H093F更1(0)
                Call cls.H093F更2(0)
                '
                '       データ照会処理
                '
                Call Data_Set(odbc)
                '
                '   コミット
                '
                odbc.CommitTransaction()
                戻るボタン.OnClientClick = ""
                ' The emptied OnClientClick set just above is what 戻るボタン_Click treats as
                ' "registered", sending it down the logging branch instead of the delete branch.
                Call JMsgBox("データ登録", "入力したデータを登録しました。")
                戻るボタン.Focus()
            Catch ex As Exception
                '
                '   エラー時処理
                '
                gupdchk(0) = String.Empty
                gupdchk(1) = sUpdChk(1)
                gupdchk(2) = sUpdChk(2)
                ' Slot 0 is cleared and slots 1 and 2 are taken from the pre-transaction copy, and
                ' the array goes back into Session for the next postback.
                Session("UpdChk") = gupdchk
                '
                '   ロールバック
                '
                odbc.RollbackTransaction()
                '
                'エラーメッセージの出力
                '
                Dim sHostName As String = System.Web.HttpContext.Current.Request.UserHostAddress
                ' The log line records client address, browser name plus version, user, page,
                ' method, and the exception's source and message.
                Dim BROWZER As String = Request.Browser.Browser + Request.Browser.Version
                cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, sHostName, BROWZER, guserid, "H093F画", sMetName, ex.Source, ex.Message))
                Call JMsgBox(sMetName, ex.Message)
            Finally
                ' Runs on both the success and the failure path.
                odbc.Disconnect()
            End Try
        End If
    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' The file name carries the four-digit year of gﾈﾝﾄﾞ, so each year needs its own PDF.
        Window_Open("PDF/H090300F_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' Response.Redirect ends the response here, so a locked screen leaves without deleting or
        ' logging.
        If pm.gLock = 1 Then
            '別のユーザーがロックを保持しているので中断
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        If 戻るボタン.OnClientClick = "" Then
            Dim cls = New ClsHan()
            ' Uses the same HCD range, 300 to 887, as the update statement.
            Call cls.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－３附表", "")
        Else
            Dim odbc As OdbcDbIf = New OdbcDbIf()
            Dim sql As String
            Dim ans As Decimal
            'データ削除
            sql = "Delete From HENY101F31 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' Both deletes are joined into one semicolon-separated batch and run by a single
            ' ExecuteSql5 call.
            sql += "Delete From HENY101F32 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            '変更届未作成なら、バッファデータを削除する
            ans = cm.Refer2("変更有無表", "FLG15", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")
            ' Buffer rows are removed only when the FLG15 value looked up for this key is 0;
            ' otherwise they stay.
            If ans = 0 Then
                odbc.Connect("kokuho")
                Try
                    odbc.ExecuteSql5(sql, -1)
                Finally
                    odbc.Disconnect()
                    odbc.Dispose()
                End Try
            End If
            ' The cancel is logged whether or not rows were deleted.
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－３附表（キャンセル）", "")
        End If
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub

    ''' <summary>
    ''' Shared by twelve check boxes; the last two characters of the sender ID pick the pair, so
    ''' 入力13 maps to H001813 and H001913.
    ''' </summary>
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) Handles 入力05.CheckedChanged, 入力06.CheckedChanged, 入力07.CheckedChanged, 入力12.CheckedChanged, 入力13.CheckedChanged, 入力14.CheckedChanged, 入力19.CheckedChanged, 入力20.CheckedChanged, 入力21.CheckedChanged, 入力26.CheckedChanged, 入力27.CheckedChanged, 入力28.CheckedChanged
        Dim no As Integer

        no = CInt(Right(sender.id, 2))
        ' Checked unlocks the pair on white, unchecked locks it on #FFFFC0, and focus moves to the
        ' H0018 box either way.
        If CType(Page.FindControl("入力" & no.ToString("00")), CheckBox).Checked = True Then
            CType(Page.FindControl("H0018" & no.ToString("00")), TextBox).ReadOnly = False
            CType(Page.FindControl("H0018" & no.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
            CType(Page.FindControl("H0019" & no.ToString("00")), TextBox).ReadOnly = False
            CType(Page.FindControl("H0019" & no.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
        Else
            CType(Page.FindControl("H0018" & no.ToString("00")), TextBox).ReadOnly = True
            CType(Page.FindControl("H0018" & no.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
            CType(Page.FindControl("H0019" & no.ToString("00")), TextBox).ReadOnly = True
            CType(Page.FindControl("H0019" & no.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
        End If
        CType(Page.FindControl("H0018" & no.ToString("00")), TextBox).Focus()
    End Sub

    Private Sub Window_Open(ByVal pName As String, Optional pTitle As String = "印刷画面")
        Dim rnd As New Random
        Dim key As Integer

        ' A random key from 0 to 99998 lets several windows be registered in one request, because
        ' a repeated type-and-key pair is ignored.
        key = rnd.Next(99999)
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & key.ToString("00000"), "<script type='text/javascript'>window.open('" + pName + "','" + pTitle + "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' Backslashes are doubled and CR, LF and both quote kinds are dropped so the text stays
        ' inside the single-quoted alert string.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The fixed key "Mess1" means only the first JMsgBox call in a request produces an alert,
        ' since later registrations with it are ignored.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")

    End Sub
End Class
