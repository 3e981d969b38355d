<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HMENU2.aspx.vb" Inherits="SELNETIX.HMENU2" EnableEventValidation="false" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>HMENU2</title>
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
      } else if (['出力処理'].indexOf(p.value) >= 0) {
        var b = $('実行中_backgroundElement'), d = $('実行中Dialog');
        if (b) b.style.display = 'block';
        if (d) d.style.display = 'block';
        $('Button3').click();
      }
    });
  </script>
</head>
<body>
<form id="form1" runat="server" defaultbutton="ButtonDefault">
  <asp:Button ID="ButtonDefault" runat="server" OnClientClick="return false;" style="display:none" />
  <asp:Label ID="Label2" runat="server" />
  <asp:Label ID="Label10" runat="server" />
  <asp:Label ID="Label11" runat="server" />
  <asp:Label ID="Label16" runat="server" />
  <asp:Label ID="Label9" runat="server" />
  <asp:Label ID="Label17" runat="server" />
  <asp:Label ID="Label19" runat="server" />
  <asp:Label ID="Label20" runat="server" />
  <asp:Label ID="Label21" runat="server" />
  <asp:Label ID="留意1" runat="server" />
  <asp:Label ID="留意2" runat="server" />
  <asp:TextBox ID="NENDO" runat="server" />
  <asp:TextBox ID="TCD" runat="server" />
  <asp:TextBox ID="TNM" runat="server" />
  <asp:Button ID="ヘルプ" runat="server" Text="ヘルプ" />
  <asp:Button ID="データ入出力" runat="server" Text="データ入出力" />
  <asp:Button ID="転記元確認" runat="server" Text="転記元確認" />
  <asp:Button ID="進行状況確認" runat="server" Text="進行状況確認" />
  <asp:Button ID="事業名設定" runat="server" Text="事業名設定" />
  <asp:Button ID="終了" runat="server" Text="終了" />
  <asp:ScriptManager ID="ScriptManager1" runat="server" EnablePartialRendering="false" />
  <asp:UpdatePanel ID="UpdatePanel1" runat="server">
    <ContentTemplate>
      <asp:TextBox ID="HCD" runat="server" AutoPostBack="true" />
      <asp:TextBox ID="HNM" runat="server" />
      <asp:Label ID="ﾁｪｯｸ日時" runat="server" />
      <asp:Label ID="印刷日時" runat="server" />
      <asp:RadioButton ID="処理1" runat="server" GroupName="処理G" Text="処理1" AutoPostBack="true" Checked="true" />
      <asp:RadioButton ID="処理2" runat="server" GroupName="処理G" Text="処理2" AutoPostBack="true" />
      <asp:RadioButton ID="処理3" runat="server" GroupName="処理G" Text="処理3" AutoPostBack="true" />
      <asp:RadioButton ID="処理4" runat="server" GroupName="処理G" Text="処理4" AutoPostBack="true" />
      <asp:RadioButton ID="処理5" runat="server" GroupName="処理G" Text="処理5" AutoPostBack="true" />
      <asp:RadioButton ID="処理6" runat="server" GroupName="処理G" Text="処理6" AutoPostBack="true" />
      <asp:TextBox ID="状況1" runat="server" />
      <asp:TextBox ID="状況2" runat="server" />
      <asp:TextBox ID="状況3" runat="server" />
      <asp:TextBox ID="矢1" runat="server" />
      <asp:TextBox ID="矢2" runat="server" />
      <asp:Button ID="様02" runat="server" Text="様02" />
      <asp:Button ID="様04" runat="server" Text="様04" />
      <asp:Button ID="様05" runat="server" Text="様05" />
      <asp:Button ID="様0600" runat="server" Text="様0600" />
      <asp:Button ID="様0601" runat="server" Text="様0601" />
      <asp:Button ID="様0602" runat="server" Text="様0602" />
      <asp:Button ID="様0801F" runat="server" Text="様0801F" />
      <asp:Button ID="様0801FZ" runat="server" Text="様0801FZ" />
      <asp:Button ID="様0801" runat="server" Text="様0801" />
      <asp:Button ID="様0802F" runat="server" Text="様0802F" />
      <asp:Button ID="様0802FZ" runat="server" Text="様0802FZ" />
      <asp:Button ID="様0802" runat="server" Text="様0802" />
      <asp:Button ID="様0803F" runat="server" Text="様0803F" />
      <asp:Button ID="様0803" runat="server" Text="様0803" />
      <asp:Button ID="様0804F" runat="server" Text="様0804F" />
      <asp:Button ID="様0804" runat="server" Text="様0804" />
      <asp:Button ID="様0901F" runat="server" Text="様0901F" />
      <asp:Button ID="様0901" runat="server" Text="様0901" />
      <asp:Button ID="様0902F" runat="server" Text="様0902F" />
      <asp:Button ID="様0902FZ" runat="server" Text="様0902FZ" />
      <asp:Button ID="様0902" runat="server" Text="様0902" />
      <asp:Button ID="様0903F" runat="server" Text="様0903F" />
      <asp:Button ID="様0903" runat="server" Text="様0903" />
      <asp:Button ID="様0904F" runat="server" Text="様0904F" />
      <asp:Button ID="様0904" runat="server" Text="様0904" />
      <asp:Button ID="様070A" runat="server" Text="様070A" />
      <asp:Button ID="様070AZ" runat="server" Text="様070AZ" />
      <asp:Button ID="様0701" runat="server" Text="様0701" />
      <asp:Button ID="様0701Z" runat="server" Text="様0701Z" />
      <asp:Button ID="様0702" runat="server" Text="様0702" />
      <asp:Button ID="様0702Z" runat="server" Text="様0702Z" />
      <asp:Button ID="様0703" runat="server" Text="様0703" />
      <asp:Button ID="様0703Z" runat="server" Text="様0703Z" />
      <asp:Button ID="様1000" runat="server" Text="様1000" />
      <asp:Button ID="様1001" runat="server" Text="様1001" />
      <asp:Button ID="様1002" runat="server" Text="様1002" />
      <asp:Button ID="様11" runat="server" Text="様11" />
      <asp:Button ID="様12" runat="server" Text="様12" />
      <asp:Button ID="様0100" runat="server" Text="様0100" />
      <asp:Button ID="様0102" runat="server" Text="様0102" />
      <asp:Button ID="交0304" runat="server" Text="交0304" />
      <asp:Button ID="交0304B" runat="server" Text="交0304B" />
      <asp:Button ID="交0305" runat="server" Text="交0305" />
      <asp:Button ID="交0305B" runat="server" Text="交0305B" />
      <asp:Label ID="有無Y02" runat="server" />
      <asp:Label ID="有無Y04" runat="server" />
      <asp:Label ID="有無Y05" runat="server" />
      <asp:Label ID="有無Y0600" runat="server" />
      <asp:Label ID="有無Y0601" runat="server" />
      <asp:Label ID="有無Y0602" runat="server" />
      <asp:Label ID="有無Y0801F" runat="server" />
      <asp:Label ID="有無Y0801FZ" runat="server" />
      <asp:Label ID="有無Y0801" runat="server" />
      <asp:Label ID="有無Y0802F" runat="server" />
      <asp:Label ID="有無Y0802FZ" runat="server" />
      <asp:Label ID="有無Y0802" runat="server" />
      <asp:Label ID="有無Y0803F" runat="server" />
      <asp:Label ID="有無Y0803" runat="server" />
      <asp:Label ID="有無Y0804F" runat="server" />
      <asp:Label ID="有無Y0804" runat="server" />
      <asp:Label ID="有無Y0901F" runat="server" />
      <asp:Label ID="有無Y0901" runat="server" />
      <asp:Label ID="有無Y0902F" runat="server" />
      <asp:Label ID="有無Y0902FZ" runat="server" />
      <asp:Label ID="有無Y0902" runat="server" />
      <asp:Label ID="有無Y0903F" runat="server" />
      <asp:Label ID="有無Y0903" runat="server" />
      <asp:Label ID="有無Y0904F" runat="server" />
      <asp:Label ID="有無Y0904" runat="server" />
      <asp:Label ID="有無Y070A" runat="server" />
      <asp:Label ID="有無Y070AZ" runat="server" />
      <asp:Label ID="有無Y0701" runat="server" />
      <asp:Label ID="有無Y0701Z" runat="server" />
      <asp:Label ID="有無Y0702" runat="server" />
      <asp:Label ID="有無Y0702Z" runat="server" />
      <asp:Label ID="有無Y0703" runat="server" />
      <asp:Label ID="有無Y0703Z" runat="server" />
      <asp:Label ID="有無Y1000" runat="server" />
      <asp:Label ID="有無Y1001" runat="server" />
      <asp:Label ID="有無Y1002" runat="server" />
      <asp:Label ID="有無Y11" runat="server" />
      <asp:Label ID="有無Y12" runat="server" />
      <asp:Label ID="有無Y0100" runat="server" />
      <asp:Label ID="有無Y0102" runat="server" />
      <asp:Label ID="有無K0304" runat="server" />
      <asp:Label ID="有無K0304B" runat="server" />
      <asp:Label ID="有無K0305" runat="server" />
      <asp:Label ID="有無K0305B" runat="server" />
      <asp:CheckBox ID="SEL_001" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_002" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_003" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_004" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_005" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_006" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_007" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_044" runat="server" AutoPostBack="true" />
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
      <asp:CheckBox ID="SEL_021" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_022" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_023" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_024" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_025" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_026" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_027" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_028" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_029" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_030" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_031" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_032" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_033" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_034" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_035" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_036" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_037" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_038" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_039" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_040" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_041" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_042" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="SEL_043" runat="server" AutoPostBack="true" />
      <asp:CheckBox ID="複保" runat="server" AutoPostBack="true" />
      <asp:Button ID="複数保険者設定" runat="server" Text="複数保険者設定" />
      <asp:Button ID="一括処理" runat="server" Text="一括処理" />
    </ContentTemplate>
  </asp:UpdatePanel>
  <asp:UpdatePanel ID="UpdatePanel2" runat="server">
    <ContentTemplate>
      <asp:Button ID="DummyButton" runat="server" style="display:none" />
      <ajaxToolkit:ModalPopupExtender ID="実行中" runat="server" TargetControlID="DummyButton" PopupControlID="実行中Dialog" />
      <asp:Panel ID="実行中Dialog" runat="server" BackColor="White" BorderStyle="Solid" BorderWidth="1px">
        <asp:Panel ID="panel99" runat="server">
          <asp:Image ID="Image2" runat="server" AlternateText="処理中" />
          処理中です。しばらくお待ちください。
        </asp:Panel>
      </asp:Panel>
      <asp:Button ID="Button3" runat="server" style="display:none" />
      <asp:HiddenField ID="userid" runat="server" />
      <asp:HiddenField ID="menu" runat="server" />
      <asp:HiddenField ID="年度_SV" runat="server" />
      <asp:HiddenField ID="TCD_SV" runat="server" />
      <asp:HiddenField ID="HCD_SV" runat="server" />
      <asp:HiddenField ID="HNM_SV" runat="server" />
      <asp:HiddenField ID="処理" runat="server" />
      <asp:HiddenField ID="DWNAME" runat="server" />
      <asp:HiddenField ID="DWPATH" runat="server" />
      <asp:HiddenField ID="様式" runat="server" />
      <asp:HiddenField ID="CSV" runat="server" />
      <asp:HiddenField ID="MSG_STR" runat="server" />
      <asp:HiddenField ID="MSG_KBN" runat="server" />
      <asp:HiddenField ID="様式名称" runat="server" />
    </ContentTemplate>
  </asp:UpdatePanel>
</form>
</body>
</html>
