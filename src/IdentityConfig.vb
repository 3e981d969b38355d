Imports Microsoft.AspNet.Identity
Imports Microsoft.AspNet.Identity.Owin
Imports Microsoft.Owin

' The user and sign-in managers that Startup.ConfigureAuth registers per OWIN context.
Public Class ApplicationUserManager
    Inherits UserManager(Of ApplicationUser)

    ''' <summary>
    ''' Passes the context's Users as the store for the base UserManager.
    ''' </summary>
    Public Sub New(context As ApplicationDbContext)
        MyBase.New(context.Users)
    End Sub

    ''' <summary>
    ''' Options are ignored. The ApplicationDbContext must already be stored in the OWIN context
    ''' before this factory runs.
    ''' </summary>
    Public Shared Function Create(options As IdentityFactoryOptions(Of ApplicationUserManager), context As IOwinContext) As ApplicationUserManager
        Return New ApplicationUserManager(context.Get(Of ApplicationDbContext)())
    End Function
End Class

Public Class ApplicationSignInManager
    Inherits SignInManager(Of ApplicationUser)

    Public Sub New(userManager As ApplicationUserManager)
        MyBase.New(userManager)
    End Sub

    ''' <summary>
    ''' Options are likewise ignored. The ApplicationUserManager must be registered in the same OWIN
    ''' context first, so both managers share one store.
    ''' </summary>
    Public Shared Function Create(options As IdentityFactoryOptions(Of ApplicationSignInManager), context As IOwinContext) As ApplicationSignInManager
        Return New ApplicationSignInManager(context.Get(Of ApplicationUserManager)())
    End Function
End Class
