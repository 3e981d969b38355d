' Partial web page class holding per-request fields and an empty constructor.
Imports System.Data.OleDb

Partial Public Class 報告選択HF
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Upper bound 8 gives nine slots, indexed 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct
    Dim SKIP_FLG As Boolean = False

    Public Sub New()
    End Sub

End Class
