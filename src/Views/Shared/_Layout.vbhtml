<!DOCTYPE html>
<html>
<head><title>EditSample</title></head>
<body>
    <a href="/">Persons</a> | <a href="/Home/PersonDetail">Person details</a> | <a href="/Home/Order">Order</a> | <a href="/Home/About">About</a> | <a href="/Home/Contact">Contact</a>
    @If Request.IsAuthenticated Then
        @User.Identity.Name
    Else
        @<a href="/Account/Login">Log in</a>
    End If
    @RenderBody()
</body>
</html>
