@ModelType ExternalLoginListViewModel
@Code
    Dim providers = Context.GetOwinContext().Authentication.GetExternalAuthenticationTypes()
End Code
@If providers.Any() Then
    Using Html.BeginForm(Model.Action, "Account", New With {.ReturnUrl = Model.ReturnUrl})
        @Html.AntiForgeryToken()
        For Each p In providers
            @<button name="provider" value="@p.AuthenticationType">@p.Caption</button>
        Next
    End Using
Else
    @<p>There are no external authentication services configured.</p>
End If
