<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="H11画.aspx.vb" Inherits="SELNETIX.H11画" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>H11画</title>
</head>
<body>
<form id="form1" runat="server" defaultbutton="ButtonDefault">
  <asp:Button ID="ButtonDefault" runat="server" OnClientClick="return false;" style="display:none" />
  <asp:Label ID="Label3" runat="server" />
  <asp:TextBox ID="NENDO" runat="server" />
  <asp:Label ID="見出し" runat="server" />
  <asp:Label ID="Label1" runat="server" />
  <asp:Label ID="Label5" runat="server" />
  <asp:TextBox ID="H0011" runat="server" />
  <asp:Label ID="Label7" runat="server" />
  <asp:Label ID="Label8" runat="server" />
  <asp:Label ID="Label9" runat="server" />
  <asp:Label ID="Label11" runat="server" />
  <asp:TextBox ID="H0021" runat="server" />
  <asp:Label ID="Label13" runat="server" />
  <asp:Label ID="Label14" runat="server" />
  <asp:Label ID="Label15" runat="server" />
  <asp:Label ID="Label16" runat="server" />
  <asp:TextBox ID="H0031" runat="server" />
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
  <asp:Label ID="Label29" runat="server" />
  <asp:TextBox ID="H0041" runat="server" />
  <asp:TextBox ID="H0042" runat="server" />
  <asp:Label ID="H0041MK" runat="server" />
  <asp:Label ID="Label33" runat="server" />
  <asp:Label ID="Label34" runat="server" />
  <asp:Label ID="Label35" runat="server" />
  <asp:Label ID="Label36" runat="server" />
  <asp:Label ID="Label37" runat="server" />
  <asp:Label ID="Label38" runat="server" />
  <asp:Label ID="Label39" runat="server" />
  <asp:TextBox ID="H0051" runat="server" />
  <asp:TextBox ID="H0052" runat="server" />
  <asp:Label ID="H0051MK" runat="server" />
  <asp:Label ID="Label43" runat="server" />
  <asp:Label ID="Label44" runat="server" />
  <asp:Label ID="Label45" runat="server" />
  <asp:Label ID="Label46" runat="server" />
  <asp:Label ID="Label47" runat="server" />
  <asp:Label ID="Label48" runat="server" />
  <asp:Label ID="Label49" runat="server" />
  <asp:TextBox ID="H0061" runat="server" />
  <asp:TextBox ID="H0062" runat="server" />
  <asp:Label ID="Label52" runat="server" />
  <asp:Label ID="Label53" runat="server" />
  <asp:Label ID="Label54" runat="server" />
  <asp:Label ID="Label55" runat="server" />
  <asp:Label ID="Label56" runat="server" />
  <asp:Label ID="Label57" runat="server" />
  <asp:Label ID="Label58" runat="server" />
  <asp:Label ID="Label59" runat="server" />
  <asp:Label ID="Label60" runat="server" />
  <asp:Label ID="Label61" runat="server" />
  <asp:Label ID="Label62" runat="server" />
  <asp:TextBox ID="H0141" runat="server" />
  <asp:TextBox ID="H0142" runat="server" />
  <asp:Label ID="H0141MK" runat="server" />
  <asp:Label ID="Label66" runat="server" />
  <asp:Label ID="Label67" runat="server" />
  <asp:Label ID="Label68" runat="server" />
  <asp:Label ID="Label69" runat="server" />
  <asp:Label ID="Text003" runat="server" />
  <asp:Label ID="Label71" runat="server" />
  <asp:Label ID="Label72" runat="server" />
  <asp:Label ID="Label73" runat="server" />
  <asp:TextBox ID="H0171" runat="server" />
  <asp:TextBox ID="H0172" runat="server" />
  <asp:Label ID="H0171MK" runat="server" />
  <asp:Label ID="Label77" runat="server" />
  <asp:Label ID="Label78" runat="server" />
  <asp:Label ID="Label79" runat="server" />
  <asp:Label ID="Label80" runat="server" />
  <asp:Label ID="Text004" runat="server" />
  <asp:Label ID="Label82" runat="server" />
  <asp:Label ID="Label83" runat="server" />
  <asp:Label ID="Label84" runat="server" />
  <asp:TextBox ID="H0151" runat="server" />
  <asp:TextBox ID="H0152" runat="server" />
  <asp:Label ID="Label87" runat="server" />
  <asp:Label ID="Label88" runat="server" />
  <asp:Label ID="Label89" runat="server" />
  <asp:Label ID="Label90" runat="server" />
  <asp:Label ID="Label91" runat="server" />
  <asp:Label ID="Label92" runat="server" />
  <asp:Label ID="Label93" runat="server" />
  <asp:Label ID="Label94" runat="server" />
  <asp:Label ID="Label95" runat="server" />
  <asp:Label ID="Label96" runat="server" />
  <asp:Label ID="Label97" runat="server" />
  <asp:TextBox ID="H0091" runat="server" />
  <asp:TextBox ID="H0092" runat="server" />
  <asp:Label ID="H0091MK" runat="server" />
  <asp:Label ID="Label101" runat="server" />
  <asp:Label ID="Label102" runat="server" />
  <asp:Label ID="Label103" runat="server" />
  <asp:Label ID="Label104" runat="server" />
  <asp:Label ID="Text001" runat="server" />
  <asp:Label ID="Label106" runat="server" />
  <asp:Label ID="Label107" runat="server" />
  <asp:Label ID="Label108" runat="server" />
  <asp:TextBox ID="H0121" runat="server" />
  <asp:TextBox ID="H0122" runat="server" />
  <asp:Label ID="H0121MK" runat="server" />
  <asp:Label ID="Label112" runat="server" />
  <asp:Label ID="Label113" runat="server" />
  <asp:Label ID="Label114" runat="server" />
  <asp:Label ID="Label115" runat="server" />
  <asp:Label ID="Text002" runat="server" />
  <asp:Label ID="Label117" runat="server" />
  <asp:Label ID="Label118" runat="server" />
  <asp:Label ID="Label119" runat="server" />
  <asp:TextBox ID="H0131" runat="server" />
  <asp:TextBox ID="H0132" runat="server" />
  <asp:Label ID="Label122" runat="server" />
  <asp:Label ID="Label123" runat="server" />
  <asp:Label ID="Label124" runat="server" />
  <asp:Label ID="Label125" runat="server" />
  <asp:Label ID="Label126" runat="server" />
  <asp:Label ID="Label127" runat="server" />
  <asp:Label ID="Label128" runat="server" />
  <asp:Label ID="Label129" runat="server" />
  <asp:Label ID="Label130" runat="server" />
  <asp:TextBox ID="H0301" runat="server" />
  <asp:TextBox ID="H0302" runat="server" />
  <asp:Label ID="H0301MK" runat="server" />
  <asp:Label ID="Label134" runat="server" />
  <asp:Label ID="Label135" runat="server" />
  <asp:Label ID="Label136" runat="server" />
  <asp:Label ID="Label137" runat="server" />
  <asp:Button ID="登録ボタン" runat="server" Text="登録" />
  <asp:Button ID="ﾁｪｯｸボタン" runat="server" Text="ﾁｪｯｸ" />
  <asp:Button ID="仕様ボタン" runat="server" Text="仕様" />
  <asp:Button ID="戻るボタン" runat="server" Text="戻る" />
  <asp:Label ID="TCD" runat="server" />
  <asp:Label ID="TNM" runat="server" />
  <asp:Label ID="HCD" runat="server" />
  <asp:Label ID="HNM" runat="server" />
  <asp:Label ID="Label148" runat="server" />
  <asp:Label ID="Label149" runat="server" />
</form>
</body>
</html>
