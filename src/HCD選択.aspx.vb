Imports System.Data.Odbc
Imports System.Web.UI
Imports System.Web.UI.WebControls

'処理概要）一括チェック後、エラーを確認する保険者を選ぶ（HCHECK → HCD選択 → HJERR様）
'  pm.gmenu2 = エラー確認画面、pm.gmenu3 = 次の画面（HSCK2 / HMENU3）
Public Class HCD選択
    Inherits System.Web.UI.Page

    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents TCD As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TNM As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 保険者 As Global.System.Web.UI.WebControls.ListBox
    Protected WithEvents エラー確認 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 次へ As Global.System.Web.UI.WebControls.Button

    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' Without a Param in the session the user is sent to the login page with mode=timeout, and the
    ''' rest of the load does not run.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        If Not IsPostBack Then
            '選ぶ前の保険者番号（次へで戻す）
            If Session("HCD選択") Is Nothing Then
                ' The insurer number from before any choice is saved only when no saved value
                ' exists yet. Coming back to this page after エラー確認 therefore keeps the first
                ' value, which 次へ_Click later restores.
                Session("HCD選択") = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            End If
            TCD.Text = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "")

            'チェック結果（HJERR）のある保険者
            Dim db As New OdbcDbIf
            Dim rd As OdbcDataReader = Nothing
            Try
                db.Connect("kokuho")
                rd = db.ExecuteSql2("SELECT e.HCD, m.HNM, COUNT(*) AS 件数 FROM HJERR e LEFT JOIN 保険者マスタ m ON m.TCD = e.TCD AND m.HCD = e.HCD" &
                                    " WHERE e.TCD = ? AND e.ERRCD <> '' GROUP BY e.HCD, m.HNM ORDER BY e.HCD", -1, New Object() {pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ})
                Do While rd.Read
                    保険者.Items.Add(New ListItem(CInt(rd("HCD")).ToString("000") & "　" & rd("HNM").ToString & "　（" & rd("件数").ToString & "件）", CInt(rd("HCD")).ToString))
                Loop
            Catch ex As Exception
                LogWrite("Page_Load", ex)
                JMsgBox("HCD選択", ex.Message)
            Finally
                ' rd is still Nothing when the connect or the query throws, so it is disposed only
                ' if it was set.
                If rd IsNot Nothing Then rd.Dispose()
                db.Disconnect()
            End Try
            エラー確認.Enabled = (保険者.Items.Count > 0)
        End If
    End Sub

    'エラー確認（選んだ保険者のチェック結果へ）
    Protected Sub エラー確認_Click(ByVal sender As Object, ByVal e As EventArgs) Handles エラー確認.Click
        ' SelectedIndex is -1 when nothing is chosen.
        If 保険者.SelectedIndex < 0 Then
            JMsgBox("保険者選択", "保険者を選択して下さい。")
            Exit Sub
        End If
        ' The chosen number replaces the insurer in Param before redirecting to pm.gmenu2, so the
        ' error screen reads the selected insurer.
        pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = CInt(保険者.SelectedValue)
        Session("Param") = pm
        Response.Redirect(pm.gmenu2)
    End Sub

    '次へ（保険者番号を戻して次の画面へ）
    Protected Sub 次へ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 次へ.Click
        If Session("HCD選択") IsNot Nothing Then
            ' The saved number is put back and the key is removed, so the next first load saves a
            ' fresh value.
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = CInt(Session("HCD選択"))
            Session.Remove("HCD選択")
        End If
        Session("Param") = pm
        Response.Redirect(pm.gmenu3)
    End Sub

    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes are escaped and quotes and line breaks are dropped from pMsg2. pMsg1 is not
        ' escaped. pMsg1 is also the startup script key, so a second alert with the same pMsg1 in
        ' one request is not added.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace(Chr(34), "")
        ClientScript.RegisterStartupScript(Me.GetType(), pMsg1, "alert('" & pMsg1 & "\n" & pMsg2 & "');", True)
    End Sub

    Private Sub LogWrite(ByVal FunctionName As String, ByVal ex As Exception)
        cm.LogWrite(String.Format(ClsCommon.ErrorLogMessageFormat, Request.UserHostAddress, Request.Browser.Browser + Request.Browser.Version, pm.guserid, "HCD選択", FunctionName, ex.Source, ex.Message))
    End Sub

End Class
