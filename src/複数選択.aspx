<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="複数選択.aspx.vb" Inherits="SELNETIX.複数選択" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>複数保険者の選択（保険者マスタ.SEL）</title>
</head>
<body>
<form id="form1" runat="server">
  <h3>複数保険者の選択（保険者マスタ.SEL）</h3>
  <p>都道府県：<asp:Label ID="TCD" runat="server" />　<asp:Label ID="TNM" runat="server" /></p>
  <asp:CheckBoxList ID="保険者" runat="server" RepeatColumns="3" RepeatDirection="Vertical" />
  <p>
    <asp:Button ID="実行ボタン" runat="server" Text="実行" />
    <asp:Button ID="中断ボタン" runat="server" Text="中断" />
  </p>
</form>
</body>
</html>
