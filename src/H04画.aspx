<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="H04画.aspx.vb" Inherits="SELNETIX.H04画" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>H04画</title>
</head>
<body>
<form id="form1" runat="server" defaultbutton="ButtonDefault">
  <asp:Button ID="ButtonDefault" runat="server" OnClientClick="return false;" style="display:none" />
  <asp:Label ID="Label1" runat="server" />
  <asp:TextBox ID="NENDO" runat="server" />
  <asp:Label ID="見出し" runat="server" />
  <asp:Label ID="Label4" runat="server" />
  <asp:Label ID="Label5" runat="server" />
  <asp:Label ID="Label6" runat="server" />
  <asp:Label ID="Label7" runat="server" />
  <asp:Label ID="Label8" runat="server" />
  <asp:Label ID="Label9" runat="server" />
  <asp:TextBox ID="H0011" runat="server" />
  <asp:TextBox ID="H0012" runat="server" />
  <asp:TextBox ID="H0013" runat="server" />
  <asp:Label ID="Label13" runat="server" />
  <asp:Label ID="Label14" runat="server" />
  <asp:Label ID="Label15" runat="server" />
  <asp:Label ID="Label16" runat="server" />
  <asp:TextBox ID="H0021" runat="server" />
  <asp:TextBox ID="H0022" runat="server" />
  <asp:TextBox ID="H0023" runat="server" />
  <asp:Label ID="Label20" runat="server" />
  <asp:Label ID="Label21" runat="server" />
  <asp:Label ID="Label22" runat="server" />
  <asp:Label ID="Label23" runat="server" />
  <asp:Label ID="Label24" runat="server" />
  <asp:TextBox ID="H0031" runat="server" />
  <asp:TextBox ID="H0032" runat="server" />
  <asp:TextBox ID="H0033" runat="server" />
  <asp:Label ID="Label28" runat="server" />
  <asp:Label ID="Label29" runat="server" />
  <asp:Label ID="Label30" runat="server" />
  <asp:Label ID="Label31" runat="server" />
  <asp:TextBox ID="H0041" runat="server" />
  <asp:TextBox ID="H0042" runat="server" />
  <asp:TextBox ID="H0043" runat="server" />
  <asp:Label ID="Label35" runat="server" />
  <asp:Label ID="Label36" runat="server" />
  <asp:Label ID="Label37" runat="server" />
  <asp:Label ID="Label38" runat="server" />
  <asp:TextBox ID="H0051" runat="server" />
  <asp:TextBox ID="H0052" runat="server" />
  <asp:TextBox ID="H0053" runat="server" />
  <asp:Label ID="Label42" runat="server" />
  <asp:Label ID="Label43" runat="server" />
  <asp:Label ID="Label44" runat="server" />
  <asp:Label ID="Label45" runat="server" />
  <asp:TextBox ID="H0061" runat="server" />
  <asp:TextBox ID="H0062" runat="server" />
  <asp:TextBox ID="H0063" runat="server" />
  <asp:Label ID="Label49" runat="server" />
  <asp:Label ID="Label50" runat="server" />
  <asp:Label ID="Label51" runat="server" />
  <asp:Label ID="Label52" runat="server" />
  <asp:TextBox ID="H0071" runat="server" />
  <asp:TextBox ID="H0072" runat="server" />
  <asp:TextBox ID="H0073" runat="server" />
  <asp:Label ID="Label56" runat="server" />
  <asp:Label ID="Label57" runat="server" />
  <asp:Label ID="Label58" runat="server" />
  <asp:Label ID="Label59" runat="server" />
  <asp:TextBox ID="H0081" runat="server" />
  <asp:TextBox ID="H0082" runat="server" />
  <asp:TextBox ID="H0083" runat="server" />
  <asp:Label ID="Label63" runat="server" />
  <asp:Label ID="Label64" runat="server" />
  <asp:Label ID="Label65" runat="server" />
  <asp:Label ID="Label66" runat="server" />
  <asp:TextBox ID="H0091" runat="server" />
  <asp:TextBox ID="H0092" runat="server" />
  <asp:TextBox ID="H0093" runat="server" />
  <asp:Label ID="Label70" runat="server" />
  <asp:Label ID="Label71" runat="server" />
  <asp:Label ID="Label72" runat="server" />
  <asp:Label ID="Label73" runat="server" />
  <asp:Label ID="Label74" runat="server" />
  <asp:TextBox ID="H0101" runat="server" />
  <asp:TextBox ID="H0102" runat="server" />
  <asp:TextBox ID="H0103" runat="server" />
  <asp:Label ID="Label78" runat="server" />
  <asp:Label ID="Label79" runat="server" />
  <asp:Label ID="Label80" runat="server" />
  <asp:Label ID="Label81" runat="server" />
  <asp:TextBox ID="H0111" runat="server" />
  <asp:TextBox ID="H0112" runat="server" />
  <asp:TextBox ID="H0113" runat="server" />
  <asp:Label ID="Label85" runat="server" />
  <asp:Label ID="Label86" runat="server" />
  <asp:Label ID="Label87" runat="server" />
  <asp:Label ID="Label88" runat="server" />
  <asp:TextBox ID="H0121" runat="server" />
  <asp:TextBox ID="H0122" runat="server" />
  <asp:TextBox ID="H0123" runat="server" />
  <asp:Label ID="Label92" runat="server" />
  <asp:Label ID="Label93" runat="server" />
  <asp:Label ID="Label94" runat="server" />
  <asp:Label ID="Label95" runat="server" />
  <asp:TextBox ID="H0131" runat="server" />
  <asp:TextBox ID="H0132" runat="server" />
  <asp:TextBox ID="H0133" runat="server" />
  <asp:Label ID="Label99" runat="server" />
  <asp:Label ID="Label100" runat="server" />
  <asp:Label ID="Label101" runat="server" />
  <asp:Label ID="Label102" runat="server" />
  <asp:TextBox ID="H0141" runat="server" />
  <asp:TextBox ID="H0142" runat="server" />
  <asp:TextBox ID="H0143" runat="server" />
  <asp:Label ID="Label106" runat="server" />
  <asp:Label ID="Label107" runat="server" />
  <asp:Label ID="Label108" runat="server" />
  <asp:Label ID="Label109" runat="server" />
  <asp:TextBox ID="H0151" runat="server" />
  <asp:TextBox ID="H0152" runat="server" />
  <asp:TextBox ID="H0153" runat="server" />
  <asp:Label ID="Label113" runat="server" />
  <asp:Label ID="Label114" runat="server" />
  <asp:Label ID="Label115" runat="server" />
  <asp:Label ID="Label116" runat="server" />
  <asp:Label ID="Label117" runat="server" />
  <asp:Label ID="Label118" runat="server" />
  <asp:Label ID="Label119" runat="server" />
  <asp:Button ID="登録ボタン" runat="server" Text="登録" />
  <asp:Button ID="仕様ボタン" runat="server" Text="仕様" />
  <asp:Button ID="戻るボタン" runat="server" Text="戻る" />
  <asp:Label ID="TCD" runat="server" />
  <asp:Label ID="TNM" runat="server" />
  <asp:Label ID="HCD" runat="server" />
  <asp:Label ID="HNM" runat="server" />
  <asp:Label ID="Label127" runat="server" />
  <asp:Label ID="Label128" runat="server" />
</form>
</body>
</html>
