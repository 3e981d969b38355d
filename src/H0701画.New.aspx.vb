' Declares part of a web page class with a string array field, a ClsCommon instance field and an
' empty constructor.
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls.DataGridColumn
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.HtmlControls.HtmlControl
Imports System.Web
Imports System.Configuration.ConfigurationManager

Partial Public Class H0701画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The upper bound of 8 gives nine elements, indexes 0 through 8, each starting as Nothing.
    ''' </summary>
    Dim gupdchk(8) As String
    Dim cm As New ClsCommon

    Public Sub New()
    End Sub

End Class
