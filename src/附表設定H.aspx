<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="附表設定H.aspx.vb" Inherits="SELNETIX.附表設定H" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>附表設定H</title>
</head>
<body>
<form id="form1" runat="server" defaultbutton="ButtonDefault">
  <asp:Button ID="ButtonDefault" runat="server" OnClientClick="return false;" style="display:none" />
  <asp:Label ID="Label1" runat="server" />
  <asp:Label ID="Label5" runat="server" />
  <asp:Label ID="Label6" runat="server" />
  <asp:Label ID="Label9" runat="server" />
  <asp:TextBox ID="NENDO" runat="server" />
  <asp:TextBox ID="TCD" runat="server" />
  <asp:TextBox ID="TNM" runat="server" />
  <asp:TextBox ID="HCD" runat="server" />
  <asp:TextBox ID="HNM" runat="server" />
  <asp:Label ID="Label12" runat="server" />
  <asp:Label ID="Label14" runat="server" />
  <asp:Label ID="Label15" runat="server" />
  <asp:Label ID="Label16" runat="server" />
  <asp:Label ID="Label17" runat="server" />
  <asp:Label ID="Label18" runat="server" />
  <asp:Label ID="Label19" runat="server" />
  <asp:Label ID="Label20" runat="server" />
  <asp:Label ID="Label21" runat="server" />
  <asp:Label ID="行1_01" runat="server" />
  <asp:Label ID="行1_02" runat="server" />
  <asp:Label ID="行1_03" runat="server" />
  <asp:Label ID="行1_04" runat="server" />
  <asp:Label ID="行1_05" runat="server" />
  <asp:Label ID="行1_06" runat="server" />
  <asp:Label ID="行1_07" runat="server" />
  <asp:Label ID="行1_08" runat="server" />
  <asp:Label ID="行1_09" runat="server" />
  <asp:Label ID="行1_10" runat="server" />
  <asp:Label ID="行1_11" runat="server" />
  <asp:Label ID="行1_12" runat="server" />
  <asp:Label ID="行1_13" runat="server" />
  <asp:Label ID="行1_14" runat="server" />
  <asp:Label ID="行1_15" runat="server" />
  <asp:Label ID="行2_01" runat="server" />
  <asp:Label ID="行2_02" runat="server" />
  <asp:Label ID="行2_03" runat="server" />
  <asp:Label ID="行2_04" runat="server" />
  <asp:Label ID="行2_05" runat="server" />
  <asp:Label ID="行2_06" runat="server" />
  <asp:Label ID="行2_07" runat="server" />
  <asp:Label ID="行2_08" runat="server" />
  <asp:Label ID="行2_09" runat="server" />
  <asp:Label ID="行2_10" runat="server" />
  <asp:Label ID="行2_11" runat="server" />
  <asp:Label ID="行2_12" runat="server" />
  <asp:Label ID="行2_13" runat="server" />
  <asp:Label ID="行2_14" runat="server" />
  <asp:Label ID="行2_15" runat="server" />
  <asp:Button ID="終了" runat="server" Text="終了" />
  <asp:ScriptManager ID="ScriptManager1" runat="server" EnablePartialRendering="false" />
  <asp:UpdatePanel ID="UpdatePanel1" runat="server">
    <ContentTemplate>
      <asp:DropDownList ID="様式名" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="被保区分" runat="server" />
      <asp:Label ID="備考" runat="server" />
      <asp:TextBox ID="事業名CD1_01" runat="server" />
      <asp:TextBox ID="事業名CD1_02" runat="server" />
      <asp:TextBox ID="事業名CD1_03" runat="server" />
      <asp:TextBox ID="事業名CD1_04" runat="server" />
      <asp:TextBox ID="事業名CD1_05" runat="server" />
      <asp:TextBox ID="事業名CD1_06" runat="server" />
      <asp:TextBox ID="事業名CD1_07" runat="server" />
      <asp:TextBox ID="事業名CD1_08" runat="server" />
      <asp:TextBox ID="事業名CD1_09" runat="server" />
      <asp:TextBox ID="事業名CD1_10" runat="server" />
      <asp:TextBox ID="事業名CD1_11" runat="server" />
      <asp:TextBox ID="事業名CD1_12" runat="server" />
      <asp:TextBox ID="事業名CD1_13" runat="server" />
      <asp:TextBox ID="事業名CD1_14" runat="server" />
      <asp:TextBox ID="事業名CD1_15" runat="server" />
      <asp:TextBox ID="事業名CD2_01" runat="server" />
      <asp:TextBox ID="事業名CD2_02" runat="server" />
      <asp:TextBox ID="事業名CD2_03" runat="server" />
      <asp:TextBox ID="事業名CD2_04" runat="server" />
      <asp:TextBox ID="事業名CD2_05" runat="server" />
      <asp:TextBox ID="事業名CD2_06" runat="server" />
      <asp:TextBox ID="事業名CD2_07" runat="server" />
      <asp:TextBox ID="事業名CD2_08" runat="server" />
      <asp:TextBox ID="事業名CD2_09" runat="server" />
      <asp:TextBox ID="事業名CD2_10" runat="server" />
      <asp:TextBox ID="事業名CD2_11" runat="server" />
      <asp:TextBox ID="事業名CD2_12" runat="server" />
      <asp:TextBox ID="事業名CD2_13" runat="server" />
      <asp:TextBox ID="事業名CD2_14" runat="server" />
      <asp:TextBox ID="事業名CD2_15" runat="server" />
      <asp:TextBox ID="調整率CD1_01" runat="server" />
      <asp:TextBox ID="調整率CD1_02" runat="server" />
      <asp:TextBox ID="調整率CD1_03" runat="server" />
      <asp:TextBox ID="調整率CD1_04" runat="server" />
      <asp:TextBox ID="調整率CD1_05" runat="server" />
      <asp:TextBox ID="調整率CD1_06" runat="server" />
      <asp:TextBox ID="調整率CD1_07" runat="server" />
      <asp:TextBox ID="調整率CD1_08" runat="server" />
      <asp:TextBox ID="調整率CD1_09" runat="server" />
      <asp:TextBox ID="調整率CD1_10" runat="server" />
      <asp:TextBox ID="調整率CD1_11" runat="server" />
      <asp:TextBox ID="調整率CD1_12" runat="server" />
      <asp:TextBox ID="調整率CD1_13" runat="server" />
      <asp:TextBox ID="調整率CD1_14" runat="server" />
      <asp:TextBox ID="調整率CD1_15" runat="server" />
      <asp:TextBox ID="調整率CD2_01" runat="server" />
      <asp:TextBox ID="調整率CD2_02" runat="server" />
      <asp:TextBox ID="調整率CD2_03" runat="server" />
      <asp:TextBox ID="調整率CD2_04" runat="server" />
      <asp:TextBox ID="調整率CD2_05" runat="server" />
      <asp:TextBox ID="調整率CD2_06" runat="server" />
      <asp:TextBox ID="調整率CD2_07" runat="server" />
      <asp:TextBox ID="調整率CD2_08" runat="server" />
      <asp:TextBox ID="調整率CD2_09" runat="server" />
      <asp:TextBox ID="調整率CD2_10" runat="server" />
      <asp:TextBox ID="調整率CD2_11" runat="server" />
      <asp:TextBox ID="調整率CD2_12" runat="server" />
      <asp:TextBox ID="調整率CD2_13" runat="server" />
      <asp:TextBox ID="調整率CD2_14" runat="server" />
      <asp:TextBox ID="調整率CD2_15" runat="server" />
      <asp:DropDownList ID="事業名1_01" runat="server" />
      <asp:DropDownList ID="事業名1_02" runat="server" />
      <asp:DropDownList ID="事業名1_03" runat="server" />
      <asp:DropDownList ID="事業名1_04" runat="server" />
      <asp:DropDownList ID="事業名1_05" runat="server" />
      <asp:DropDownList ID="事業名1_06" runat="server" />
      <asp:DropDownList ID="事業名1_07" runat="server" />
      <asp:DropDownList ID="事業名1_08" runat="server" />
      <asp:DropDownList ID="事業名1_09" runat="server" />
      <asp:DropDownList ID="事業名1_10" runat="server" />
      <asp:DropDownList ID="事業名1_11" runat="server" />
      <asp:DropDownList ID="事業名1_12" runat="server" />
      <asp:DropDownList ID="事業名1_13" runat="server" />
      <asp:DropDownList ID="事業名1_14" runat="server" />
      <asp:DropDownList ID="事業名1_15" runat="server" />
      <asp:DropDownList ID="事業名2_01" runat="server" />
      <asp:DropDownList ID="事業名2_02" runat="server" />
      <asp:DropDownList ID="事業名2_03" runat="server" />
      <asp:DropDownList ID="事業名2_04" runat="server" />
      <asp:DropDownList ID="事業名2_05" runat="server" />
      <asp:DropDownList ID="事業名2_06" runat="server" />
      <asp:DropDownList ID="事業名2_07" runat="server" />
      <asp:DropDownList ID="事業名2_08" runat="server" />
      <asp:DropDownList ID="事業名2_09" runat="server" />
      <asp:DropDownList ID="事業名2_10" runat="server" />
      <asp:DropDownList ID="事業名2_11" runat="server" />
      <asp:DropDownList ID="事業名2_12" runat="server" />
      <asp:DropDownList ID="事業名2_13" runat="server" />
      <asp:DropDownList ID="事業名2_14" runat="server" />
      <asp:DropDownList ID="事業名2_15" runat="server" />
      <asp:DropDownList ID="調整率1_01" runat="server" />
      <asp:DropDownList ID="調整率1_02" runat="server" />
      <asp:DropDownList ID="調整率1_03" runat="server" />
      <asp:DropDownList ID="調整率1_04" runat="server" />
      <asp:DropDownList ID="調整率1_05" runat="server" />
      <asp:DropDownList ID="調整率1_06" runat="server" />
      <asp:DropDownList ID="調整率1_07" runat="server" />
      <asp:DropDownList ID="調整率1_08" runat="server" />
      <asp:DropDownList ID="調整率1_09" runat="server" />
      <asp:DropDownList ID="調整率1_10" runat="server" />
      <asp:DropDownList ID="調整率1_11" runat="server" />
      <asp:DropDownList ID="調整率1_12" runat="server" />
      <asp:DropDownList ID="調整率1_13" runat="server" />
      <asp:DropDownList ID="調整率1_14" runat="server" />
      <asp:DropDownList ID="調整率1_15" runat="server" />
      <asp:DropDownList ID="調整率2_01" runat="server" />
      <asp:DropDownList ID="調整率2_02" runat="server" />
      <asp:DropDownList ID="調整率2_03" runat="server" />
      <asp:DropDownList ID="調整率2_04" runat="server" />
      <asp:DropDownList ID="調整率2_05" runat="server" />
      <asp:DropDownList ID="調整率2_06" runat="server" />
      <asp:DropDownList ID="調整率2_07" runat="server" />
      <asp:DropDownList ID="調整率2_08" runat="server" />
      <asp:DropDownList ID="調整率2_09" runat="server" />
      <asp:DropDownList ID="調整率2_10" runat="server" />
      <asp:DropDownList ID="調整率2_11" runat="server" />
      <asp:DropDownList ID="調整率2_12" runat="server" />
      <asp:DropDownList ID="調整率2_13" runat="server" />
      <asp:DropDownList ID="調整率2_14" runat="server" />
      <asp:DropDownList ID="調整率2_15" runat="server" />
      <asp:Button ID="実行" runat="server" Text="実行" />
      <asp:Button ID="転記ボタン" runat="server" Text="転記" />
    </ContentTemplate>
  </asp:UpdatePanel>
</form>
</body>
</html>
