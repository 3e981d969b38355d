' ASP.NET page giving each instance its own common-class helper, parameter structure and nine-slot
' array (indices 0–8).
Partial Public Class H0904画
    Inherits System.Web.UI.Page

    '排他制御用配列
    Dim gupdchk(8) As String

    'クラス
    Dim cm As New ClsCommon

    'パラメータ構造体
    Dim pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' The body is empty, but the field initializers above still run on each new page.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
