''' <summary>
''' Holds the fixed sample persons. Each call to GetData builds a new list of three Person records,
''' with IDs 1 to 3.
''' </summary>
Public Class Person
    Public Property ID() As Integer
    Public Property Name() As String
    Public Property Country() As String
End Class

Public Class SampleData
    ''' <summary>
    ''' A fresh list is built on each call, so changes to one result never carry into the next.
    ''' </summary>
    Public Shared Function GetData() As IEnumerable(Of Person)
        Dim persons = New List(Of Person)()
        persons.Add(New Person() With {.ID = 1, .Name = "Maria Anders", .Country = "Germany"})
        persons.Add(New Person() With {.ID = 2, .Name = "Ana Trujillo", .Country = "Mexico"})
        persons.Add(New Person() With {.ID = 3, .Name = "Thomas Hardy", .Country = "UK"})
        Return persons
    End Function
End Class
