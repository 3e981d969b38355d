Imports System.Globalization

Public Class Global_asax
    Inherits System.Web.HttpApplication

    ' 要求スレッドは Web.config の globalization で ja-JP。Task.Run 等の裏スレッドも ja-JP にする
    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        CultureInfo.DefaultThreadCurrentCulture = New CultureInfo("ja-JP")
        CultureInfo.DefaultThreadCurrentUICulture = CultureInfo.DefaultThreadCurrentCulture
    End Sub

    ' Response.Redirect("HCD選択.aspx") を Mono は Location にそのまま（UTF-8 の生バイト）書く。IIS と同じく非 ASCII を %XX にする
    Sub Application_EndRequest(ByVal sender As Object, ByVal e As EventArgs)
        Dim loc As String = Response.RedirectLocation
        If loc IsNot Nothing AndAlso loc.Any(Function(c) AscW(c) > 127) Then
            Response.RedirectLocation = String.Concat(loc.Select(Function(c) If(AscW(c) > 127, Uri.EscapeDataString(c.ToString), c.ToString)))
        End If
    End Sub

End Class
