' Adds two fields and an empty constructor to a partial web page class.
Imports System.Data.SqlClient

Partial Public Class H10画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The upper bound 8 gives nine elements, indexed 0 to 8.
    ''' </summary>
    Dim gupdchk(8) As String

    Dim cm As New ClsCommon()

    Public Sub New()
    End Sub

End Class
