Imports Microsoft.Owin.Security.Cookies

''' <summary>Startup.Configuration against the OWIN stand-in's app builder.</summary>
Public Class StartupTests

    <Fact>
    Public Sub Configuration_registers_the_managers_and_the_sign_in_cookie()
        Dim app As New Microsoft.Owin.Builder.AppBuilder
        Call New SELNETIX.Startup().Configuration(app)
        ' Each registration is read as a key/value pair; the keys are compared against the manager
        ' types.
        Dim kinds = app.Registrations.Select(Function(r) r.Key).ToList()
        Assert.Contains(GetType(SELNETIX.ApplicationUserManager), kinds)
        Assert.Contains(GetType(SELNETIX.ApplicationSignInManager), kinds)
        ' Takes the first argument of each registration and keeps the first
        ' CookieAuthenticationOptions found; First throws when there is none, which fails the
        ' test.
        Dim cookie As CookieAuthenticationOptions = app.Registrations.Select(Function(r) r.Value(0)).OfType(Of CookieAuthenticationOptions)().First()
        Assert.Equal("ApplicationCookie", cookie.AuthenticationType)
        ' LoginPath is a path value, so its Value string is compared.
        Assert.Equal("/Account/Login", cookie.LoginPath.Value)
    End Sub
End Class
