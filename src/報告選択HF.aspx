<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="報告選択HF.aspx.vb" Inherits="SELNETIX.報告選択HF" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>報告選択HF</title>
  <script type="text/javascript">
    // The server leaves a message in MSG_STR and sets MSG_KBN to 1.
    window.addEventListener('load', function () {
      var k = document.getElementById('MSG_KBN'), s = document.getElementById('MSG_STR');
      if (k && k.value == '1') { k.value = ''; alert(s.value); s.value = ''; }
    });
  </script>
</head>
<body id="bodyid" runat="server">
<form id="form1" runat="server" defaultbutton="ButtonDefault">
  <asp:Button ID="ButtonDefault" runat="server" OnClientClick="return false;" style="display:none" />
  <asp:Label ID="Label1" runat="server" />
  <asp:Label ID="Label2" runat="server" />
  <asp:Label ID="Label3" runat="server" />
  <asp:Label ID="Label4" runat="server" />
  <asp:Label ID="Label5" runat="server" />
  <asp:Label ID="Label6" runat="server" />
  <asp:Label ID="Label7" runat="server" />
  <asp:Label ID="Label8" runat="server" />
  <asp:Label ID="Label9" runat="server" />
  <asp:Label ID="Label10" runat="server" />
  <asp:Label ID="Label11" runat="server" />
  <asp:Label ID="Label12" runat="server" />
  <asp:Label ID="Label13" runat="server" />
  <asp:Label ID="Label14" runat="server" />
  <asp:Label ID="Label15" runat="server" />
  <asp:ScriptManager ID="ScriptManager1" runat="server" EnablePartialRendering="false" />
  <asp:UpdatePanel ID="UpdatePanel1" runat="server">
    <ContentTemplate>
      <asp:Label ID="Label348" runat="server" />
      <asp:Label ID="TCD" runat="server" />
      <asp:Label ID="Label349" runat="server" />
      <asp:Label ID="TNM" runat="server" />
      <asp:CheckBox ID="H_FPD101" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV101" runat="server" />
      <asp:TextBox ID="印刷F101" runat="server" />
      <asp:TextBox ID="HCD101" runat="server" />
      <asp:TextBox ID="HNM101" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD102" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV102" runat="server" />
      <asp:TextBox ID="印刷F102" runat="server" />
      <asp:TextBox ID="HCD102" runat="server" />
      <asp:TextBox ID="HNM102" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD103" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV103" runat="server" />
      <asp:TextBox ID="印刷F103" runat="server" />
      <asp:TextBox ID="HCD103" runat="server" />
      <asp:TextBox ID="HNM103" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD104" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV104" runat="server" />
      <asp:TextBox ID="印刷F104" runat="server" />
      <asp:TextBox ID="HCD104" runat="server" />
      <asp:TextBox ID="HNM104" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD105" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV105" runat="server" />
      <asp:TextBox ID="印刷F105" runat="server" />
      <asp:TextBox ID="HCD105" runat="server" />
      <asp:TextBox ID="HNM105" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD106" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV106" runat="server" />
      <asp:TextBox ID="印刷F106" runat="server" />
      <asp:TextBox ID="HCD106" runat="server" />
      <asp:TextBox ID="HNM106" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD107" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV107" runat="server" />
      <asp:TextBox ID="印刷F107" runat="server" />
      <asp:TextBox ID="HCD107" runat="server" />
      <asp:TextBox ID="HNM107" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD108" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV108" runat="server" />
      <asp:TextBox ID="印刷F108" runat="server" />
      <asp:TextBox ID="HCD108" runat="server" />
      <asp:TextBox ID="HNM108" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD109" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV109" runat="server" />
      <asp:TextBox ID="印刷F109" runat="server" />
      <asp:TextBox ID="HCD109" runat="server" />
      <asp:TextBox ID="HNM109" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD110" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV110" runat="server" />
      <asp:TextBox ID="印刷F110" runat="server" />
      <asp:TextBox ID="HCD110" runat="server" />
      <asp:TextBox ID="HNM110" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD111" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV111" runat="server" />
      <asp:TextBox ID="印刷F111" runat="server" />
      <asp:TextBox ID="HCD111" runat="server" />
      <asp:TextBox ID="HNM111" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD112" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV112" runat="server" />
      <asp:TextBox ID="印刷F112" runat="server" />
      <asp:TextBox ID="HCD112" runat="server" />
      <asp:TextBox ID="HNM112" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD113" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV113" runat="server" />
      <asp:TextBox ID="印刷F113" runat="server" />
      <asp:TextBox ID="HCD113" runat="server" />
      <asp:TextBox ID="HNM113" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD114" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV114" runat="server" />
      <asp:TextBox ID="印刷F114" runat="server" />
      <asp:TextBox ID="HCD114" runat="server" />
      <asp:TextBox ID="HNM114" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD115" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV115" runat="server" />
      <asp:TextBox ID="印刷F115" runat="server" />
      <asp:TextBox ID="HCD115" runat="server" />
      <asp:TextBox ID="HNM115" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD116" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV116" runat="server" />
      <asp:TextBox ID="印刷F116" runat="server" />
      <asp:TextBox ID="HCD116" runat="server" />
      <asp:TextBox ID="HNM116" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD117" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV117" runat="server" />
      <asp:TextBox ID="印刷F117" runat="server" />
      <asp:TextBox ID="HCD117" runat="server" />
      <asp:TextBox ID="HNM117" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD118" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV118" runat="server" />
      <asp:TextBox ID="印刷F118" runat="server" />
      <asp:TextBox ID="HCD118" runat="server" />
      <asp:TextBox ID="HNM118" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD119" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV119" runat="server" />
      <asp:TextBox ID="印刷F119" runat="server" />
      <asp:TextBox ID="HCD119" runat="server" />
      <asp:TextBox ID="HNM119" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD120" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV120" runat="server" />
      <asp:TextBox ID="印刷F120" runat="server" />
      <asp:TextBox ID="HCD120" runat="server" />
      <asp:TextBox ID="HNM120" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD121" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV121" runat="server" />
      <asp:TextBox ID="印刷F121" runat="server" />
      <asp:TextBox ID="HCD121" runat="server" />
      <asp:TextBox ID="HNM121" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD122" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV122" runat="server" />
      <asp:TextBox ID="印刷F122" runat="server" />
      <asp:TextBox ID="HCD122" runat="server" />
      <asp:TextBox ID="HNM122" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD201" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV201" runat="server" />
      <asp:TextBox ID="印刷F201" runat="server" />
      <asp:TextBox ID="HCD201" runat="server" />
      <asp:TextBox ID="HNM201" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD202" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV202" runat="server" />
      <asp:TextBox ID="印刷F202" runat="server" />
      <asp:TextBox ID="HCD202" runat="server" />
      <asp:TextBox ID="HNM202" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD203" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV203" runat="server" />
      <asp:TextBox ID="印刷F203" runat="server" />
      <asp:TextBox ID="HCD203" runat="server" />
      <asp:TextBox ID="HNM203" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD204" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV204" runat="server" />
      <asp:TextBox ID="印刷F204" runat="server" />
      <asp:TextBox ID="HCD204" runat="server" />
      <asp:TextBox ID="HNM204" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD205" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV205" runat="server" />
      <asp:TextBox ID="印刷F205" runat="server" />
      <asp:TextBox ID="HCD205" runat="server" />
      <asp:TextBox ID="HNM205" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD206" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV206" runat="server" />
      <asp:TextBox ID="印刷F206" runat="server" />
      <asp:TextBox ID="HCD206" runat="server" />
      <asp:TextBox ID="HNM206" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD207" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV207" runat="server" />
      <asp:TextBox ID="印刷F207" runat="server" />
      <asp:TextBox ID="HCD207" runat="server" />
      <asp:TextBox ID="HNM207" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD208" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV208" runat="server" />
      <asp:TextBox ID="印刷F208" runat="server" />
      <asp:TextBox ID="HCD208" runat="server" />
      <asp:TextBox ID="HNM208" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD209" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV209" runat="server" />
      <asp:TextBox ID="印刷F209" runat="server" />
      <asp:TextBox ID="HCD209" runat="server" />
      <asp:TextBox ID="HNM209" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD210" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV210" runat="server" />
      <asp:TextBox ID="印刷F210" runat="server" />
      <asp:TextBox ID="HCD210" runat="server" />
      <asp:TextBox ID="HNM210" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD211" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV211" runat="server" />
      <asp:TextBox ID="印刷F211" runat="server" />
      <asp:TextBox ID="HCD211" runat="server" />
      <asp:TextBox ID="HNM211" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD212" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV212" runat="server" />
      <asp:TextBox ID="印刷F212" runat="server" />
      <asp:TextBox ID="HCD212" runat="server" />
      <asp:TextBox ID="HNM212" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD213" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV213" runat="server" />
      <asp:TextBox ID="印刷F213" runat="server" />
      <asp:TextBox ID="HCD213" runat="server" />
      <asp:TextBox ID="HNM213" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD214" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV214" runat="server" />
      <asp:TextBox ID="印刷F214" runat="server" />
      <asp:TextBox ID="HCD214" runat="server" />
      <asp:TextBox ID="HNM214" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD215" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV215" runat="server" />
      <asp:TextBox ID="印刷F215" runat="server" />
      <asp:TextBox ID="HCD215" runat="server" />
      <asp:TextBox ID="HNM215" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD216" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV216" runat="server" />
      <asp:TextBox ID="印刷F216" runat="server" />
      <asp:TextBox ID="HCD216" runat="server" />
      <asp:TextBox ID="HNM216" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD217" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV217" runat="server" />
      <asp:TextBox ID="印刷F217" runat="server" />
      <asp:TextBox ID="HCD217" runat="server" />
      <asp:TextBox ID="HNM217" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD218" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV218" runat="server" />
      <asp:TextBox ID="印刷F218" runat="server" />
      <asp:TextBox ID="HCD218" runat="server" />
      <asp:TextBox ID="HNM218" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD219" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV219" runat="server" />
      <asp:TextBox ID="印刷F219" runat="server" />
      <asp:TextBox ID="HCD219" runat="server" />
      <asp:TextBox ID="HNM219" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD220" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV220" runat="server" />
      <asp:TextBox ID="印刷F220" runat="server" />
      <asp:TextBox ID="HCD220" runat="server" />
      <asp:TextBox ID="HNM220" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD221" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV221" runat="server" />
      <asp:TextBox ID="印刷F221" runat="server" />
      <asp:TextBox ID="HCD221" runat="server" />
      <asp:TextBox ID="HNM221" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD222" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV222" runat="server" />
      <asp:TextBox ID="印刷F222" runat="server" />
      <asp:TextBox ID="HCD222" runat="server" />
      <asp:TextBox ID="HNM222" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD301" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV301" runat="server" />
      <asp:TextBox ID="印刷F301" runat="server" />
      <asp:TextBox ID="HCD301" runat="server" />
      <asp:TextBox ID="HNM301" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD302" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV302" runat="server" />
      <asp:TextBox ID="印刷F302" runat="server" />
      <asp:TextBox ID="HCD302" runat="server" />
      <asp:TextBox ID="HNM302" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD303" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV303" runat="server" />
      <asp:TextBox ID="印刷F303" runat="server" />
      <asp:TextBox ID="HCD303" runat="server" />
      <asp:TextBox ID="HNM303" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD304" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV304" runat="server" />
      <asp:TextBox ID="印刷F304" runat="server" />
      <asp:TextBox ID="HCD304" runat="server" />
      <asp:TextBox ID="HNM304" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD305" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV305" runat="server" />
      <asp:TextBox ID="印刷F305" runat="server" />
      <asp:TextBox ID="HCD305" runat="server" />
      <asp:TextBox ID="HNM305" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD306" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV306" runat="server" />
      <asp:TextBox ID="印刷F306" runat="server" />
      <asp:TextBox ID="HCD306" runat="server" />
      <asp:TextBox ID="HNM306" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD307" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV307" runat="server" />
      <asp:TextBox ID="印刷F307" runat="server" />
      <asp:TextBox ID="HCD307" runat="server" />
      <asp:TextBox ID="HNM307" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD308" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV308" runat="server" />
      <asp:TextBox ID="印刷F308" runat="server" />
      <asp:TextBox ID="HCD308" runat="server" />
      <asp:TextBox ID="HNM308" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD309" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV309" runat="server" />
      <asp:TextBox ID="印刷F309" runat="server" />
      <asp:TextBox ID="HCD309" runat="server" />
      <asp:TextBox ID="HNM309" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD310" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV310" runat="server" />
      <asp:TextBox ID="印刷F310" runat="server" />
      <asp:TextBox ID="HCD310" runat="server" />
      <asp:TextBox ID="HNM310" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD311" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV311" runat="server" />
      <asp:TextBox ID="印刷F311" runat="server" />
      <asp:TextBox ID="HCD311" runat="server" />
      <asp:TextBox ID="HNM311" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD312" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV312" runat="server" />
      <asp:TextBox ID="印刷F312" runat="server" />
      <asp:TextBox ID="HCD312" runat="server" />
      <asp:TextBox ID="HNM312" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD313" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV313" runat="server" />
      <asp:TextBox ID="印刷F313" runat="server" />
      <asp:TextBox ID="HCD313" runat="server" />
      <asp:TextBox ID="HNM313" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD314" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV314" runat="server" />
      <asp:TextBox ID="印刷F314" runat="server" />
      <asp:TextBox ID="HCD314" runat="server" />
      <asp:TextBox ID="HNM314" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD315" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV315" runat="server" />
      <asp:TextBox ID="印刷F315" runat="server" />
      <asp:TextBox ID="HCD315" runat="server" />
      <asp:TextBox ID="HNM315" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD316" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV316" runat="server" />
      <asp:TextBox ID="印刷F316" runat="server" />
      <asp:TextBox ID="HCD316" runat="server" />
      <asp:TextBox ID="HNM316" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD317" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV317" runat="server" />
      <asp:TextBox ID="印刷F317" runat="server" />
      <asp:TextBox ID="HCD317" runat="server" />
      <asp:TextBox ID="HNM317" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD318" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV318" runat="server" />
      <asp:TextBox ID="印刷F318" runat="server" />
      <asp:TextBox ID="HCD318" runat="server" />
      <asp:TextBox ID="HNM318" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD319" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV319" runat="server" />
      <asp:TextBox ID="印刷F319" runat="server" />
      <asp:TextBox ID="HCD319" runat="server" />
      <asp:TextBox ID="HNM319" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD320" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV320" runat="server" />
      <asp:TextBox ID="印刷F320" runat="server" />
      <asp:TextBox ID="HCD320" runat="server" />
      <asp:TextBox ID="HNM320" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD321" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV321" runat="server" />
      <asp:TextBox ID="印刷F321" runat="server" />
      <asp:TextBox ID="HCD321" runat="server" />
      <asp:TextBox ID="HNM321" runat="server" />
      <br />
      <asp:CheckBox ID="H_FPD322" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="H_FPDV322" runat="server" />
      <asp:TextBox ID="印刷F322" runat="server" />
      <asp:TextBox ID="HCD322" runat="server" />
      <asp:TextBox ID="HNM322" runat="server" />
      <br />
      <asp:Button ID="実行ボタン" runat="server" Text="実行" />
      <asp:Button ID="前頁" runat="server" Text="前頁" />
      <asp:Button ID="次頁" runat="server" Text="次頁" />
      <asp:Button ID="中断ボタン" runat="server" Text="中断" />
    </ContentTemplate>
  </asp:UpdatePanel>
  <asp:HiddenField ID="NENDO" runat="server" />
  <asp:HiddenField ID="TCD_INI" runat="server" />
  <asp:HiddenField ID="NOW_PAGE" runat="server" />
  <asp:HiddenField ID="TOP_HCD" runat="server" />
  <asp:HiddenField ID="LAST_HCD" runat="server" />
  <asp:HiddenField ID="MSG_STR" runat="server" />
  <asp:HiddenField ID="MSG_KBN" runat="server" />
</form>
</body>
</html>
