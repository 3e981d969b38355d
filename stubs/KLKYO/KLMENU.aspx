<%@ Page Language="vb" EnableSessionState="false" %>
<%@ Import Namespace="Microsoft.VisualBasic" %>
<%-- Stand-in for the portal KLKYO/KLMENU.aspx of the sign-in service outside this tree: it sets the
     cookie klparam as HMENU3.aspx.vb Page_Load reads it and opens HMENU1 (insurer user) or HMENU3
     (prefecture user). No password check. --%>
<script runat="server">
    ' klparam = wK(0)..wK(12), comma separated (HMENU3.aspx.vb Page_Load)
    Dim 項目() As String = {"ユーザーID", "都道府県番号 (TCD)", "保険者番号 (HCD, 0 = 都道府県ユーザー)", "処理年月 (yyyy/MM)",
        "年度 (yyyy)", "導入形態区分", "gken (1 = 県状況表初期化)", "ggap", "DB接続先Key (DSN kl + 3桁)", "wK(9) (未使用)",
        "wK(10) (未使用)", "wK(11) (未使用)", "オプション権 (1/2 = システムロック確認)"}
    Dim 値() As String = {"user01", "13", "0", Now.ToString("yyyy/MM"), Now.AddMonths(-3).ToString("yyyy"), "0", "0", "", "1", "", "", "", "0"}

    Sub Page_Load(sender As Object, e As EventArgs)
        If Request.HttpMethod = "POST" Then
            For i As Integer = 0 To 12
                値(i) = Request.Form("k" & i).Trim()
            Next
            Dim wK() As String = CType(値.Clone(), String())
            wK(3) = 値(3) & "/01"                                   ' 処理年月 → CDate
            wK(4) = 値(4) & "/01/01"                                ' 年度 → CDate（yyyy/01/01）
            Response.Cookies("klparam").Value = String.Join(",", wK)
            Response.Cookies("klparam").Path = "/"
            Response.Redirect(If(Val(値(2)) > 0, "../HMENU1.aspx", "../HMENU3.aspx"))
        ElseIf Request.Cookies("klparam") IsNot Nothing Then       ' 終了で戻ったとき
            Dim wK() As String = Request.Cookies("klparam").Value.Split(","c)
            If wK.Length = 13 Then
                値 = wK
                値(3) = Left(wK(3), 7)
                値(4) = Left(wK(4), 4)
            End If
        End If
    End Sub
</script>
<!DOCTYPE html>
<html><head><meta charset="utf-8" /><title>KLMENU (stand-in)</title></head>
<body>
<h3>SELNETIX 開始（ポータルの代わり）</h3>
<form method="post" action="KLMENU.aspx"><table>
<% For i As Integer = 0 To 12 %>
<tr><td><%= 項目(i) %></td><td><input name="k<%= i %>" value="<%= Server.HtmlEncode(値(i)) %>" /></td></tr>
<% Next %>
</table><input type="submit" value="開始" /></form>
</body></html>
