' Declares per-request fields held by this partial page class.
Imports System
Imports System.Web.UI
Imports System.Web
Imports System.Data.SqlClient

Partial Public Class H1001画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The bound 8 gives nine elements, indexes 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String
    Dim cm As ClsCommon = New ClsCommon
    Dim pm As ClsCommon.Param_Struct

End Class
