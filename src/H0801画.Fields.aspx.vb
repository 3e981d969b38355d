' Private per-page state shared by this partial class's other parts: login user, date key, mode
' and category flags, and a check-key marker.
Partial Public Class H0801画
    Inherits System.Web.UI.Page

    Private guserid As String              'ログインﾕｰｻﾞｰID
    ''' <summary>
    ''' Being a DateTime, it holds DateTime.MinValue until assigned.
    ''' </summary>
    Private gﾈﾝｹﾞﾂ As DateTime            '登録/参照するﾃﾞｰﾀのｷｰﾈﾝｹﾞﾂ
    Private gdiv As Integer                'MODE共通
    Private gmenu As String                'ﾒﾆｭｰﾌﾟﾛｸﾞﾗﾑより 
    Private gikbn1 As Integer              '="1":変更"2":新規"3":追加　MODE共通
    Private gikbn2 As Integer              '工事番号採番用
    Private gikbn3 As Integer              '新築・増築区分
    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String
    Private gchkkey As String              '3:ﾁｪｯｸ時にｷｰ変更ﾒｯｾｰｼﾞ表示時に処理ｸﾘｱ

End Class
