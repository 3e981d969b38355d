Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient
Partial Public Class H083F画
    Inherits System.Web.UI.Page

    '更新チェック
    Dim gupdchk(8) As String

    '共通クラス
    Dim cm As New ClsCommon
    'パラメタ用構造体
    Dim pm As New ClsCommon.Param_Struct
End Class
