<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HK34B画.aspx.vb" Inherits="SELNETIX.HK34B画" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>HK34B画</title>
</head>
<body>
<form id="form1" runat="server" defaultbutton="ButtonDefault">
  <asp:Button ID="ButtonDefault" runat="server" OnClientClick="return false;" style="display:none" />
  <asp:Label ID="Label1" runat="server" />
  <asp:TextBox ID="NENDO" runat="server" />
  <asp:Label ID="Label3" runat="server" />
  <asp:Label ID="Label4" runat="server" />
  <asp:Label ID="Label5" runat="server" />
  <asp:Label ID="年度" runat="server" />
  <asp:Label ID="Label7" runat="server" />
  <asp:Label ID="Label8" runat="server" />
  <asp:Label ID="Label9" runat="server" />
  <asp:Label ID="Label10" runat="server" />
  <asp:Label ID="Label11" runat="server" />
  <asp:Label ID="Label12" runat="server" />
  <asp:TextBox ID="H0011" runat="server" />
  <asp:TextBox ID="H0012" runat="server" />
  <asp:Label ID="Label15" runat="server" />
  <asp:Label ID="Label16" runat="server" />
  <asp:Label ID="Label17" runat="server" />
  <asp:Label ID="Label18" runat="server" />
  <asp:Label ID="Label19" runat="server" />
  <asp:Label ID="Label20" runat="server" />
  <asp:TextBox ID="H0071" runat="server" />
  <asp:TextBox ID="H0072" runat="server" />
  <asp:Label ID="Label23" runat="server" />
  <asp:Label ID="Label24" runat="server" />
  <asp:Label ID="Label25" runat="server" />
  <asp:Label ID="Label26" runat="server" />
  <asp:Label ID="Label27" runat="server" />
  <asp:Label ID="Label28" runat="server" />
  <asp:Label ID="Label29" runat="server" />
  <asp:TextBox ID="H0081" runat="server" />
  <asp:TextBox ID="H0082" runat="server" />
  <asp:Label ID="Label32" runat="server" />
  <asp:Label ID="Label33" runat="server" />
  <asp:Label ID="Label34" runat="server" />
  <asp:Label ID="Label35" runat="server" />
  <asp:Label ID="Label36" runat="server" />
  <asp:Label ID="Label37" runat="server" />
  <asp:Label ID="Label38" runat="server" />
  <asp:TextBox ID="H0061" runat="server" />
  <asp:TextBox ID="H0062" runat="server" />
  <asp:Label ID="Label41" runat="server" />
  <asp:Label ID="Label42" runat="server" />
  <asp:Label ID="Label43" runat="server" />
  <asp:Label ID="Label44" runat="server" />
  <asp:Label ID="Label45" runat="server" />
  <asp:Label ID="Label46" runat="server" />
  <asp:Label ID="Label47" runat="server" />
  <asp:TextBox ID="H0091" runat="server" />
  <asp:TextBox ID="H0092" runat="server" />
  <asp:Label ID="Label50" runat="server" />
  <asp:Label ID="Label51" runat="server" />
  <asp:Label ID="Label52" runat="server" />
  <asp:Label ID="Label53" runat="server" />
  <asp:Label ID="Label54" runat="server" />
  <asp:Label ID="Label55" runat="server" />
  <asp:Label ID="Label56" runat="server" />
  <asp:TextBox ID="H0041" runat="server" />
  <asp:TextBox ID="H0042" runat="server" />
  <asp:Label ID="Label59" runat="server" />
  <asp:Label ID="Label60" runat="server" />
  <asp:Label ID="Label61" runat="server" />
  <asp:Label ID="Label62" runat="server" />
  <asp:Button ID="登録ボタン" runat="server" Text="登録" />
  <asp:Button ID="仕様ボタン" runat="server" Text="仕様" />
  <asp:Button ID="戻るボタン" runat="server" Text="戻る" />
  <asp:Label ID="TCD" runat="server" />
  <asp:Label ID="TNM" runat="server" />
  <asp:Label ID="HCD" runat="server" />
  <asp:Label ID="HNM" runat="server" />
  <asp:Label ID="Label71" runat="server" />
  <asp:Label ID="Label72" runat="server" />
</form>
</body>
</html>
