' Partial ASP.NET page class declaring fields that each new page instance creates afresh.
Partial Public Class H0902画

    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Upper bound 8 gives nine slots, indices 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String

    Dim cm As ClsCommon = New ClsCommon()
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct()

    Public Sub New()
    End Sub

End Class
