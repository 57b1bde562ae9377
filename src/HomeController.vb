' Serves MVC pages over two shared in-memory collections: people from SampleData.GetData and order
' lines from OrderSampleData.GetDetails. Both are built once, when the class is first used, and
' every request then reads the same lists. Page actions pass the matching collection to their view
' as its model. The grid edit actions bind a C1JsonRequest body to a CollectionViewEditRequest and
' return the view with the same shared collection.
Imports System.Web.Mvc
Imports C1.Web.Mvc
Imports C1.Web.Mvc.WebResources

Public Class HomeController
    Inherits Controller
    ''' <summary>
    ''' These fields are Shared and have no As clause, so they are typed Object and outlive any
    ''' single controller instance.
    ''' </summary>
    Private Shared Persons = SampleData.GetData()
    Private Shared Orders = OrderSampleData.GetDetails()
    Public Function Index() As ActionResult
        Return View(Persons)
    End Function

    Public Function PersonDetail() As ActionResult
        Return View(Persons)
    End Function
    Public Function Order() As ActionResult
        Return View(Orders)
    End Function

    Public Function Contact() As ActionResult
        ViewData("Message") = "Your contact page."

        Return View()
    End Function

    Public Function About() As ActionResult
        ViewData("Message") = "Your application description page."

        Return View()
    End Function
    ''' <summary>
    ''' None of the six grid actions reads requestData, so each returns the view with the shared
    ''' list as it stands.
    ''' </summary>
    Public Function GridUpdate(<C1JsonRequest> ByVal requestData As CollectionViewEditRequest(Of Person)) As ActionResult
        Return View(Persons)
    End Function

    Public Function GridCreate(<C1JsonRequest> ByVal requestData As CollectionViewEditRequest(Of Person)) As ActionResult
        Return View(Persons)
    End Function

    Public Function GridDelete(<C1JsonRequest> ByVal requestData As CollectionViewEditRequest(Of Person)) As ActionResult
        Return View(Persons)
    End Function

    Public Function GridOrderDetailUpdate(<C1JsonRequest> ByVal requestData As CollectionViewEditRequest(Of OrderDetail)) As ActionResult
        Return View(Orders)
    End Function

    Public Function GridOrderDetailCreate(<C1JsonRequest> ByVal requestData As CollectionViewEditRequest(Of OrderDetail)) As ActionResult
        Return View(Orders)
    End Function

    Public Function GridOrderDetailDelete(<C1JsonRequest> ByVal requestData As CollectionViewEditRequest(Of OrderDetail)) As ActionResult
        Return View(Orders)
    End Function
End Class
