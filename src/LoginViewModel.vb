Imports System.ComponentModel.DataAnnotations

''' <summary>
''' ExternalLoginListViewModel is used for the external login list view
''' </summary>
Public Class ExternalLoginListViewModel
    Public Property [Action]() As String
    Public Property ReturnUrl() As String
End Class

''' <summary>
''' LoginViewModel
''' </summary>
Public Class LoginViewModel
    ''' <summary>
    ''' Data annotations check these rules during model binding. Email must be present and must have
    ''' address form.
    ''' </summary>
    <Required>
    <EmailAddress>
    <Display(Name:="Email")>
    Public Property Email() As String
    <Required>
    <DataType(DataType.Password)>
    <Display(Name:="Password")>
    Public Property Password() As String
    <Display(Name:="Remember me?")>
    Public Property RememberMe() As Boolean
End Class
