<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HMENU3.aspx.vb" Inherits="SELNETIX.HMENU3" EnableEventValidation="false" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>HMENU3</title>
</head>
<body>
<form id="form1" runat="server" defaultbutton="ButtonDefault">
  <asp:Button ID="ButtonDefault" runat="server" OnClientClick="return false;" style="display:none" />
  <asp:Label ID="Label1" runat="server" />
  <asp:Label ID="Label8" runat="server" />
  <asp:Label ID="Label9" runat="server" />
  <asp:TextBox ID="NENDO" runat="server" />
  <asp:TextBox ID="TCD" runat="server" />
  <asp:TextBox ID="TNM" runat="server" />
  <asp:Label ID="Label7" runat="server" />
  <asp:Label ID="Label11" runat="server" />
  <asp:Label ID="Label13" runat="server" />
  <asp:Label ID="Label14" runat="server" />
  <asp:Label ID="Label15" runat="server" />
  <asp:Label ID="留意1" runat="server" />
  <asp:Label ID="留意2" runat="server" />
  <asp:Button ID="ヘルプ" runat="server" Text="ヘルプ" />
  <asp:Button ID="データ出力" runat="server" Text="データ出力" />
  <asp:Button ID="保険者処理" runat="server" Text="保険者処理" />
  <asp:Button ID="進行状況確認" runat="server" Text="進行状況確認" />
  <asp:Button ID="終了" runat="server" Text="終了" />
  <asp:ScriptManager ID="ScriptManager1" runat="server" EnablePartialRendering="false" />
  <asp:UpdatePanel ID="UpdatePanel1" runat="server">
    <ContentTemplate>
      <asp:Label ID="ﾁｪｯｸ日時" runat="server" />
      <asp:Label ID="印刷日時" runat="server" />
      <asp:RadioButton ID="処理1" runat="server" GroupName="処理G" Text="処理1" AutoPostBack="true" Checked="true" />
      <asp:RadioButton ID="処理2" runat="server" GroupName="処理G" Text="処理2" AutoPostBack="true" />
      <asp:RadioButton ID="処理3" runat="server" GroupName="処理G" Text="処理3" AutoPostBack="true" />
      <asp:RadioButton ID="処理4" runat="server" GroupName="処理G" Text="処理4" AutoPostBack="true" />
      <asp:RadioButton ID="処理5" runat="server" GroupName="処理G" Text="処理5" AutoPostBack="true" />
      <asp:TextBox ID="状況1" runat="server" />
      <asp:TextBox ID="状況2" runat="server" />
      <asp:TextBox ID="状況3" runat="server" />
      <asp:TextBox ID="状況4" runat="server" />
      <asp:TextBox ID="状況5" runat="server" />
      <asp:TextBox ID="矢1" runat="server" />
      <asp:TextBox ID="矢2" runat="server" />
      <asp:TextBox ID="矢3" runat="server" />
      <asp:TextBox ID="矢4" runat="server" />
      <asp:Button ID="別0101" runat="server" Text="別0101" />
      <asp:Button ID="別0102" runat="server" Text="別0102" />
      <asp:Button ID="別0103" runat="server" Text="別0103" />
      <asp:Button ID="別0104" runat="server" Text="別0104" />
      <asp:Button ID="別0105" runat="server" Text="別0105" />
      <asp:Button ID="別0106" runat="server" Text="別0106" />
      <asp:Button ID="別0107" runat="server" Text="別0107" />
      <asp:Button ID="別0108" runat="server" Text="別0108" />
      <asp:Button ID="別0109" runat="server" Text="別0109" />
      <asp:Button ID="様06" runat="server" Text="様06" />
      <asp:Button ID="様0801" runat="server" Text="様0801" />
      <asp:Button ID="様0802" runat="server" Text="様0802" />
      <asp:Button ID="様0803" runat="server" Text="様0803" />
      <asp:Button ID="様0804" runat="server" Text="様0804" />
      <asp:Button ID="様070B" runat="server" Text="様070B" />
      <asp:Button ID="様10" runat="server" Text="様10" />
      <asp:Button ID="様11" runat="server" Text="様11" />
      <asp:Button ID="様01" runat="server" Text="様01" />
      <asp:Button ID="交0301" runat="server" Text="交0301" />
      <asp:Button ID="交0301B" runat="server" Text="交0301B" />
      <asp:CheckBox ID="SEL_001" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_002" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_003" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_004" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_005" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_006" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_007" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_008" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_009" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_010" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_011" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_012" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_013" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_014" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_015" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_016" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_017" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_018" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_019" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_020" runat="server" AutoPostBack="true" />
      <asp:Button ID="集計保険者" runat="server" Text="集計保険者" />
      <asp:Button ID="一括処理" runat="server" Text="一括処理" />
    </ContentTemplate>
  </asp:UpdatePanel>
</form>
</body>
</html>
