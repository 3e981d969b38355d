' Partial ASP.NET page class that holds page-level fields: a string array and shared ClsCommon and
' Param_Struct instances.
Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Web.UI

Partial Public Class H0703Z画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' An upper bound of 8 gives nine elements, indexed 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String
    '共通クラス
    Dim cm As New ClsCommon
    '構造体
    Dim pm As New ClsCommon.Param_Struct

    Public Sub New()
    End Sub
End Class
