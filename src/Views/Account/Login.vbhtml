@ModelType LoginViewModel
@Using Html.BeginForm()
    @Html.AntiForgeryToken()
    @Html.ValidationSummary(True)
    @Html.EditorForModel()
    @<input type="submit" value="Log in" />
End Using
@Html.Partial("_ExternalLoginsListPartial", New ExternalLoginListViewModel With {.Action = "ExternalLogin", .ReturnUrl = Request.QueryString("ReturnUrl")})
