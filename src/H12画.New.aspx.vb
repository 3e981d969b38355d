' Partial page class holding per-instance state, which ASP.NET creates afresh for each request's
' page object.
Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class H12画
    Inherits System.Web.UI.Page

    '        クラス宣言
    '************************************************
    Dim gupdchk(8) As String        'DB更新チェックEX) 0:未処理 1:処理済
    Dim cm As New ClsCommon()       '共通クラス呼出し
    Dim pm As New ClsCommon.Param_Struct  'パラメータクラス呼出し

    ''' <summary>
    ''' Empty constructor; the field initializers above still run before its body.
    ''' </summary>
    Public Sub New()
    End Sub

End Class
