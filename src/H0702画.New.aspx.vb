' Partial ASP.NET page declaring private helper fields and an empty constructor.
Imports Microsoft.AspNet.Identity.Owin

Partial Public Class H0702画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Bound 8 gives nine elements, indices 0 to 8.
    ''' </summary>
    Private gupdchk(8) As String
    Private cm As New ClsCommon
    Private pm As New ClsCommon.Param_Struct

    Public Sub New()
    End Sub

End Class
