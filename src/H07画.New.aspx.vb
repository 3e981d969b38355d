' Declares part of a web page class with two per-instance fields and an empty constructor.
Imports Microsoft.VisualBasic
Imports System
Imports System.Web.UI

Partial Public Class H07画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' An upper bound of 8 gives nine elements, indexed 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String    '画面の入力更新チェック用

    Dim cm As New ClsCommon           'クラスの呼び出し（共通）

    Public Sub New()
    End Sub

End Class
