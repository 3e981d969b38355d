<%@ Application Language="vb" Inherits="SELNETIX.Global_asax" %>
