' Stand-in for ComponentOne's C1.Web.Mvc, which no registry serves.

Namespace Global.C1.Web.Mvc
    ''' <summary>
    ''' This stub declares no members, unlike the library's edit request class.
    ''' </summary>
    Public Class CollectionViewEditRequest(Of T)
    End Class

    Public Class C1JsonRequestAttribute
        Inherits CustomModelBinderAttribute
        Implements IModelBinder

        Public Overrides Function GetBinder() As IModelBinder
            Return Me
        End Function

        Public Function BindModel(controllerContext As ControllerContext, bindingContext As ModelBindingContext) As Object Implements IModelBinder.BindModel
            Dim input = controllerContext.HttpContext.Request.InputStream
            input.Position = 0
            Return New JavaScriptSerializer().Deserialize(New IO.StreamReader(input).ReadToEnd(), bindingContext.ModelType)
        End Function
    End Class
End Namespace
