' Holds the page's per-instance state: empty strings, gLock at 0, arrays of 9, 100 and 11 slots,
' and helper objects, all created anew each time ASP.NET builds the page for a request.
Partial Public Class HMENU2
    Inherits System.Web.UI.Page

    Dim gklpara As String = ""
    Dim gken As String = ""
    Dim ggap As String = ""
    Dim gopt1 As String = ""
    Dim gopt3 As String = ""
    Dim gLock As Integer = 0
    Dim gupdchk(0 To 8) As String
    Dim g有無f1(0 To 99) As Integer
    Dim g状況f(0 To 10) As Integer
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct
    Dim mae As New ClsMaeh
    Dim han As New ClsHan
    Dim kou As New ClsKousin
    Dim Mn As New ClsCommon.MenuF
    Dim pt As New ClsPrtput
    Dim Psel As New ClsCommon.PriSel_Struct

End Class
