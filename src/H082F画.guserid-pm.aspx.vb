' Private page fields with no initializers, so each request's new page instance starts them as
' Nothing, zero or Date.MinValue.
Partial Public Class H082F画
    Inherits System.Web.UI.Page
    Dim guserid As String
    ''' <summary>
    ''' In VB.NET, a shared As clause gives every name in the Dim its type.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ, gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    Dim gmenu As String
    Dim gikbn1, gikbn2, gikbn3 As Integer
    Dim gskbn1, gskbn2, gskbn3 As String
    Dim gchkkey As String
    Dim pm As ClsCommon.Param_Struct
End Class
