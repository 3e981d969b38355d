' Holds the page's instance fields, which start fresh on every request because ASP.NET builds a
' new Page each time.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class H07Z画
    Inherits System.Web.UI.Page

    '更新チェック用
    Dim gupdchk() As String = {"", "", "", "", "", "", "", "", ""}
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

End Class
