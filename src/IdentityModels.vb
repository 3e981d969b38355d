Imports System
Imports System.Security.Claims
Imports System.Threading.Tasks
Imports Microsoft.AspNet.Identity
Imports Microsoft.AspNet.Identity.EntityFramework
Imports Microsoft.AspNet.Identity.Owin
Imports Microsoft.Owin
Imports System.Data.Entity

''' <summary>
''' Defines the application's identity user and its Entity Framework store;
''' GenerateUserIdentityAsync builds a cookie-type claims identity through the manager.
''' </summary>
Public Class ApplicationUser
    Inherits IdentityUser
    ''' <summary>
    ''' Any custom claims belong between the Await and the Return.
    ''' </summary>
    Public Async Function GenerateUserIdentityAsync(manager As ApplicationUserManager) As Task(Of ClaimsIdentity)
        ' Note the authenticationType must match the one defined in CookieAuthenticationOptions.AuthenticationType
        Dim userIdentity = Await manager.CreateIdentityAsync(Me, DefaultAuthenticationTypes.ApplicationCookie)
        ' Add custom user claims here
        Return userIdentity
    End Function
End Class

Public Class ApplicationDbContext
    Inherits IdentityDbContext(Of ApplicationUser)
    Public Sub New()
        ' throwIfV1Schema False stops the base context throwing on an older Identity schema.
        MyBase.New("kokuho", throwIfV1Schema:=False)
    End Sub

    Public Shared Function Create() As ApplicationDbContext
        ' Each call returns a new context.
        Return New ApplicationDbContext()
    End Function
End Class
