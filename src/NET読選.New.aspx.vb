' Declares page-level state for a partial web page: a string array, two helper instances and a
' flag.
Imports System.Data.OleDb
Imports System.Web.UI
Imports System.Web.UI.WebControls
Partial Public Class NET読選
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Upper bound 8 gives nine elements, indexed 0 through 8.
    ''' </summary>
    Private gupdchk(8) As String
    Dim cm As New ClsCommon

    ''' <summary>
    ''' Starts False for each new page instance.
    ''' </summary>
    Dim SKIP_FLG As Boolean = False
    '共有
    Dim ky As New cls共有

    Public Sub New()
    End Sub
End Class
