''' <summary>
''' Signs users in with a cookie. The GET action shows the form. The POST action checks the
''' anti-forgery token and the model, then finds the user by email and password. On a match it signs
''' in the new identity and redirects; otherwise it shows the form again with the posted model.
''' </summary>
Public Class AccountController
    Inherits Controller
    Private ReadOnly UserManager As New UserManager(Of ApplicationUser)(New UserStore(Of ApplicationUser)(New ApplicationDbContext()))

    Public Function Login() As ActionResult
        Return View()
    End Function

    <HttpPost>
    <ValidateAntiForgeryToken>
    Public Async Function Login(model As LoginViewModel, returnUrl As String) As Task(Of ActionResult)
        If ModelState.IsValid Then
            Dim user = Await UserManager.FindAsync(model.Email, model.Password)
            If user IsNot Nothing Then
                HttpContext.GetOwinContext().Authentication.SignIn(New AuthenticationProperties With {.IsPersistent = model.RememberMe}, Await user.GenerateUserIdentityAsync(UserManager))
                ' Only local URLs are followed, so a returnUrl that points to another host falls
                ' back to Home/Index.
                If Url.IsLocalUrl(returnUrl) Then Return Redirect(returnUrl)
                Return RedirectToAction("Index", "Home")
            End If
            ' The empty key makes this a model-wide error, which shows in the validation summary
            ' rather than beside one field.
            ModelState.AddModelError("", "Invalid login attempt.")
        End If
        Return View(model)
    End Function
End Class
