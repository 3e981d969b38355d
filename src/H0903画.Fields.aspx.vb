Option Strict On
Option Explicit On

Imports System.Data.SqlClient

Partial Public Class H0903画
    Inherits System.Web.UI.Page

    '2019/08/06 画面レイアウト更新対応 -------------------------------- START
    Dim gupdchk(8) As String
    '2019/08/06 画面レイアウト更新対応 -------------------------------- END

    Dim cm As New ClsCommon

End Class
