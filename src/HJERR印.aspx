<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HJERR印.aspx.vb" Inherits="SELNETIX.HJERR印" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>HJERR印</title>
</head>
<body>
<form id="form1" runat="server">
  <asp:ScriptManager ID="ScriptManager1" runat="server" />
  <rsweb:ReportViewer ID="ReportViewer1" runat="server" />
  <asp:ObjectDataSource ID="ObjectDataSource1" runat="server" />
  <asp:Button ID="DummySubmitButton" runat="server" style="display:none" />
</form>
</body>
</html>
