<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HFDMENU1.aspx.vb" Inherits="SELNETIX.HFDMENU1" EnableEventValidation="false" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>HFDMENU1</title>
  <script type="text/javascript">
    // Hidden-field flow: the server leaves a message in MSG_STR/MSG_KBN and the next step in 処理.
    window.addEventListener('load', function () {
      var $ = function (id) { return document.getElementById(id); };
      var k = $('MSG_KBN'), s = $('MSG_STR'), p = $('処理');
      if (k && k.value == '1') { k.value = ''; alert(s.value); s.value = ''; }
      if (!p) return;
      if (p.value == 'ダウンロード') {
        $('Button3').click();
        p.value = '';
      } else if (['出力処理', '読込処理', '読込後処理'].indexOf(p.value) >= 0) {
        var b = $('実行中_backgroundElement'), d = $('実行中Dialog');
        if (b) b.style.display = 'block';
        if (d) d.style.display = 'block';
        $('Button3').click();
      }
    });
  </script>
</head>
<body id="bodyid" runat="server">
<form id="form1" runat="server">
  <asp:Label ID="Label1" runat="server" />
  <asp:Label ID="lbl報告" runat="server" />
  <asp:Label ID="Label5" runat="server" />
  <asp:Label ID="年度" runat="server" />
  <asp:Label ID="Label6" runat="server" />
  <asp:Label ID="TCD" runat="server" />
  <asp:TextBox ID="TNAME" runat="server" />
  <asp:ScriptManager ID="ScriptManager1" runat="server" EnablePartialRendering="false" />
  <asp:UpdatePanel ID="UpdatePanel1" runat="server">
    <ContentTemplate>
      <asp:Label ID="Label20" runat="server" />
      <asp:FileUpload ID="FileUp市" runat="server" />
      <asp:FileUpload ID="FileUp県" runat="server" multiple="multiple" />
    </ContentTemplate>
  </asp:UpdatePanel>
  <asp:UpdatePanel ID="UpdatePanel3" runat="server">
    <ContentTemplate>
      <asp:Label ID="Label9" runat="server" />
      <asp:Label ID="HCD" runat="server" />
      <asp:TextBox ID="HNAME" runat="server" />
      <asp:Label ID="Label12" runat="server" />
      <asp:CheckBox ID="圧縮ファイル" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="ﾈｯﾄﾜｰｸ報告" runat="server" AutoPostBack="true" />
      <asp:Label ID="Label4" runat="server" />
      <asp:Label ID="Label7" runat="server" />
      <asp:Label ID="処理1" runat="server" />
      <asp:Label ID="Label13" runat="server" />
      <asp:RadioButton ID="入出1" runat="server" GroupName="入出G" Text="入出1" AutoPostBack="true" />
      <asp:RadioButton ID="入出2" runat="server" GroupName="入出G" Text="入出2" AutoPostBack="true" />
      <asp:Label ID="Label26" runat="server" />
      <asp:RadioButton ID="種別1" runat="server" GroupName="種別G" Text="種別1" />
      <asp:RadioButton ID="種別2" runat="server" GroupName="種別G" Text="種別2" />
      <asp:Label ID="Label37" runat="server" />
      <asp:RadioButton ID="出力先1" runat="server" GroupName="出力先G" Text="出力先1" />
      <asp:RadioButton ID="出力先2" runat="server" GroupName="出力先G" Text="出力先2" />
      <asp:Button ID="事業月報保険者" runat="server" Text="事業月報保険者" />
      <asp:Button ID="報告ボタン" runat="server" Text="報告" />
      <asp:Button ID="条件ボタン" runat="server" Text="条件" />
      <asp:Button ID="終了" runat="server" Text="終了" />
    </ContentTemplate>
  </asp:UpdatePanel>
  <asp:UpdatePanel ID="UpdatePanel2" runat="server">
    <ContentTemplate>
      <asp:Button ID="DummyButton" runat="server" style="display:none" />
      <ajaxToolkit:ModalPopupExtender ID="YesNo" runat="server" TargetControlID="DummyButton" PopupControlID="pnlYesNo" OkControlID="btnYes" CancelControlID="btnNo" OnOkScript="document.getElementById('Button4').click()" OnCancelScript="document.getElementById('Button5').click()" />
      <ajaxToolkit:ModalPopupExtender ID="実行中" runat="server" TargetControlID="DummyButton" PopupControlID="実行中Dialog" />
      <asp:Panel ID="pnlYesNo" runat="server" BackColor="White" BorderStyle="Solid" BorderWidth="1px">
        <asp:Panel ID="pnlY" runat="server">
          <asp:Panel ID="Panel6" runat="server">
            <asp:Label ID="Label14" runat="server" />
          </asp:Panel>
        </asp:Panel>
        <asp:Panel ID="Panel8" runat="server">
          <asp:Label ID="YesNoMes" runat="server" />
        </asp:Panel>
        <asp:Button ID="btnYes" runat="server" Text="はい" />
        <asp:Button ID="btnNo" runat="server" Text="いいえ" />
      </asp:Panel>
      <asp:Panel ID="実行中Dialog" runat="server" BackColor="White" BorderStyle="Solid" BorderWidth="1px">
        <asp:Panel ID="panel99" runat="server">
          <asp:Image ID="Image2" runat="server" AlternateText="処理中" />
          処理中です。しばらくお待ちください。
        </asp:Panel>
      </asp:Panel>
    </ContentTemplate>
  </asp:UpdatePanel>
  <asp:Button ID="Button3" runat="server" style="display:none" />
  <asp:Button ID="Button4" runat="server" style="display:none" />
  <asp:Button ID="Button5" runat="server" style="display:none" />
  <asp:HiddenField ID="userid" runat="server" />
  <asp:HiddenField ID="menu" runat="server" />
  <asp:HiddenField ID="年度_SV" runat="server" />
  <asp:HiddenField ID="TCD_SV" runat="server" />
  <asp:HiddenField ID="HCD_SV" runat="server" />
  <asp:HiddenField ID="HNM_SV" runat="server" />
  <asp:HiddenField ID="opt2" runat="server" />
  <asp:HiddenField ID="opt3" runat="server" />
  <asp:HiddenField ID="運用" runat="server" />
  <asp:HiddenField ID="DWNAME" runat="server" />
  <asp:HiddenField ID="DWPATH" runat="server" />
  <asp:HiddenField ID="処理" runat="server" />
  <asp:HiddenField ID="YES処理" runat="server" />
  <asp:HiddenField ID="NO処理" runat="server" />
  <asp:HiddenField ID="upPATH" runat="server" />
  <asp:HiddenField ID="upNAME" runat="server" />
  <asp:HiddenField ID="ﾈｯﾄ選択" runat="server" />
  <asp:HiddenField ID="NETWORK" runat="server" />
  <asp:HiddenField ID="NETREPORT" runat="server" />
  <asp:HiddenField ID="MSG_STR" runat="server" />
  <asp:HiddenField ID="MSG_KBN" runat="server" />
</form>
</body>
</html>
