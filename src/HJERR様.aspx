<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HJERR様.aspx.vb" Inherits="SELNETIX.HJERR様" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>チェック結果</title>
</head>
<body>
<form id="form1" runat="server">
  <h3>チェック結果</h3>
  <p><asp:Label ID="NENDO" runat="server" />　都道府県：<asp:Label ID="TCD" runat="server" />　<asp:Label ID="TNM" runat="server" />
     　保険者：<asp:Label ID="HCD" runat="server" />　<asp:Label ID="HNM" runat="server" />　<asp:Label ID="件数" runat="server" /></p>
  <asp:GridView ID="一覧" runat="server" AutoGenerateColumns="true" EmptyDataText="エラーはありません。" />
  <p>
    <asp:Button ID="印刷" runat="server" Text="印刷" />
    <asp:Button ID="次へ" runat="server" Text="次へ" />
  </p>
</form>
</body>
</html>
