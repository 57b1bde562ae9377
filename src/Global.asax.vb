''' <summary>
''' Fills the route table through RouteConfig when the application starts.
''' </summary>
Public Class MvcApplication
    Inherits HttpApplication

    Protected Sub Application_Start()
        RouteConfig.RegisterRoutes(RouteTable.Routes)
    End Sub
End Class
