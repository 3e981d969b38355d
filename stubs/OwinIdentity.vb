' Stand-in for OWIN (Owin.dll, Microsoft.Owin*.dll) and ASP.NET Identity 2 (Microsoft.AspNet.Identity.Core/.Owin/
' .EntityFramework), which no package registry here serves. Only the types and members src/Startup.vb,
' src/IdentityModels.vb and src/IdentityConfig.vb use. The app builder records what Startup registers (Registrations);
' no OWIN host runs it. IdentityDbContext keeps its users in a plain list, not in Entity Framework.
Imports System.Runtime.CompilerServices
Imports System.Security.Claims
Imports System.Threading.Tasks
Imports Microsoft.AspNet.Identity
Imports Microsoft.AspNet.Identity.EntityFramework
Imports Microsoft.AspNet.Identity.Owin
Imports Microsoft.Owin
Imports Microsoft.Owin.Security.Cookies

Namespace Global.Owin

    Public Interface IAppBuilder
        Function Use(middleware As Object, ParamArray args As Object()) As IAppBuilder
    End Interface

    Public Module AppBuilderExtensions

        <Extension()>
        Public Function CreatePerOwinContext(Of T As IDisposable)(app As IAppBuilder, createCallback As Func(Of T)) As IAppBuilder
            Return app.CreatePerOwinContext(Of T)(Function(options, context) createCallback())
        End Function

        <Extension()>
        Public Function CreatePerOwinContext(Of T As IDisposable)(app As IAppBuilder, createCallback As Func(Of IdentityFactoryOptions(Of T), IOwinContext, T)) As IAppBuilder
            Return app.Use(GetType(T), New IdentityFactoryOptions(Of T), createCallback)
        End Function

        <Extension()>
        Public Function UseCookieAuthentication(app As IAppBuilder, options As CookieAuthenticationOptions) As IAppBuilder
            Return app.Use(GetType(CookieAuthenticationOptions), options)
        End Function

        <Extension()>
        Public Sub UseExternalSignInCookie(app As IAppBuilder, externalAuthenticationType As String)
            app.UseCookieAuthentication(New CookieAuthenticationOptions With {.AuthenticationType = externalAuthenticationType, .ExpireTimeSpan = TimeSpan.FromMinutes(5)})
        End Sub

        <Extension()>
        Public Sub UseTwoFactorSignInCookie(app As IAppBuilder, authenticationType As String, expires As TimeSpan)
            app.UseCookieAuthentication(New CookieAuthenticationOptions With {.AuthenticationType = authenticationType, .ExpireTimeSpan = expires})
        End Sub

        <Extension()>
        Public Sub UseTwoFactorRememberBrowserCookie(app As IAppBuilder, authenticationType As String)
            app.UseCookieAuthentication(New CookieAuthenticationOptions With {.AuthenticationType = authenticationType})
        End Sub

    End Module

End Namespace

Namespace Global.Microsoft.Owin

    Public Structure PathString
        Public ReadOnly Property Value As String
        ''' <summary>
        ''' Any string is accepted here; Microsoft.Owin's PathString throws ArgumentException for a
        ''' non-empty value that does not start with a slash.
        ''' </summary>
        Public Sub New(value As String)
            Me.Value = value
        End Sub
        Public Overrides Function ToString() As String
            Return Value
        End Function
    End Structure

    Public Interface IOwinContext
        ReadOnly Property Environment As IDictionary(Of String, Object)
    End Interface

    Public Class OwinContext
        Implements IOwinContext
        Public ReadOnly Property Environment As IDictionary(Of String, Object) = New Dictionary(Of String, Object) Implements IOwinContext.Environment
    End Class

End Namespace

Namespace Global.Microsoft.Owin.Builder

    ''' <summary>Records each Use call (middleware, arguments) in order.</summary>
    Public Class AppBuilder
        Implements Global.Owin.IAppBuilder
        Public ReadOnly Property Registrations As New List(Of KeyValuePair(Of Object, Object()))
        Public Function Use(middleware As Object, ParamArray args As Object()) As Global.Owin.IAppBuilder Implements Global.Owin.IAppBuilder.Use
            Registrations.Add(New KeyValuePair(Of Object, Object())(middleware, args))
            Return Me
        End Function
    End Class

End Namespace

Namespace Global.Microsoft.Owin.Security.Cookies

    Public Class CookieAuthenticationOptions
        ''' <summary>
        ''' Left Nothing unless set, whereas Microsoft.Owin's constructor sets it to "Cookies".
        ''' </summary>
        Public Property AuthenticationType As String
        Public Property LoginPath As PathString
        Public Property ExpireTimeSpan As TimeSpan = TimeSpan.FromDays(14)
        Public Property Provider As CookieAuthenticationProvider
    End Class

    Public Class CookieAuthenticationProvider
        Public Property OnValidateIdentity As Func(Of CookieValidateIdentityContext, Task)
    End Class

    Public Class CookieValidateIdentityContext
        Public Property OwinContext As IOwinContext
        Public Property Identity As ClaimsIdentity
        Public Property IssuedUtc As DateTimeOffset?
        Public Sub RejectIdentity()
            Identity = Nothing
        End Sub
        Public Sub ReplaceIdentity(identity As ClaimsIdentity)
            Me.Identity = identity
        End Sub
    End Class

End Namespace

Namespace Global.Microsoft.AspNet.Identity

    Public NotInheritable Class DefaultAuthenticationTypes
        Public Const ApplicationCookie As String = "ApplicationCookie"
    End Class

    Public Class UserManager(Of TUser As IdentityUser)
        Implements IDisposable

        Public ReadOnly Property Users As ICollection(Of TUser)

        ''' <summary>
        ''' Takes the user list itself, where ASP.NET Identity's UserManager takes an IUserStore and
        ''' reaches users through it.
        ''' </summary>
        Public Sub New(users As ICollection(Of TUser))
            Me.Users = users
        End Sub

        Public Function FindByIdAsync(userId As String) As Task(Of TUser)
            Return Task.FromResult(Users.FirstOrDefault(Function(u) u.Id = userId))
        End Function

        ''' <summary>
        ''' Adds only these three claims; ASP.NET Identity's claims factory also adds an
        ''' identity-provider claim and the user's role claims.
        ''' </summary>
        Public Function CreateIdentityAsync(user As TUser, authenticationType As String) As Task(Of ClaimsIdentity)
            Dim id As New ClaimsIdentity(authenticationType, ClaimTypes.Name, ClaimTypes.Role)
            id.AddClaim(New Claim(ClaimTypes.NameIdentifier, user.Id))
            id.AddClaim(New Claim(ClaimTypes.Name, If(user.UserName, "")))
            id.AddClaim(New Claim("AspNet.Identity.SecurityStamp", If(user.SecurityStamp, "")))
            Return Task.FromResult(id)
        End Function

        ''' <summary>
        ''' Does nothing, whereas ASP.NET Identity's UserManager disposes its store.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

Namespace Global.Microsoft.AspNet.Identity.Owin

    Public Class IdentityFactoryOptions(Of T As IDisposable)
    End Class

    Public Module OwinContextExtensions
        ''' <summary>The per-request instance that CreatePerOwinContext's factory made for T.</summary>
        <Extension()>
        Public Function [Get](Of T)(context As IOwinContext) As T
            Dim v As Object = Nothing
            Return If(context.Environment.TryGetValue("AspNet.Identity.Owin:" & GetType(T).AssemblyQualifiedName, v), CType(v, T), Nothing)
        End Function
    End Module

    Public Class SignInManager(Of TUser As IdentityUser)
        Implements IDisposable
        Public ReadOnly Property UserManager As UserManager(Of TUser)
        Public Sub New(userManager As UserManager(Of TUser))
            Me.UserManager = userManager
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public NotInheritable Class SecurityStampValidator
        ''' <summary>Once validateInterval has passed since the cookie was issued, finds the user again and
        ''' regenerates the identity; rejects it when the user or the security stamp no longer matches.</summary>
        Public Shared Function OnValidateIdentity(Of TManager As UserManager(Of TUser), TUser As IdentityUser)(
                validateInterval As TimeSpan, regenerateIdentity As Func(Of TManager, TUser, Task(Of ClaimsIdentity))) As Func(Of CookieValidateIdentityContext, Task)
            ' Only replaces or rejects the identity on the context; the library's validator also
            ' signs the new identity in, or signs the cookie out on rejection, through the OWIN
            ' authentication manager.
            Return Async Function(context As CookieValidateIdentityContext) As Task
                       If context.IssuedUtc.HasValue AndAlso DateTimeOffset.UtcNow - context.IssuedUtc.Value < validateInterval Then Return
                       Dim manager As TManager = context.OwinContext.Get(Of TManager)()
                       Dim user As TUser = Await manager.FindByIdAsync(context.Identity.FindFirst(ClaimTypes.NameIdentifier)?.Value)
                       If user Is Nothing OrElse user.SecurityStamp <> context.Identity.FindFirst("AspNet.Identity.SecurityStamp")?.Value Then
                           context.RejectIdentity()
                       Else
                           context.ReplaceIdentity(Await regenerateIdentity(manager, user))
                       End If
                   End Function
        End Function
    End Class

End Namespace

Namespace Global.Microsoft.AspNet.Identity.EntityFramework

    Public Class IdentityUser
        Public Property Id As String = Guid.NewGuid().ToString()
        Public Property UserName As String
        Public Property SecurityStamp As String
    End Class

    ''' <summary>Holds the users in a plain list; nameOrConnectionString is only kept.</summary>
    Public Class IdentityDbContext(Of TUser As IdentityUser)
        Implements IDisposable
        Public ReadOnly Property NameOrConnectionString As String
        Public ReadOnly Property Users As New List(Of TUser)
        ''' <summary>
        ''' throwIfV1Schema is ignored; ASP.NET Identity's IdentityDbContext uses it to throw on an
        ''' Identity 1 schema.
        ''' </summary>
        Public Sub New(nameOrConnectionString As String, throwIfV1Schema As Boolean)
            Me.NameOrConnectionString = nameOrConnectionString
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
