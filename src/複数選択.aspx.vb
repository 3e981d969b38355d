Imports System.Data.Odbc
Imports System.Web.UI
Imports System.Web.UI.WebControls

'処理概要）複数保険者の選択（保険者マスタ.SEL）
Public Class 複数選択
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' These fields bind by name to the controls with the same IDs in the page markup.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents TCD As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TNM As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 保険者 As Global.System.Web.UI.WebControls.CheckBoxList
    Protected WithEvents 実行ボタン As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 中断ボタン As Global.System.Web.UI.WebControls.Button

    Dim cm As New ClsCommon
    ''' <summary>
    ''' Filled from the session on every request, so the handlers below have the prefecture, user
    ''' and menu URL.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Session("Param") Is Nothing Then
            ' Redirect ends the response, so pm is never read when the session has expired.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ' The checkbox list is built once; on postback, ViewState and the posted values restore
        ' the items and their checks.
        If Not IsPostBack Then
            TCD.Text = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "")
            実行ボタン.OnClientClick = "return confirm('実行してもよろしいですか？');"

            '都道府県の保険者（保険者マスタ）、SEL=1 が選択済み
            Dim db As New OdbcDbIf
            Dim rd As OdbcDataReader = Nothing
            Try
                db.Connect("kokuho")
                rd = db.ExecuteSql2("SELECT HCD, HNM, SEL FROM 保険者マスタ WHERE TCD = ? AND HCD >= 1 AND HCD <= 887 ORDER BY HCD", -1, New Object() {pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ})
                Do While rd.Read
                    Dim it As New ListItem(CInt(rd("HCD")).ToString("000") & "　" & rd("HNM").ToString, CInt(rd("HCD")).ToString)
                    ' SEL of 1 pre-selects the insurer; a null SEL gives Val("") = 0, so the item
                    ' is unselected.
                    it.Selected = (Val(rd("SEL").ToString) = 1)
                    保険者.Items.Add(it)
                Loop
            Catch ex As Exception
                LogWrite("Page_Load", ex)
                JMsgBox("複数選択", ex.Message)
            Finally
                If rd IsNot Nothing Then rd.Dispose()
                ' Safe to reach after a failed Connect, since Disconnect does nothing without a
                ' connection.
                db.Disconnect()
            End Try
        End If
    End Sub

    '実行（選択を保存してメニューへ戻る）
    Protected Sub 実行ボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 実行ボタン.Click
        Dim db As New OdbcDbIf
        Dim flgTR As Boolean = False
        Try
            db.Connect("kokuho")
            db.BeginTransaction()
            ' The flag is set only once a transaction exists, so the Catch rolls back only in that
            ' case.
            flgTR = True
            For Each it As ListItem In 保険者.Items
                ' Each listed insurer gets SEL "1" or "0" from its check, including those not
                ' changed by the user.
                db.ExecuteSql5("UPDATE 保険者マスタ SET SEL = ? WHERE TCD = ? AND HCD = ?", -1, New Object() {IIf(it.Selected, "1", "0"), pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, CInt(it.Value)})
            Next
            db.CommitTransaction()
            ' Reset after the commit, so an exception from Log_Put does not roll back the
            ' committed rows.
            flgTR = False
            cm.Log_Put(pm.guserid, pm.gﾈﾝﾄﾞ, pm.gﾈﾝﾄﾞ, TNM.Text, "変更申請", "複数保険者設定", "")
        Catch ex As Exception
            If flgTR Then db.RollbackTransaction()
            LogWrite("実行ボタン_Click", ex)
            JMsgBox("複数選択", ex.Message)
            ' The page stays shown with the alert instead of redirecting; Finally still
            ' disconnects.
            Exit Sub
        Finally
            db.Disconnect()
        End Try
        ' Placed after the Try block, so the redirect's thread abort is not handled as a failure.
        Response.Redirect(pm.gmenu)
    End Sub

    '中断（保存せずにメニューへ戻る）
    Protected Sub 中断ボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 中断ボタン.Click
        Response.Redirect(pm.gmenu)
    End Sub

    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes, line breaks and both quote marks are escaped or removed, keeping the text
        ' inside the alert's single-quoted literal.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace(Chr(34), "")
        ' The script key is pMsg1, so a second alert with the same title in the same response is
        ' not registered.
        ClientScript.RegisterStartupScript(Me.GetType(), pMsg1, "alert('" & pMsg1 & "\n" & pMsg2 & "');", True)
    End Sub

    Private Sub LogWrite(ByVal FunctionName As String, ByVal ex As Exception)
        ' Writes one log line with client address, browser, user, page name, method, source and
        ' message, in the format's order.
        cm.LogWrite(String.Format(ClsCommon.ErrorLogMessageFormat, Request.UserHostAddress, Request.Browser.Browser + Request.Browser.Version, pm.guserid, "複数選択", FunctionName, ex.Source, ex.Message))
    End Sub

End Class
