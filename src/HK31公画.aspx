<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HK31公画.aspx.vb" Inherits="SELNETIX.HK31公画" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>HK31公画</title>
</head>
<body>
<form id="form1" runat="server" defaultbutton="ButtonDefault">
  <asp:Button ID="ButtonDefault" runat="server" OnClientClick="return false;" style="display:none" />
  <asp:Label ID="Label1" runat="server" />
  <asp:TextBox ID="H0002" runat="server" />
  <asp:TextBox ID="H0003" runat="server" />
  <asp:Label ID="Label4" runat="server" />
  <asp:Label ID="Label5" runat="server" />
  <asp:TextBox ID="NENDO" runat="server" />
  <asp:Label ID="Label7" runat="server" />
  <asp:Label ID="Label8" runat="server" />
  <asp:TextBox ID="H0004" runat="server" />
  <asp:Label ID="Label11" runat="server" />
  <asp:TextBox ID="H0151" runat="server" />
  <asp:Label ID="Label13" runat="server" />
  <asp:Label ID="Label14" runat="server" />
  <asp:Label ID="記入例1" runat="server" />
  <asp:Label ID="記入例2" runat="server" />
  <asp:Label ID="Label15" runat="server" />
  <asp:TextBox ID="H0152" runat="server" />
  <asp:Label ID="Label17" runat="server" />
  <asp:TextBox ID="H0153" runat="server" />
  <asp:Label ID="Label19" runat="server" />
  <asp:Label ID="Label20" runat="server" />
  <asp:TextBox ID="H0154" runat="server" />
  <asp:Label ID="Label22" runat="server" />
  <asp:Label ID="Label23" runat="server" />
  <asp:Label ID="Label25" runat="server" />
  <asp:Label ID="Label26" runat="server" />
  <asp:Label ID="Label27" runat="server" />
  <asp:Label ID="年度" runat="server" />
  <asp:Label ID="Label29" runat="server" />
  <asp:Label ID="Label30" runat="server" />
  <asp:Label ID="Label31" runat="server" />
  <asp:Label ID="Label32" runat="server" />
  <asp:Label ID="Label33" runat="server" />
  <asp:Label ID="Label34" runat="server" />
  <asp:Label ID="Label35" runat="server" />
  <asp:Label ID="Label36" runat="server" />
  <asp:Label ID="Label37" runat="server" />
  <asp:Label ID="Label38" runat="server" />
  <asp:Label ID="Label39" runat="server" />
  <asp:Label ID="Label40" runat="server" />
  <asp:Label ID="Label41" runat="server" />
  <asp:Label ID="Label42" runat="server" />
  <asp:TextBox ID="H0011" runat="server" />
  <asp:TextBox ID="H0012" runat="server" />
  <asp:TextBox ID="H0013" runat="server" />
  <asp:TextBox ID="H0014" runat="server" />
  <asp:Label ID="Label47" runat="server" />
  <asp:Label ID="Label48" runat="server" />
  <asp:Label ID="Label49" runat="server" />
  <asp:Label ID="Label50" runat="server" />
  <asp:Label ID="Label51" runat="server" />
  <asp:Label ID="Label52" runat="server" />
  <asp:Label ID="Label53" runat="server" />
  <asp:Label ID="Label54" runat="server" />
  <asp:Label ID="Label55" runat="server" />
  <asp:Label ID="Label56" runat="server" />
  <asp:Label ID="Label57" runat="server" />
  <asp:Label ID="Label58" runat="server" />
  <asp:Label ID="Label59" runat="server" />
  <asp:Label ID="Label60" runat="server" />
  <asp:TextBox ID="H0021" runat="server" />
  <asp:TextBox ID="H0022" runat="server" />
  <asp:TextBox ID="H0023" runat="server" />
  <asp:TextBox ID="H0024" runat="server" />
  <asp:Label ID="Label65" runat="server" />
  <asp:Label ID="Label66" runat="server" />
  <asp:Label ID="Label67" runat="server" />
  <asp:Label ID="Label68" runat="server" />
  <asp:Label ID="Label69" runat="server" />
  <asp:Label ID="Label70" runat="server" />
  <asp:Label ID="Label71" runat="server" />
  <asp:Label ID="Label72" runat="server" />
  <asp:Label ID="Label73" runat="server" />
  <asp:Label ID="Label74" runat="server" />
  <asp:Label ID="Label75" runat="server" />
  <asp:Label ID="Label76" runat="server" />
  <asp:Label ID="Label77" runat="server" />
  <asp:TextBox ID="H0031" runat="server" />
  <asp:TextBox ID="H0032" runat="server" />
  <asp:TextBox ID="H0033" runat="server" />
  <asp:TextBox ID="H0034" runat="server" />
  <asp:Label ID="Label82" runat="server" />
  <asp:Label ID="Label83" runat="server" />
  <asp:Label ID="Label84" runat="server" />
  <asp:Label ID="Label85" runat="server" />
  <asp:Label ID="Label86" runat="server" />
  <asp:Label ID="Label87" runat="server" />
  <asp:Label ID="Label88" runat="server" />
  <asp:Label ID="Label89" runat="server" />
  <asp:Label ID="Label90" runat="server" />
  <asp:Label ID="Label91" runat="server" />
  <asp:Label ID="Label92" runat="server" />
  <asp:Label ID="Label93" runat="server" />
  <asp:Label ID="Label94" runat="server" />
  <asp:TextBox ID="H0101" runat="server" />
  <asp:TextBox ID="H0102" runat="server" />
  <asp:TextBox ID="H0103" runat="server" />
  <asp:TextBox ID="H0104" runat="server" />
  <asp:Label ID="Label99" runat="server" />
  <asp:Label ID="Label100" runat="server" />
  <asp:Label ID="Label101" runat="server" />
  <asp:Label ID="Label102" runat="server" />
  <asp:Label ID="Label103" runat="server" />
  <asp:Label ID="Label104" runat="server" />
  <asp:Label ID="Label105" runat="server" />
  <asp:Label ID="Label106" runat="server" />
  <asp:Label ID="Label107" runat="server" />
  <asp:Label ID="Label108" runat="server" />
  <asp:Label ID="Label109" runat="server" />
  <asp:Label ID="Label110" runat="server" />
  <asp:Label ID="Label111" runat="server" />
  <asp:TextBox ID="H0121" runat="server" />
  <asp:TextBox ID="H0122" runat="server" />
  <asp:TextBox ID="H0123" runat="server" />
  <asp:TextBox ID="H0124" runat="server" />
  <asp:Label ID="Label2" runat="server" />
  <asp:Label ID="Label117" runat="server" />
  <asp:Label ID="Label118" runat="server" />
  <asp:Label ID="Label119" runat="server" />
  <asp:Label ID="Label120" runat="server" />
  <asp:Label ID="Label121" runat="server" />
  <asp:Label ID="Label122" runat="server" />
  <asp:Label ID="Label123" runat="server" />
  <asp:Label ID="HCD" runat="server" />
  <asp:Label ID="Text001" runat="server" />
  <asp:Label ID="Label126" runat="server" />
  <asp:Button ID="登録ボタン" runat="server" Text="登録" />
  <asp:Button ID="仕様ボタン" runat="server" Text="仕様" />
  <asp:Button ID="戻るボタン" runat="server" Text="戻る" />
  <asp:Label ID="TCD" runat="server" />
  <asp:Label ID="TNM" runat="server" />
  <asp:Label ID="Label115" runat="server" />
  <asp:Label ID="Label116" runat="server" />
</form>
</body>
</html>
