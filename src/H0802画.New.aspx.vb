' Partial page class that holds an update-check string array and a ClsCommon instance, and has an
' empty constructor.
Imports System.Security.Cryptography
Imports System.Web
Imports System.Web.Optimization
Imports System.Web.ModelBinding
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient

Partial Public Class H0802画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' An upper bound of 8 gives nine slots, indices 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String   '更新チェック配列
    Dim cm As New ClsCommon

    Public Sub New()
    End Sub

End Class
