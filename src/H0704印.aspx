<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="H0704印.aspx.vb" Inherits="SELNETIX.H0704印" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
  <meta charset="utf-8" />
  <title>H0704印</title>
</head>
<body>
<form id="form1" runat="server">
  <asp:ScriptManager ID="ScriptManager1" runat="server" />
  <rsweb:ReportViewer ID="ReportViewer1" runat="server" />
  <asp:ObjectDataSource ID="ObjectDataSource1" runat="server" />
</form>
</body>
</html>
