''' <summary>
''' Registers one convention route, so an empty path maps to Home/Index and the id segment may be
''' left out.
''' </summary>
Public Module RouteConfig
    Public Sub RegisterRoutes(ByVal routes As RouteCollection)
        routes.MapRoute("Default", "{controller}/{action}/{id}", New With {.controller = "Home", .action = "Index", .id = UrlParameter.Optional})
    End Sub
End Module
