<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HK実行中.aspx.vb" Inherits="SELNETIX.HK実行中" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>HK実行中</title>
</head>
<body>
<form id="form1" runat="server">
  <asp:Label ID="lbMess" runat="server" Text="処理中です。しばらくお待ちください。" />
  <asp:ScriptManager ID="ScriptManager1" runat="server" />
  <asp:UpdatePanel ID="UpdatePanel1" runat="server">
    <ContentTemplate>
      <asp:Timer ID="Timer1" runat="server" Interval="1000" />
      <asp:Label ID="lbMess2" runat="server" />
    </ContentTemplate>
  </asp:UpdatePanel>
</form>
</body>
</html>
