' Declares the page's private fields: login ID, latest search year-month, record count, menu,
' three integer and three string codes, and a key.
Option Strict Off
Option Explicit On


Partial Public Class H0804画
    Inherits System.Web.UI.Page

    Private guserid As String                 'ﾛｸﾞｲﾝID                    
    Private gﾈﾝｹﾞﾂ As DateTime                '検索の年月（最大）
    Private gdiv As Integer                   'データ件数
    Private gmenu As String
    ''' <summary>
    ''' All three names share the trailing type, so each is Integer.
    ''' </summary>
    Private gikbn1, gikbn2, gikbn3 As Integer
    Private gskbn1, gskbn2, gskbn3 As String

    '検索前に渡した 契約コード＋ 契約年月日＋制度開始月＋制度名称

    Private gchkkey As String

    '汎用

End Class
