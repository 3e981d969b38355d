<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="NET読選.aspx.vb" Inherits="SELNETIX.NET読選" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>NET読選</title>
  <script type="text/javascript">
    // The server leaves a message in MSG_STR and sets MSG_KBN to 1.
    window.addEventListener('load', function () {
      var k = document.getElementById('MSG_KBN'), s = document.getElementById('MSG_STR');
      if (k && k.value == '1') { k.value = ''; alert(s.value); s.value = ''; }
    });
  </script>
</head>
<body id="bodyid" runat="server">
<form id="form1" runat="server">
  <%-- Mono 6.8 misses base members whose names hold full-width letters (読込Ｆ...): their Handles never fire, so OnCheckedChanged wires the handlers here. --%>
  <asp:Label ID="Label1" runat="server" />
  <asp:Label ID="Label2" runat="server" />
  <asp:Label ID="Label3" runat="server" />
  <asp:Label ID="Label4" runat="server" />
  <asp:Label ID="Label5" runat="server" />
  <asp:Label ID="Label6" runat="server" />
  <asp:Label ID="Label7" runat="server" />
  <asp:Label ID="Label9" runat="server" />
  <asp:Label ID="Label10" runat="server" />
  <asp:Label ID="Label11" runat="server" />
  <asp:Label ID="Label12" runat="server" />
  <asp:Label ID="Label14" runat="server" />
  <asp:Label ID="Label15" runat="server" />
  <asp:ScriptManager ID="ScriptManager1" runat="server" EnablePartialRendering="false" />
  <asp:UpdatePanel ID="UpdatePanel1" runat="server">
    <ContentTemplate>
      <asp:Label ID="TCD" runat="server" />
      <asp:Label ID="TNM" runat="server" />
      <asp:Label ID="Label302" runat="server" />
      <asp:Label ID="Label303" runat="server" />
      <asp:CheckBox ID="読込Ｆ101" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ101_CheckedChanged" />
      <asp:TextBox ID="SELNM101" runat="server" />
      <asp:TextBox ID="HCD101" runat="server" />
      <asp:TextBox ID="HNAME101" runat="server" />
      <asp:TextBox ID="存在有無101" runat="server" />
      <asp:TextBox ID="圧縮有無101" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ102" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ102_CheckedChanged" />
      <asp:TextBox ID="SELNM102" runat="server" />
      <asp:TextBox ID="HCD102" runat="server" />
      <asp:TextBox ID="HNAME102" runat="server" />
      <asp:TextBox ID="存在有無102" runat="server" />
      <asp:TextBox ID="圧縮有無102" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ103" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ103_CheckedChanged" />
      <asp:TextBox ID="SELNM103" runat="server" />
      <asp:TextBox ID="HCD103" runat="server" />
      <asp:TextBox ID="HNAME103" runat="server" />
      <asp:TextBox ID="存在有無103" runat="server" />
      <asp:TextBox ID="圧縮有無103" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ104" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ104_CheckedChanged" />
      <asp:TextBox ID="SELNM104" runat="server" />
      <asp:TextBox ID="HCD104" runat="server" />
      <asp:TextBox ID="HNAME104" runat="server" />
      <asp:TextBox ID="存在有無104" runat="server" />
      <asp:TextBox ID="圧縮有無104" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ105" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ105_CheckedChanged" />
      <asp:TextBox ID="SELNM105" runat="server" />
      <asp:TextBox ID="HCD105" runat="server" />
      <asp:TextBox ID="HNAME105" runat="server" />
      <asp:TextBox ID="存在有無105" runat="server" />
      <asp:TextBox ID="圧縮有無105" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ106" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ106_CheckedChanged" />
      <asp:TextBox ID="SELNM106" runat="server" />
      <asp:TextBox ID="HCD106" runat="server" />
      <asp:TextBox ID="HNAME106" runat="server" />
      <asp:TextBox ID="存在有無106" runat="server" />
      <asp:TextBox ID="圧縮有無106" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ107" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ107_CheckedChanged" />
      <asp:TextBox ID="SELNM107" runat="server" />
      <asp:TextBox ID="HCD107" runat="server" />
      <asp:TextBox ID="HNAME107" runat="server" />
      <asp:TextBox ID="存在有無107" runat="server" />
      <asp:TextBox ID="圧縮有無107" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ108" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ108_CheckedChanged" />
      <asp:TextBox ID="SELNM108" runat="server" />
      <asp:TextBox ID="HCD108" runat="server" />
      <asp:TextBox ID="HNAME108" runat="server" />
      <asp:TextBox ID="存在有無108" runat="server" />
      <asp:TextBox ID="圧縮有無108" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ109" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ109_CheckedChanged" />
      <asp:TextBox ID="SELNM109" runat="server" />
      <asp:TextBox ID="HCD109" runat="server" />
      <asp:TextBox ID="HNAME109" runat="server" />
      <asp:TextBox ID="存在有無109" runat="server" />
      <asp:TextBox ID="圧縮有無109" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ110" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ110_CheckedChanged" />
      <asp:TextBox ID="SELNM110" runat="server" />
      <asp:TextBox ID="HCD110" runat="server" />
      <asp:TextBox ID="HNAME110" runat="server" />
      <asp:TextBox ID="存在有無110" runat="server" />
      <asp:TextBox ID="圧縮有無110" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ111" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ111_CheckedChanged" />
      <asp:TextBox ID="SELNM111" runat="server" />
      <asp:TextBox ID="HCD111" runat="server" />
      <asp:TextBox ID="HNAME111" runat="server" />
      <asp:TextBox ID="存在有無111" runat="server" />
      <asp:TextBox ID="圧縮有無111" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ112" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ112_CheckedChanged" />
      <asp:TextBox ID="SELNM112" runat="server" />
      <asp:TextBox ID="HCD112" runat="server" />
      <asp:TextBox ID="HNAME112" runat="server" />
      <asp:TextBox ID="存在有無112" runat="server" />
      <asp:TextBox ID="圧縮有無112" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ113" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ113_CheckedChanged" />
      <asp:TextBox ID="SELNM113" runat="server" />
      <asp:TextBox ID="HCD113" runat="server" />
      <asp:TextBox ID="HNAME113" runat="server" />
      <asp:TextBox ID="存在有無113" runat="server" />
      <asp:TextBox ID="圧縮有無113" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ114" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ114_CheckedChanged" />
      <asp:TextBox ID="SELNM114" runat="server" />
      <asp:TextBox ID="HCD114" runat="server" />
      <asp:TextBox ID="HNAME114" runat="server" />
      <asp:TextBox ID="存在有無114" runat="server" />
      <asp:TextBox ID="圧縮有無114" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ115" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ115_CheckedChanged" />
      <asp:TextBox ID="SELNM115" runat="server" />
      <asp:TextBox ID="HCD115" runat="server" />
      <asp:TextBox ID="HNAME115" runat="server" />
      <asp:TextBox ID="存在有無115" runat="server" />
      <asp:TextBox ID="圧縮有無115" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ116" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ116_CheckedChanged" />
      <asp:TextBox ID="SELNM116" runat="server" />
      <asp:TextBox ID="HCD116" runat="server" />
      <asp:TextBox ID="HNAME116" runat="server" />
      <asp:TextBox ID="存在有無116" runat="server" />
      <asp:TextBox ID="圧縮有無116" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ117" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ117_CheckedChanged" />
      <asp:TextBox ID="SELNM117" runat="server" />
      <asp:TextBox ID="HCD117" runat="server" />
      <asp:TextBox ID="HNAME117" runat="server" />
      <asp:TextBox ID="存在有無117" runat="server" />
      <asp:TextBox ID="圧縮有無117" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ118" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ118_CheckedChanged" />
      <asp:TextBox ID="SELNM118" runat="server" />
      <asp:TextBox ID="HCD118" runat="server" />
      <asp:TextBox ID="HNAME118" runat="server" />
      <asp:TextBox ID="存在有無118" runat="server" />
      <asp:TextBox ID="圧縮有無118" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ119" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ119_CheckedChanged" />
      <asp:TextBox ID="SELNM119" runat="server" />
      <asp:TextBox ID="HCD119" runat="server" />
      <asp:TextBox ID="HNAME119" runat="server" />
      <asp:TextBox ID="存在有無119" runat="server" />
      <asp:TextBox ID="圧縮有無119" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ120" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ120_CheckedChanged" />
      <asp:TextBox ID="SELNM120" runat="server" />
      <asp:TextBox ID="HCD120" runat="server" />
      <asp:TextBox ID="HNAME120" runat="server" />
      <asp:TextBox ID="存在有無120" runat="server" />
      <asp:TextBox ID="圧縮有無120" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ201" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ201_CheckedChanged" />
      <asp:TextBox ID="SELNM201" runat="server" />
      <asp:TextBox ID="HCD201" runat="server" />
      <asp:TextBox ID="HNAME201" runat="server" />
      <asp:TextBox ID="存在有無201" runat="server" />
      <asp:TextBox ID="圧縮有無201" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ202" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ202_CheckedChanged" />
      <asp:TextBox ID="SELNM202" runat="server" />
      <asp:TextBox ID="HCD202" runat="server" />
      <asp:TextBox ID="HNAME202" runat="server" />
      <asp:TextBox ID="存在有無202" runat="server" />
      <asp:TextBox ID="圧縮有無202" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ203" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ203_CheckedChanged" />
      <asp:TextBox ID="SELNM203" runat="server" />
      <asp:TextBox ID="HCD203" runat="server" />
      <asp:TextBox ID="HNAME203" runat="server" />
      <asp:TextBox ID="存在有無203" runat="server" />
      <asp:TextBox ID="圧縮有無203" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ204" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ204_CheckedChanged" />
      <asp:TextBox ID="SELNM204" runat="server" />
      <asp:TextBox ID="HCD204" runat="server" />
      <asp:TextBox ID="HNAME204" runat="server" />
      <asp:TextBox ID="存在有無204" runat="server" />
      <asp:TextBox ID="圧縮有無204" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ205" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ205_CheckedChanged" />
      <asp:TextBox ID="SELNM205" runat="server" />
      <asp:TextBox ID="HCD205" runat="server" />
      <asp:TextBox ID="HNAME205" runat="server" />
      <asp:TextBox ID="存在有無205" runat="server" />
      <asp:TextBox ID="圧縮有無205" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ206" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ206_CheckedChanged" />
      <asp:TextBox ID="SELNM206" runat="server" />
      <asp:TextBox ID="HCD206" runat="server" />
      <asp:TextBox ID="HNAME206" runat="server" />
      <asp:TextBox ID="存在有無206" runat="server" />
      <asp:TextBox ID="圧縮有無206" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ207" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ207_CheckedChanged" />
      <asp:TextBox ID="SELNM207" runat="server" />
      <asp:TextBox ID="HCD207" runat="server" />
      <asp:TextBox ID="HNAME207" runat="server" />
      <asp:TextBox ID="存在有無207" runat="server" />
      <asp:TextBox ID="圧縮有無207" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ208" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ208_CheckedChanged" />
      <asp:TextBox ID="SELNM208" runat="server" />
      <asp:TextBox ID="HCD208" runat="server" />
      <asp:TextBox ID="HNAME208" runat="server" />
      <asp:TextBox ID="存在有無208" runat="server" />
      <asp:TextBox ID="圧縮有無208" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ209" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ209_CheckedChanged" />
      <asp:TextBox ID="SELNM209" runat="server" />
      <asp:TextBox ID="HCD209" runat="server" />
      <asp:TextBox ID="HNAME209" runat="server" />
      <asp:TextBox ID="存在有無209" runat="server" />
      <asp:TextBox ID="圧縮有無209" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ210" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ210_CheckedChanged" />
      <asp:TextBox ID="SELNM210" runat="server" />
      <asp:TextBox ID="HCD210" runat="server" />
      <asp:TextBox ID="HNAME210" runat="server" />
      <asp:TextBox ID="存在有無210" runat="server" />
      <asp:TextBox ID="圧縮有無210" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ211" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ211_CheckedChanged" />
      <asp:TextBox ID="SELNM211" runat="server" />
      <asp:TextBox ID="HCD211" runat="server" />
      <asp:TextBox ID="HNAME211" runat="server" />
      <asp:TextBox ID="存在有無211" runat="server" />
      <asp:TextBox ID="圧縮有無211" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ212" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ212_CheckedChanged" />
      <asp:TextBox ID="SELNM212" runat="server" />
      <asp:TextBox ID="HCD212" runat="server" />
      <asp:TextBox ID="HNAME212" runat="server" />
      <asp:TextBox ID="存在有無212" runat="server" />
      <asp:TextBox ID="圧縮有無212" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ213" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ213_CheckedChanged" />
      <asp:TextBox ID="SELNM213" runat="server" />
      <asp:TextBox ID="HCD213" runat="server" />
      <asp:TextBox ID="HNAME213" runat="server" />
      <asp:TextBox ID="存在有無213" runat="server" />
      <asp:TextBox ID="圧縮有無213" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ214" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ214_CheckedChanged" />
      <asp:TextBox ID="SELNM214" runat="server" />
      <asp:TextBox ID="HCD214" runat="server" />
      <asp:TextBox ID="HNAME214" runat="server" />
      <asp:TextBox ID="存在有無214" runat="server" />
      <asp:TextBox ID="圧縮有無214" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ215" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ215_CheckedChanged" />
      <asp:TextBox ID="SELNM215" runat="server" />
      <asp:TextBox ID="HCD215" runat="server" />
      <asp:TextBox ID="HNAME215" runat="server" />
      <asp:TextBox ID="存在有無215" runat="server" />
      <asp:TextBox ID="圧縮有無215" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ216" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ216_CheckedChanged" />
      <asp:TextBox ID="SELNM216" runat="server" />
      <asp:TextBox ID="HCD216" runat="server" />
      <asp:TextBox ID="HNAME216" runat="server" />
      <asp:TextBox ID="存在有無216" runat="server" />
      <asp:TextBox ID="圧縮有無216" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ217" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ217_CheckedChanged" />
      <asp:TextBox ID="SELNM217" runat="server" />
      <asp:TextBox ID="HCD217" runat="server" />
      <asp:TextBox ID="HNAME217" runat="server" />
      <asp:TextBox ID="存在有無217" runat="server" />
      <asp:TextBox ID="圧縮有無217" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ218" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ218_CheckedChanged" />
      <asp:TextBox ID="SELNM218" runat="server" />
      <asp:TextBox ID="HCD218" runat="server" />
      <asp:TextBox ID="HNAME218" runat="server" />
      <asp:TextBox ID="存在有無218" runat="server" />
      <asp:TextBox ID="圧縮有無218" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ219" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ219_CheckedChanged" />
      <asp:TextBox ID="SELNM219" runat="server" />
      <asp:TextBox ID="HCD219" runat="server" />
      <asp:TextBox ID="HNAME219" runat="server" />
      <asp:TextBox ID="存在有無219" runat="server" />
      <asp:TextBox ID="圧縮有無219" runat="server" />
      <br />
      <asp:CheckBox ID="読込Ｆ220" runat="server" AutoPostBack="true" OnCheckedChanged="読込Ｆ220_CheckedChanged" />
      <asp:TextBox ID="SELNM220" runat="server" />
      <asp:TextBox ID="HCD220" runat="server" />
      <asp:TextBox ID="HNAME220" runat="server" />
      <asp:TextBox ID="存在有無220" runat="server" />
      <asp:TextBox ID="圧縮有無220" runat="server" />
      <br />
      <asp:Button ID="実行ボタン" runat="server" Text="実行" />
      <asp:Button ID="前頁ボタン" runat="server" Text="前頁" />
      <asp:Button ID="次頁ボタン" runat="server" Text="次頁" />
      <asp:Button ID="全選択" runat="server" Text="全選択" />
      <asp:Button ID="全解除" runat="server" Text="全解除" />
      <asp:Button ID="中断ボタン" runat="server" Text="中断" />
    </ContentTemplate>
  </asp:UpdatePanel>
  <asp:HiddenField ID="userid" runat="server" />
  <asp:HiddenField ID="NENDO" runat="server" />
  <asp:HiddenField ID="TCD_INI" runat="server" />
  <asp:HiddenField ID="運用" runat="server" />
  <asp:HiddenField ID="NOW_PAGE" runat="server" />
  <asp:HiddenField ID="TOP_HCD" runat="server" />
  <asp:HiddenField ID="LAST_HCD" runat="server" />
  <asp:HiddenField ID="MSG_STR" runat="server" />
  <asp:HiddenField ID="MSG_KBN" runat="server" />
</form>
</body>
</html>
