''' <summary>
''' Checks the Home pages by fetching each one and searching its raw HTML for exact fragments, so
''' the markup must match character for character. NewClient targets APP_URL, or a local address
''' when that variable is unset, and each GetPage call makes a new client. The grid test posts the
''' same JSON body to six actions. It expects the Door row from the order-detail actions and the
''' person list from the rest.
''' </summary>
Public Class HomeTests
    ''' <summary>
    ''' The Order page and the order-detail grid actions are both expected to render this row.
    ''' </summary>
    Private Const Door = "<td>Style 1</td><td>L</td><td>18</td><td>36</td><td>2</td><td>No</td><td>648</td><td>3888</td>"

    Public Shared Function NewClient() As HttpClient
        Return New HttpClient() With {.BaseAddress = New Uri(If(Environment.GetEnvironmentVariable("APP_URL"), "http://127.0.0.1:8080"))}
    End Function

    Private Shared Function GetPage(path As String) As String
        Return NewClient().GetStringAsync(path).Result
    End Function

    <Fact>
    Public Sub IndexListsThePersons()
        Assert.Contains("<td>1</td><td>Maria Anders</td><td>Germany</td>", GetPage("/"))
    End Sub

    <Fact>
    Public Sub PersonDetailShowsEveryField()
        Assert.Contains("<dt>ID</dt><dd>3</dd><dt>Name</dt><dd>Thomas Hardy</dd><dt>Country</dt><dd>UK</dd>", GetPage("/Home/PersonDetail"))
    End Sub

    <Fact>
    Public Sub OrderShowsAreaAndPriceOfTheDoors()
        Assert.Contains(Door, GetPage("/Home/Order"))
    End Sub

    <Fact>
    Public Sub ContactAndAboutShowTheirMessages()
        Assert.Contains("<p>Your contact page.</p>", GetPage("/Home/Contact"))
        Assert.Contains("<p>Your application description page.</p>", GetPage("/Home/About"))
    End Sub

    <Fact>
    Public Sub GridActionsTakeJsonAndRenderTheirList()
        For Each action In {"GridUpdate", "GridCreate", "GridDelete", "GridOrderDetailUpdate", "GridOrderDetailCreate", "GridOrderDetailDelete"}
            Dim json = New StringContent("{""ID"":1}", Text.Encoding.UTF8, "application/json")
            ' EnsureSuccessStatusCode throws on a non-success status, so a failing action stops
            ' the test before the content check.
            Dim page = NewClient().PostAsync("/Home/" & action, json).Result.EnsureSuccessStatusCode().Content.ReadAsStringAsync().Result
            Assert.Contains(If(action.Contains("Order"), Door, "<td>Maria Anders</td>"), page)
        Next
    End Sub
End Class
