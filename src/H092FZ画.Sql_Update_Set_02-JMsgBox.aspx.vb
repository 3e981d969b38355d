' Code-behind for a page that edits rows of HENY102F22 keyed by gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and reports results through browser script. The register button checks the screen,
' then runs Data_Update, the ClsKousin steps and Data_Set in one transaction on one connection.
' The gupdchk array is shared state: element 0 is the UPDCHK value written and element 2 is the
' value the row must still hold. After a successful registration, 戻るボタン.OnClientClick is cleared,
' which makes the back button skip the delete branch.
Imports System.Web.UI.WebControls

Partial Public Class H092FZ画
    Inherits System.Web.UI.Page

    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝﾄﾞ As DateTime
    Dim gmenu As String
    Dim pm As ClsCommon.Param_Struct                           'パラメータクラス

    '''<summary>
    '''NENDO コントロール。
    '''</summary>
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox

    '   SQL文作成処理
    Private Function Sql_Update_Set_02() As String
        ' The result is built by appending to the function's own return variable, so an exception
        ' from any Decimal.Parse ends the build and reaches the caller, for example the Catch in
        ' 登録ボタン_Click.
        Sql_Update_Set_02 = ""

        Sql_Update_Set_02 += "UPDATE HENY102F22 SET "
        ' Decimal.Parse uses the Number style, which allows spaces and thousands separators, so
        ' text " 1,200 " is written into the SQL as 1200. Blank or non-numeric text throws
        ' FormatException.
        Sql_Update_Set_02 += " H0151 =  " + Decimal.Parse(H0151.Text).ToString()
        Sql_Update_Set_02 += ",H1141 =  " + Decimal.Parse(H1141.Text).ToString()
        Sql_Update_Set_02 += ",H1142 =  " + Decimal.Parse(H1142.Text).ToString()
        Sql_Update_Set_02 += ",H1143 =  " + Decimal.Parse(H1143.Text).ToString()
        Sql_Update_Set_02 += ",H1144 =  " + Decimal.Parse(H1144.Text).ToString()
        Sql_Update_Set_02 += ",H1145 =  " + Decimal.Parse(H1145.Text).ToString()
        Sql_Update_Set_02 += ",H1146 =  " + Decimal.Parse(H1146.Text).ToString()
        Sql_Update_Set_02 += ",H1148 =  " + Decimal.Parse(H1148.Text).ToString()
        Sql_Update_Set_02 += ",H1149 =  " + Decimal.Parse(H1149.Text).ToString()
        Sql_Update_Set_02 += ",H2141 =  " + Decimal.Parse(H2141.Text).ToString()
        Sql_Update_Set_02 += ",H2142 =  " + Decimal.Parse(H2142.Text).ToString()
        Sql_Update_Set_02 += ",H2143 =  " + Decimal.Parse(H2143.Text).ToString()
        Sql_Update_Set_02 += ",H2144 =  " + Decimal.Parse(H2144.Text).ToString()
        Sql_Update_Set_02 += ",H2145 =  " + Decimal.Parse(H2145.Text).ToString()
        Sql_Update_Set_02 += ",H2146 =  " + Decimal.Parse(H2146.Text).ToString()
        Sql_Update_Set_02 += ",H2148 =  " + Decimal.Parse(H2148.Text).ToString()
        Sql_Update_Set_02 += ",H2149 =  " + Decimal.Parse(H2149.Text).ToString()
        Sql_Update_Set_02 += ",H3141 =  " + Decimal.Parse(H3141.Text).ToString()
        Sql_Update_Set_02 += ",H3142 =  " + Decimal.Parse(H3142.Text).ToString()
        Sql_Update_Set_02 += ",H3143 =  " + Decimal.Parse(H3143.Text).ToString()
        Sql_Update_Set_02 += ",H3144 =  " + Decimal.Parse(H3144.Text).ToString()
        Sql_Update_Set_02 += ",H3145 =  " + Decimal.Parse(H3145.Text).ToString()
        Sql_Update_Set_02 += ",H3148 =  " + Decimal.Parse(H3148.Text).ToString()
        Sql_Update_Set_02 += ",H3149 =  " + Decimal.Parse(H3149.Text).ToString()
        Sql_Update_Set_02 += ",H4141 =  " + Decimal.Parse(H4141.Text).ToString()
        Sql_Update_Set_02 += ",H4142 =  " + Decimal.Parse(H4142.Text).ToString()
        Sql_Update_Set_02 += ",H4143 =  " + Decimal.Parse(H4143.Text).ToString()
        Sql_Update_Set_02 += ",H4144 =  " + Decimal.Parse(H4144.Text).ToString()
        Sql_Update_Set_02 += ",H4145 =  " + Decimal.Parse(H4145.Text).ToString()
        Sql_Update_Set_02 += ",H4148 =  " + Decimal.Parse(H4148.Text).ToString()
        Sql_Update_Set_02 += ",H4149 =  " + Decimal.Parse(H4149.Text).ToString()
        ' UPDCHK is set to gupdchk(0), but the WHERE clause below matches only a row whose UPDCHK
        ' still equals gupdchk(2). If another update has changed it, no row is updated.
        Sql_Update_Set_02 += ",UPDCHK = '" & gupdchk(0) & "'"

        ' gﾈﾝﾄﾞ is a DateTime joined with &, so the literal takes the form of VB's
        ' culture-dependent Date-to-string conversion.
        Sql_Update_Set_02 += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        Sql_Update_Set_02 += "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        Sql_Update_Set_02 += "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
        ' Rows with an HCD outside 300–887 are never updated, even when the key matches. The same
        ' bounds are passed to han.HS画.
        Sql_Update_Set_02 += "  and   HCD between 300 and 887"
        Sql_Update_Set_02 += " AND UPDCHK = '" & gupdchk(2) & "'"
        Sql_Update_Set_02 += " AND DIV = 0;"
    End Function

    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Data_Check()
    End Sub

    ''' <summary>
    ''' The order is fixed: Gamen_Check gates everything, gupdchk is copied before any database
    ''' work, and Data_Set runs before the commit, so its reads happen inside the same transaction.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim dbl As New OdbcDbIf
        ' upd holds the gupdchk values from before the attempt, so the Catch can restore elements
        ' 1 and 2.
        Dim upd() As String = {String.Empty, String.Empty, String.Empty}
        Dim MethodNM As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        If Gamen_Check() = False Then
            Return
        End If

        upd(0) = gupdchk(0)
        upd(1) = gupdchk(1)
        upd(2) = gupdchk(2)

        Try
            dbl.Connect("kokuho")                  'データベースオープン
            dbl.BeginTransaction()

            Data_Update(dbl)                '登録処理

            ' ClsKousin receives the open connection dbl and the three key fields, and the
            ' H092FZ更1 and H092FZ更2 calls follow Data_Update.
            Dim ﾁｪｯｸ As New ClsKousin(dbl) With {.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ, .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ}

            ﾁｪｯｸ.H092FZ更1(0)

            ﾁｪｯｸ.H092FZ更2(0)


            Data_Set(dbl)                   '再セット
            dbl.CommitTransaction()
            戻るボタン.OnClientClick = ""

            JMsgBox("データ登録", "入力したデータを登録しました。")

            戻るボタン.Focus()

        Catch ex As Exception
            ' On failure, element 0 is blanked, elements 1 and 2 are restored, and the array is
            ' written back to Session("UpdChk") before rollback.
            gupdchk(0) = String.Empty
            gupdchk(1) = upd(1)
            gupdchk(2) = upd(2)
            Session("UpdChk") = gupdchk

            dbl.RollbackTransaction()
            Dim Host As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim Browser As String = Request.Browser.Browser + Request.Browser.Version
            ' The log line records host, browser, user, page name, method, exception source and
            ' message, and the message is then shown in an alert.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, Host, Browser, guserid, "H092FZ画", MethodNM, ex.Source, ex.Message))
            JMsgBox(MethodNM, ex.Message)
        Finally
            ' The connection is closed on both the success path and the failure path.
            dbl.Disconnect()                    'データベースクローズ
        End Try


    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' The file name uses the four-digit year of gﾈﾝﾄﾞ.
        Window_Open("PDF/H090200FZ_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' Response.Redirect(String) ends the response, so when pm.gLock = 1 none of the later code
        ' runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' This branch runs only after a successful registration in this page's life. Otherwise the
        ' rows are deleted, but only when cm.Refer2 on 変更有無表 FLG58 for the same keys returns 0.
        If 戻るボタン.OnClientClick = "" Then
            Dim han As New ClsHan

            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－２附表続紙", "")

        Else

            Dim dbl As New OdbcDbIf
            Dim sSql As String

            ' Two DELETE statements go in one batch with the same key condition. Unlike the
            ' UPDATE, they apply no HCD range.
            sSql = "Delete From HENY102F21 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            sSql += "Delete From HENY102F22 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"


            If cm.Refer2("変更有無表", "FLG58", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                dbl.Connect("kokuho")
                Try
                    dbl.ExecuteSql5(sSql, -1)
                Finally
                    dbl.Disconnect()
                    ' Disconnect and Dispose run in Finally, so a failing ExecuteSql5 still
                    ' releases the connection and its exception still propagates.
                    dbl.Dispose()
                End Try
            End If
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－２附表続紙（キャンセル）", "")
        End If


        ' Both branches end here, going to gmenu or to HMENU1.aspx when gmenu is empty.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves twelve checkboxes. The last two characters of sender.id pick the pair, so
    ''' 入力07 gives 7 and targets H001807 and H001907.
    ''' </summary>
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) Handles 入力35.CheckedChanged, 入力34.CheckedChanged, 入力18.CheckedChanged, 入力08.CheckedChanged, 入力07.CheckedChanged, 入力36.CheckedChanged, 入力27.CheckedChanged, 入力26.CheckedChanged, 入力25.CheckedChanged, 入力17.CheckedChanged, 入力16.CheckedChanged, 入力09.CheckedChanged
        Dim ncode As Integer = Right(sender.id, 2)

        If CType(Me.Page.FindControl("入力" & ncode.ToString("00")), CheckBox).Checked Then
            CType(Me.Page.FindControl("H0018" & ncode.ToString("00")), TextBox).ReadOnly = False
            ' Checked makes both boxes editable with a white background. Unchecked makes them
            ' read-only with #FFFFC0.
            CType(Me.Page.FindControl("H0018" & ncode.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
            CType(Me.Page.FindControl("H0019" & ncode.ToString("00")), TextBox).ReadOnly = False
            CType(Me.Page.FindControl("H0019" & ncode.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
        Else
            CType(Me.Page.FindControl("H0018" & ncode.ToString("00")), TextBox).ReadOnly = True
            CType(Me.Page.FindControl("H0018" & ncode.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
            CType(Me.Page.FindControl("H0019" & ncode.ToString("00")), TextBox).ReadOnly = True
            CType(Me.Page.FindControl("H0019" & ncode.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
        End If

        CType(Me.Page.FindControl("H0018" & ncode.ToString("00")), TextBox).Focus()

    End Sub

    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        Dim ret As Integer

        ' Next(99999) returns 0–99998, formatted to five digits, so 42 becomes Key00042.
        ' RegisterStartupScript ignores a repeat of the same type and key, so differing keys let
        ' several windows open in one request.
        ret = New Random().Next(99999)

        ClientScript.RegisterStartupScript(Me.GetType(), "Key" + ret.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub


    'Microsoft.VisualBasic.MsgBox は コントロールが入力できないケースが発生するため自作
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' Backslashes are doubled and CR, LF and both quote characters are removed, so "a\b's"
        ' becomes "a\\bs" inside the single-quoted alert string.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")

        ' The key "Mess1" is fixed, so only the first JMsgBox call in a request produces an alert,
        ' and later calls are ignored.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub

End Class
