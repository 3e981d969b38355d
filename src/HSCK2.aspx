<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HSCK2.aspx.vb" Inherits="SELNETIX.HSCK2" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>チェック完了（複数保険者）</title>
</head>
<body>
<form id="form1" runat="server">
  <asp:Label ID="Label1" runat="server" Text="選択した保険者のチェックが完了した場合は、チェックを入れて終了して下さい。" />
  <p><asp:CheckBox ID="チェック完了" runat="server" Text="チェック完了" /></p>
  <asp:Button ID="終了" runat="server" Text="終了" />
</form>
</body>
</html>
