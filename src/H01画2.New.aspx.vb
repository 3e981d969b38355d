' ASP.NET page fragment holding per-request fields, created fresh with each page instance.
Partial Public Class H01画2
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Upper bound 8 gives nine elements, indices 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    Public Sub New()
    End Sub

End Class
