<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HCD選択.aspx.vb" Inherits="SELNETIX.HCD選択" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>チェック結果の保険者選択</title>
</head>
<body>
<form id="form1" runat="server">
  <h3>チェック結果の保険者選択</h3>
  <p>都道府県：<asp:Label ID="TCD" runat="server" />　<asp:Label ID="TNM" runat="server" /></p>
  <asp:ListBox ID="保険者" runat="server" Rows="20" SelectionMode="Single" />
  <p>
    <asp:Button ID="エラー確認" runat="server" Text="エラー確認" />
    <asp:Button ID="次へ" runat="server" Text="次へ" />
  </p>
</form>
</body>
</html>
