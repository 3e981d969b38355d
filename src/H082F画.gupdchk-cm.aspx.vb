Imports System.Data.SqlClient

Partial Public Class H082F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The upper bound of 8 gives nine string slots, indexed 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String

    '******************************
    '　クラス定義
    '******************************
    Dim cm As New ClsCommon

End Class
