Imports System.Globalization

Public Class Global_asax
    Inherits System.Web.HttpApplication

    ' 要求スレッドは Web.config の globalization で ja-JP。Task.Run 等の裏スレッドも ja-JP にする
    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        CultureInfo.DefaultThreadCurrentCulture = New CultureInfo("ja-JP")
        CultureInfo.DefaultThreadCurrentUICulture = CultureInfo.DefaultThreadCurrentCulture
    End Sub

End Class
