<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HSCK1.aspx.vb" Inherits="SELNETIX.HSCK1" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>HSCK1</title>
</head>
<body>
<form id="form1" runat="server" defaultbutton="ButtonDefault">
  <asp:Button ID="ButtonDefault" runat="server" OnClientClick="return false;" style="display:none" />
  <asp:Label ID="Label1" runat="server" />
  <asp:Label ID="Label2" runat="server" />
  <asp:CheckBox ID="チェック完了" runat="server" Text="チェック完了" />
  <asp:Button ID="終了" runat="server" Text="終了" />
</form>
</body>
</html>
