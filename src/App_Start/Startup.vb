<Assembly: OwinStartup(GetType(EditSample.Startup))>

Public Class Startup
    Public Sub Configuration(app As IAppBuilder)
        ' When a request needs sign-in, the cookie handler sends it to /Account/Login.
        app.UseCookieAuthentication(New CookieAuthenticationOptions With {.AuthenticationType = DefaultAuthenticationTypes.ApplicationCookie, .LoginPath = New PathString("/Account/Login")})
        Dim manager = New UserManager(Of ApplicationUser)(New UserStore(Of ApplicationUser)(New ApplicationDbContext()))
        ' Adds, on each startup, the account that the tests sign in with.
        manager.Create(New ApplicationUser With {.UserName = "user@example.com"}, "Passw0rd!")
    End Sub
End Class
