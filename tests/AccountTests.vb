''' <summary>
''' Drives the login form over HTTP against a running site. Login fetches the form and scrapes its
''' anti-forgery token. It then posts the credentials with a ReturnUrl of /Home/About and returns
''' the page it lands on. One HttpClient is shared, so the cookies from the form and from a good
''' login go with the later requests.
''' </summary>
Public Class AccountTests
    Private ReadOnly Client As HttpClient = HomeTests.NewClient()

    Private Function Login(email As String, password As String) As String
        ' The capture is the value attribute that follows the hidden token input; if the markup
        ' differs, an empty token is posted.
        Dim token = Regex.Match(Client.GetStringAsync("/Account/Login").Result, "Token"" type=""hidden"" value=""([^""]+)").Groups(1).Value
        Dim form = New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"__RequestVerificationToken", token}, {"Email", email}, {"Password", password}})
        Return Client.PostAsync("/Account/Login?ReturnUrl=%2FHome%2FAbout", form).Result.Content.ReadAsStringAsync().Result
    End Function

    <Fact>
    Public Sub GoodCredentialsSignInWithTheCookieAndGoToTheLocalReturnUrl()
        ' The About page text shows that the redirect followed the local returnUrl.
        Assert.Contains("Your application description page.", Login("user@example.com", "Passw0rd!"))
        Assert.Contains("user@example.com", Client.GetStringAsync("/").Result)
    End Sub

    <Fact>
    Public Sub BadInputShowsTheFormWithItsMessage()
        Assert.Contains("<li>Invalid login attempt.</li>", Login("user@example.com", "wrong"))
        Assert.Contains("The Email field is required.", Login("", "x"))
        Assert.Contains("The Email field is not a valid e-mail address.", Login("user", "x"))
    End Sub
End Class
