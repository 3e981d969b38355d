<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="H07B公画.aspx.vb" Inherits="SELNETIX.H07B公画" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>H07B公画</title>
</head>
<body>
<form id="form1" runat="server" defaultbutton="ButtonDefault">
  <asp:Button ID="ButtonDefault" runat="server" OnClientClick="return false;" style="display:none" />
  <asp:Label ID="Label1" runat="server" />
  <asp:Label ID="NENDO" runat="server" />
  <asp:Label ID="見出し" runat="server" />
  <asp:Label ID="Label4" runat="server" />
  <asp:Label ID="Label5" runat="server" />
  <asp:Label ID="Label6" runat="server" />
  <asp:Label ID="Label7" runat="server" />
  <asp:Label ID="Label8" runat="server" />
  <asp:Label ID="Text003" runat="server" />
  <asp:Label ID="Text004" runat="server" />
  <asp:Label ID="Label11" runat="server" />
  <asp:Label ID="Label12" runat="server" />
  <asp:Label ID="Label13" runat="server" />
  <asp:Label ID="Label14" runat="server" />
  <asp:TextBox ID="H5241" runat="server" />
  <asp:TextBox ID="H5252" runat="server" />
  <asp:TextBox ID="H5244" runat="server" />
  <asp:Label ID="Label18" runat="server" />
  <asp:Label ID="Label19" runat="server" />
  <asp:Label ID="Label20" runat="server" />
  <asp:Label ID="Label21" runat="server" />
  <asp:Label ID="Label22" runat="server" />
  <asp:Label ID="Label23" runat="server" />
  <asp:Label ID="Label24" runat="server" />
  <asp:Label ID="Label25" runat="server" />
  <asp:Label ID="Label26" runat="server" />
  <asp:Label ID="Label27" runat="server" />
  <asp:Label ID="Label28" runat="server" />
  <asp:Label ID="Text001" runat="server" />
  <asp:Label ID="Text002" runat="server" />
  <asp:Label ID="Label31" runat="server" />
  <asp:Label ID="Label32" runat="server" />
  <asp:Label ID="Label33" runat="server" />
  <asp:Label ID="Label34" runat="server" />
  <asp:TextBox ID="H5211" runat="server" />
  <asp:TextBox ID="H5272" runat="server" />
  <asp:TextBox ID="H5214" runat="server" />
  <asp:Label ID="Label38" runat="server" />
  <asp:Label ID="Label39" runat="server" />
  <asp:Label ID="Label40" runat="server" />
  <asp:Label ID="Label41" runat="server" />
  <asp:Label ID="Label42" runat="server" />
  <asp:Label ID="Label43" runat="server" />
  <asp:Label ID="Label44" runat="server" />
  <asp:Label ID="Label45" runat="server" />
  <asp:Label ID="Label46" runat="server" />
  <asp:Label ID="Label47" runat="server" />
  <asp:Label ID="Label48" runat="server" />
  <asp:Label ID="Label49" runat="server" />
  <asp:Label ID="Text007" runat="server" />
  <asp:Label ID="Text005" runat="server" />
  <asp:Label ID="Label52" runat="server" />
  <asp:Label ID="Label53" runat="server" />
  <asp:Label ID="Label54" runat="server" />
  <asp:Label ID="Label55" runat="server" />
  <asp:TextBox ID="H5301" runat="server" />
  <asp:TextBox ID="H5302" runat="server" />
  <asp:TextBox ID="H5303" runat="server" />
  <asp:Label ID="Label59" runat="server" />
  <asp:Label ID="Label60" runat="server" />
  <asp:Label ID="Label61" runat="server" />
  <asp:Label ID="Label62" runat="server" />
  <asp:Label ID="Label63" runat="server" />
  <asp:Label ID="Label64" runat="server" />
  <asp:Label ID="Label65" runat="server" />
  <asp:Label ID="Label66" runat="server" />
  <asp:Label ID="Label67" runat="server" />
  <asp:Label ID="Label68" runat="server" />
  <asp:Label ID="Label69" runat="server" />
  <asp:Label ID="Text008" runat="server" />
  <asp:Label ID="Text006" runat="server" />
  <asp:Label ID="Label72" runat="server" />
  <asp:Label ID="Label73" runat="server" />
  <asp:Label ID="Label74" runat="server" />
  <asp:Label ID="Label75" runat="server" />
  <asp:TextBox ID="H5311" runat="server" />
  <asp:TextBox ID="H5312" runat="server" />
  <asp:TextBox ID="H5313" runat="server" />
  <asp:Label ID="Label79" runat="server" />
  <asp:Label ID="Label80" runat="server" />
  <asp:Label ID="Label81" runat="server" />
  <asp:Label ID="Label82" runat="server" />
  <asp:Label ID="Label83" runat="server" />
  <asp:Label ID="Label84" runat="server" />
  <asp:Label ID="Label85" runat="server" />
  <asp:Label ID="Label86" runat="server" />
  <asp:Label ID="Label87" runat="server" />
  <asp:Label ID="Text009" runat="server" />
  <asp:Label ID="Label89" runat="server" />
  <asp:Label ID="Label90" runat="server" />
  <asp:TextBox ID="H5331" runat="server" />
  <asp:Label ID="Label92" runat="server" />
  <asp:Label ID="Label93" runat="server" />
  <asp:Button ID="登録ボタン" runat="server" Text="登録" />
  <asp:Button ID="仕様ボタン" runat="server" Text="仕様" />
  <asp:Button ID="戻るボタン" runat="server" Text="戻る" />
  <asp:Label ID="HCD" runat="server" />
  <asp:Label ID="TCD" runat="server" />
  <asp:Label ID="TNM" runat="server" />
  <asp:Label ID="Label122" runat="server" />
  <asp:Label ID="Label123" runat="server" />
</form>
</body>
</html>
