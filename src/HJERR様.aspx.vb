Imports System.Data.Odbc
Imports System.Web.UI
Imports System.Web.UI.WebControls

'処理概要）一括チェックの結果（HJERR）を保険者毎に表示する
'  単一保険者：HCHECK → HJERR様 → pm.gmenu3（HSCK1）
'  複数保険者・県：HCD選択 → HJERR様 → pm.gmenu1（HCD選択）へ戻る（pm.gskbn2 = "F"）
Public Class HJERR様
    Inherits System.Web.UI.Page

    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TCD As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TNM As Global.System.Web.UI.WebControls.Label
    Protected WithEvents HCD As Global.System.Web.UI.WebControls.Label
    Protected WithEvents HNM As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 件数 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 一覧 As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents 印刷 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 次へ As Global.System.Web.UI.WebControls.Button

    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Response.Redirect ends the request here, so nothing below runs for an expired session
        ' and pm is only read from a live Session value.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ' The labels, grid and count are filled only on the first request, and postbacks from the
        ' two buttons reuse what was rendered then.
        If Not IsPostBack Then
            NENDO.Text = cm.GetWareki(pm.gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
            ' Codes are zero-padded for display, so prefecture 5 shows as "05" and insurer 12 as
            ' "012".
            TCD.Text = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "")
            HCD.Text = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "TCD = " & pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " AND HCD = " & pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")

            Dim db As New OdbcDbIf
            Try
                db.Connect("kokuho")
                ' The two values bind by position to the ? markers, TCD first and then HCD. Rows
                ' whose ERRCD is empty are left out, and the rest are sorted by KBN, ERRCD and
                ' TUKI.
                Dim ds As DataSet = db.ExecuteSql3("SELECT 様式, ERRCD AS エラーコード, ﾁｪｯｸ内容 AS チェック内容, 左辺, 右辺, 正誤 FROM HJERR" &
                                                   " WHERE TCD = ? AND HCD = ? AND ERRCD <> '' ORDER BY KBN, ERRCD, TUKI", -1,
                                                   New Object() {pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ})
                一覧.DataSource = ds.Tables(0)
                一覧.DataBind()
                件数.Text = ds.Tables(0).Rows.Count.ToString & "件"
                印刷.Enabled = (ds.Tables(0).Rows.Count > 0)
            Catch ex As Exception
                ' On failure the grid stays unbound and the error is both logged and shown as a
                ' browser alert.
                LogWrite("Page_Load", ex)
                JMsgBox("HJERR様", ex.Message)
            Finally
                ' Disconnect runs whether or not the query succeeded.
                db.Disconnect()
            End Try
        End If
    End Sub

    'エラーリスト印刷（HPRINT ERR2 → HJERR印2）
    Protected Sub 印刷_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 印刷.Click
        ' The script runs after this postback's response loads and opens the print page with
        ' P=ERR2 in its own window.
        ClientScript.RegisterStartupScript(Me.GetType(), "", "window.open('HPRINT.aspx?P=ERR2','エラー印刷','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750');", True)
    End Sub

    '次へ
    Protected Sub 次へ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 次へ.Click
        ' pm is reloaded from Session in Page_Load before this handler runs, so the flag reflects
        ' the current session.
        If pm.gskbn2 = "F" Then
            Response.Redirect(pm.gmenu1)                                            '保険者選択へ戻る
        Else
            Response.Redirect(pm.gmenu3)
        End If
    End Sub

    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes are escaped and line breaks and quotes are removed so the text cannot end
        ' the single-quoted JavaScript string.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace(Chr(34), "")
        ' The title is the script key, so only one alert per title is shown in a response.
        ClientScript.RegisterStartupScript(Me.GetType(), pMsg1, "alert('" & pMsg1 & "\n" & pMsg2 & "');", True)
    End Sub

    Private Sub LogWrite(ByVal FunctionName As String, ByVal ex As Exception)
        ' Client IP, browser name and version, user id, page, method and exception details fill
        ' ErrorLogMessageFormat in that order.
        cm.LogWrite(String.Format(ClsCommon.ErrorLogMessageFormat, Request.UserHostAddress, Request.Browser.Browser + Request.Browser.Version, pm.guserid, "HJERR様", FunctionName, ex.Source, ex.Message))
    End Sub

End Class
