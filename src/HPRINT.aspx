<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HPRINT.aspx.vb" Inherits="SELNETIX.HPRINT" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>HPRINT</title>
  <script type="text/javascript">
    // The server calls exec_timer() after each load: while a print runs, the page posts itself
    // back after a pause, and the postback picks up Session("Result") once the print has ended.
    var exec_count = 0;
    function exec_timer() {
      var m = document.getElementById('exeMess');
      if (m) { m.value = '処理中' + new Array(exec_count % 5 + 2).join('.'); }
      exec_count++;
      if (exec_count > 10) { document.getElementById('form1').submit(); return; }
      setTimeout(exec_timer, 1000);
    }
  </script>
</head>
<body>
<form id="form1" runat="server">
  <asp:Label ID="lbMess" runat="server" Text="印刷処理実行中" />
  <asp:TextBox ID="Param" runat="server" />
  <asp:TextBox ID="exeMess" runat="server" ReadOnly="true" />
  <asp:Button ID="ExeBtn" runat="server" Text="実行" />
</form>
</body>
</html>
