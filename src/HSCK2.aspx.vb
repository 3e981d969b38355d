Imports System.Web.UI
Imports System.Web.UI.WebControls

'処理概要）複数保険者の一括チェック後、選択保険者（保険者マスタ.SEL=1）の状況Fにチェック完了を入れる
'  （HSCK1 の複数保険者版）
Public Class HSCK2
    Inherits System.Web.UI.Page

    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents チェック完了 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 終了 As Global.System.Web.UI.WebControls.Button

    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' Response.Redirect ends the request when the session has no Param, so pm is read from the
    ''' session only when it exists; 終了_Click then relies on pm for the menu, year, prefecture code
    ''' and user id.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'セッションが無効ならタイムアウトとみなしログインページへ
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
    End Sub

    Protected Sub 終了_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 終了.Click
        If チェック完了.Checked Then
            Dim sql As String = "UPDATE 状況F SET 印刷F = 1, ﾌﾛｯﾋﾟｨF = 1"
            ' 完了F is set only when the calling menu is HMENU2.aspx; other menus get the print and
            ' floppy flags alone.
            If pm.gmenu = "HMENU2.aspx" Then
                sql &= ", 完了F = 1"
            End If
            sql &= ", ﾁｪｯｸ日付 = ?, ﾁｪｯｸ時間 = ?"
            sql &= " WHERE NENDO = ? AND TCD = ? AND DIV = 'H'"
            ' Only rows for insurers selected with SEL = 1 in the same TCD and with HCD from 1 to
            ' 887 are updated.
            sql &= "   AND HCD IN (SELECT HCD FROM 保険者マスタ WHERE TCD = ? AND SEL = 1 AND HCD BETWEEN 1 AND 887)"
            Dim db As New OdbcDbIf
            Try
                db.Connect("kokuho")
                ' Values follow the ? order: check date, check time, year, then the prefecture
                ' code twice, once for the outer TCD and once for the subquery.
                db.ExecuteSql(sql, -1, New Object() {Date.Today, DateTime.Now.ToString("HH:mm:ss"), pm.gﾈﾝﾄﾞ, pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ})
            Catch ex As Exception
                LogWrite("終了_Click", ex)
                JMsgBox("HSCK2", ex.Message)
                ' On failure the alert is shown and the page stays open; Finally still
                ' disconnects.
                Exit Sub
            Finally
                db.Disconnect()
            End Try
        End If
        ' Reached also when the box is unchecked, returning to the calling menu without any
        ' update.
        Response.Redirect(pm.gmenu)
    End Sub

    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes are escaped and CR, LF and both quote kinds removed so the message fits
        ' inside the single-quoted alert string.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace(Chr(34), "")
        ClientScript.RegisterStartupScript(Me.GetType(), pMsg1, "alert('" & pMsg1 & "\n" & pMsg2 & "');", True)
    End Sub

    Private Sub LogWrite(ByVal FunctionName As String, ByVal ex As Exception)
        cm.LogWrite(String.Format(ClsCommon.ErrorLogMessageFormat, Request.UserHostAddress, Request.Browser.Browser + Request.Browser.Version, pm.guserid, "HSCK2", FunctionName, ex.Source, ex.Message))
    End Sub

End Class
