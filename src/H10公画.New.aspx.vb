' Partial web page class holding page-level fields and an empty parameterless constructor.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.OleDb

Partial Public Class H10公画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Nine slots, each starting as an empty string.
    ''' </summary>
    Dim gupdchk() As String = {"", "", "", "", "", "", "", "", ""}
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    Public Sub New()
    End Sub

End Class
