<%@ Page Language="vb" EnableSessionState="false" %>
<%-- Stand-in for the sign-in page VELDANIA/login.aspx of the sign-in service outside this tree: seven
     pages send a user here (mode=timeout) when the session is gone. No password check. --%>
<!DOCTYPE html>
<html><head><meta charset="utf-8" /><title>login (stand-in)</title></head>
<body>
<% If Request.QueryString("mode") = "timeout" Then %><p>セッションがタイムアウトしました。もう一度開始してください。</p><% End If %>
<p><a href="../KLKYO/KLMENU.aspx">KLMENU へ</a></p>
</body></html>
