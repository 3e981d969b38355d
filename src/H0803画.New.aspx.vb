Partial Public Class H0803画
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Upper bound 8 gives nine elements, indices 0 to 8, each initially Nothing.
    ''' </summary>
    Dim gupdchk(8) As String

    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    Public Sub New()
    End Sub

End Class
