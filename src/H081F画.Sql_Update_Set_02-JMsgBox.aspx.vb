' Saves one set of numeric form values for a single key (gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) and
' handles leaving the page. Those key fields are shared by the update SQL, the PDF path, the
' cancel deletes and the return work. Registering runs Data_Update, ClsKousin's two steps and
' Data_Set in one transaction on the "kokuho" connection. Any exception rolls the transaction back
' and restores the gupdchk tokens. A successful save clears the back button's OnClientClick, and
' the back handler reads that empty value to choose between a normal exit and a cancel that
' deletes rows. Messages reach the user as alert scripts registered on the page.
Partial Public Class H081F画
    Inherits System.Web.UI.Page

    Private guserid As String
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Private gﾈﾝﾄﾞ As Date
    Private gmenu As String
    Private gﾈﾝｹﾞﾂ As Date
    Private gdiv As Integer
    Private gikbn1 As Integer           'ﾒﾆｭｰ表示制御
    Private gikbn2 As Integer           'ﾒﾆｭｰ表示制御
    Private gikbn3 As Integer           'ﾒﾆｭｰ表示制御
    Private gskbn1 As String        'ﾒﾆｭｰ表示制御(支部名)
    Private gskbn2 As String        'ﾒﾆｭｰ表示制御(支部名)
    Private gskbn3 As String        'ﾒﾆｭｰ表示制御(支部名)
    Private gchkkey As String      '排他制御用キー(年度＋月＋都道府県コード＋保険者コード)
    ''' <summary>
    ''' Only gLock is read here; when it is 1 the back handler redirects before any other work.
    ''' </summary>
    Private pm As ClsCommon.Param_Struct

    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0151 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2501 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2502 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2503 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2311 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2504 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2505 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2506 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2508 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2509 As Global.System.Web.UI.WebControls.TextBox

#Region "登録用Sql"
    ''' <summary>
    ''' Every box is parsed with Decimal.Parse, so empty or non-numeric text throws before any SQL
    ''' exists. Parsing also normalises the text: "1,234" under a culture using comma grouping is
    ''' written as 1234.
    ''' </summary>
    Private Function Sql_Update_Set_02() As String
        Dim StrSql As String = ""

        StrSql += "UPDATE HENY09F12 SET "
        StrSql += " H0151 =  " & Decimal.Parse(H0151.Text).ToString
        StrSql += ",H1501 =  " & Decimal.Parse(H1501.Text).ToString
        StrSql += ",H1502 =  " & Decimal.Parse(H1502.Text).ToString
        StrSql += ",H1503 =  " & Decimal.Parse(H1503.Text).ToString
        StrSql += ",H1311 =  " & Decimal.Parse(H1311.Text).ToString
        StrSql += ",H1504 =  " & Decimal.Parse(H1504.Text).ToString
        StrSql += ",H1505 =  " & Decimal.Parse(H1505.Text).ToString
        StrSql += ",H1506 =  " & Decimal.Parse(H1506.Text).ToString
        StrSql += ",H1508 =  " & Decimal.Parse(H1508.Text).ToString
        StrSql += ",H1509 =  " & Decimal.Parse(H1509.Text).ToString
        StrSql += ",H2501 =  " & Decimal.Parse(H2501.Text).ToString
        StrSql += ",H2502 =  " & Decimal.Parse(H2502.Text).ToString
        StrSql += ",H2503 =  " & Decimal.Parse(H2503.Text).ToString
        StrSql += ",H2311 =  " & Decimal.Parse(H2311.Text).ToString
        StrSql += ",H2504 =  " & Decimal.Parse(H2504.Text).ToString
        StrSql += ",H2505 =  " & Decimal.Parse(H2505.Text).ToString
        StrSql += ",H2506 =  " & Decimal.Parse(H2506.Text).ToString
        StrSql += ",H2508 =  " & Decimal.Parse(H2508.Text).ToString
        StrSql += ",H2509 =  " & Decimal.Parse(H2509.Text).ToString
        StrSql += ",H3501 =  " & Decimal.Parse(H3501.Text).ToString
        StrSql += ",H3502 =  " & Decimal.Parse(H3502.Text).ToString
        StrSql += ",H3503 =  " & Decimal.Parse(H3503.Text).ToString
        StrSql += ",H3504 =  " & Decimal.Parse(H3504.Text).ToString
        StrSql += ",H3505 =  " & Decimal.Parse(H3505.Text).ToString
        StrSql += ",H3508 =  " & Decimal.Parse(H3508.Text).ToString
        StrSql += ",H3509 =  " & Decimal.Parse(H3509.Text).ToString
        StrSql += ",H4501 =  " & Decimal.Parse(H4501.Text).ToString
        StrSql += ",H4502 =  " & Decimal.Parse(H4502.Text).ToString
        StrSql += ",H4503 =  " & Decimal.Parse(H4503.Text).ToString
        StrSql += ",H4504 =  " & Decimal.Parse(H4504.Text).ToString
        StrSql += ",H4505 =  " & Decimal.Parse(H4505.Text).ToString
        StrSql += ",H4508 =  " & Decimal.Parse(H4508.Text).ToString
        StrSql += ",H4509 =  " & Decimal.Parse(H4509.Text).ToString

        ' The new token is gupdchk(0), but the row must still carry gupdchk(2). A row rewritten
        ' since it was read no longer matches, so the statement updates zero rows.
        StrSql += ",UPDCHK = '" & gupdchk(0) & "'"
        ' The HCD range is applied on top of the exact HCD match, so a code of 888 or more updates
        ' nothing. The NENDO text comes from CStr on a Date, so it follows the current culture's
        ' date format.
        StrSql += "  where NENDO =  '" & CStr(gﾈﾝﾄﾞ) & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        StrSql += " AND UPDCHK = '" & gupdchk(2) & "'"
        StrSql += " AND DIV = 0;"

        Return StrSql

    End Function
#End Region

#Region "チェックボタン"
    ''' <summary>
    ''' Runs Data_Check only; nothing is written to the database.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click

        Data_Check()

    End Sub
#End Region

#Region "登録ボタン"
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click

        Dim dbm = New OdbcDbIf
        ' Copies the three tokens before the transaction, so the catch block can restore entries 1
        ' and 2 if the save fails.
        Dim wUPDCHK() As String = New String() {String.Empty, String.Empty, String.Empty}
        Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name


        ' Nothing is saved unless Gamen_Check returns True.
        If Gamen_Check() = True Then
            wUPDCHK(0) = gupdchk(0)
            wUPDCHK(1) = gupdchk(1)
            wUPDCHK(2) = gupdchk(2)
            Try
                dbm.Connect("kokuho")
                ' Data_Update, both ClsKousin steps and Data_Set share this transaction, so a
                ' throw in any of them undoes all of them.
                dbm.BeginTransaction()
                Data_Update(dbm)

                ' KK receives the same dbm, so its updates run inside the open transaction; the
                ' key fields must be copied before H081F更1 and H081F更2 run.
                Dim KK As New ClsKousin(dbm)
                KK.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                KK.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                KK.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                KK.H081F更1(0)
                KK.H081F更2(0)

                Data_Set(dbm)
                dbm.CommitTransaction()
                戻るボタン.OnClientClick = ""                       '戻るボタンｸﾘｯｸ制御

                JMsgBox("データ登録", "入力したデータを登録しました。")
                戻るボタン.Focus()
            Catch ex As Exception
                ' On failure, entry 0 is cleared and entries 1 and 2 are restored from the copy.
                ' The array is then stored back in Session("UpdChk").
                gupdchk(0) = String.Empty
                gupdchk(1) = wUPDCHK(1)
                gupdchk(2) = wUPDCHK(2)
                Session("UpdChk") = gupdchk
                dbm.RollbackTransaction()
                Dim ipadress As String = System.Web.HttpContext.Current.Request.UserHostAddress
                Dim browser As String = Request.Browser.Browser + Request.Browser.Version
                cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipadress, browser, guserid, "H081F画", currentMethodName, ex.Source, ex.Message))
                JMsgBox(currentMethodName, ex.Message)
            Finally
                ' Runs on both success and failure paths, so the connection is always closed.
                dbm.Disconnect()
            End Try
        End If
    End Sub
#End Region

#Region "仕様"
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click

        ' The path takes the four-digit year of gﾈﾝﾄﾞ, so each year opens its own PDF.
        Window_Open("PDF/H080100F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub
#End Region

#Region "戻るボタン"
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' Response.Redirect ends the response by default, so the cancel and logging steps below do
        ' not run when gLock is 1.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty OnClientClick is the value set after a commit. That branch calls HS画 with the
        ' page key and logs a normal exit; the other branch treats leaving as a cancel.
        If 戻るボタン.OnClientClick = "" Then
            Dim WS As New ClsHan
            WS.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－１附表", "")
        Else
            Dim dbm = New OdbcDbIf
            ' Both statements are sent as one batch and remove the key's rows from HENY09F11 and
            ' HENY09F12.
            Dim sqlcancel As String = "Delete From HENY09F11 Where NENDO ='" & CStr(gﾈﾝﾄﾞ) & "'" & " And TCD = " & CStr(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " And HCD = " & CStr(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & ";"
            sqlcancel += "Delete From HENY09F12 Where NENDO ='" & CStr(gﾈﾝﾄﾞ) & "'" & " And TCD = " & CStr(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " And HCD = " & CStr(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & ";"
            ' Rows are deleted only when Refer2 returns 0 for FLG06 of this key; otherwise they
            ' are kept.
            If cm.Refer2("変更有無表", "FLG06", "NENDO ='" & CStr(gﾈﾝﾄﾞ) & "'" & " And TCD = " & CStr(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " And HCD = " & CStr(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ), "") = 0 Then
                dbm.Connect("kokuho")
                Try
                    ' No transaction wraps this batch.
                    dbm.ExecuteSql5(sqlcancel, -1)
                Finally
                    dbm.Disconnect()
                    dbm.Dispose()
                End Try
            End If
            ' The cancel log entry is written whether or not the delete ran.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－１附表（キャンセル）", "")
        End If

        ' An empty gmenu falls back to HMENU1.aspx.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub
#End Region

#Region "入力チェック"
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) _
        Handles 入力07.CheckedChanged, 入力08.CheckedChanged, 入力09.CheckedChanged, 入力13.CheckedChanged, 入力14.CheckedChanged, 入力15.CheckedChanged, 入力22.CheckedChanged, 入力23.CheckedChanged, 入力24.CheckedChanged, 入力28.CheckedChanged, 入力29.CheckedChanged, 入力30.CheckedChanged, 入力37.CheckedChanged, 入力38.CheckedChanged, 入力39.CheckedChanged, 入力43.CheckedChanged, 入力44.CheckedChanged, 入力45.CheckedChanged, 入力52.CheckedChanged, 入力53.CheckedChanged, 入力54.CheckedChanged, 入力58.CheckedChanged, 入力59.CheckedChanged, 入力60.CheckedChanged

        ' The last two characters of the sender's ID give the row number. For example, 入力07 yields
        ' 7, and "00" formatting rebuilds "07" to find 入力07, H001807 and H001907.
        Dim Index As Integer = CInt(Right(sender.id, 2))

        Dim OBJ入力 As CheckBox = Page.FindControl("入力" & Index.ToString("00"))
        ' Checked makes both boxes editable with a white background; unchecked makes them
        ' read-only with a yellow background.
        If OBJ入力.Checked Then
            DirectCast(Page.FindControl("H0018" & Index.ToString("00")), TextBox).ReadOnly = False
            '白
            DirectCast(Page.FindControl("H0018" & Index.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
            DirectCast(Page.FindControl("H0019" & Index.ToString("00")), TextBox).ReadOnly = False
            '白
            DirectCast(Page.FindControl("H0019" & Index.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
        Else
            DirectCast(Page.FindControl("H0018" & Index.ToString("00")), TextBox).ReadOnly = True
            '黄色
            DirectCast(Page.FindControl("H0018" & Index.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
            DirectCast(Page.FindControl("H0019" & Index.ToString("00")), TextBox).ReadOnly = True
            '黄色
            DirectCast(Page.FindControl("H0019" & Index.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
        End If
        ' Focus always moves to the H0018 box, whichever way the check changed.
        DirectCast(Page.FindControl("H0018" & Index.ToString("00")), TextBox).Focus()

    End Sub
#End Region

#Region "JavaScript"
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")

        ' Next(99999) returns 0 to 99998, padded to five digits (42 becomes "00042"). Each call
        ' therefore usually gets a distinct script key, so several windows can open in one
        ' response.
        Dim rm As New Random
        Dim s As String = rm.Next(99999).ToString("00000")
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & s, "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")

    End Sub

    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' Backslashes are doubled, and line breaks and quote characters are removed, so the text
        ' stays inside the JavaScript string literal. For example, "a'b" becomes "ab".
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The key is fixed as "Mess1", so only the first message registered in a request is
        ' emitted; later calls with the same key are ignored.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")

    End Sub
#End Region
End Class
