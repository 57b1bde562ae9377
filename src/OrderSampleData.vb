' Defines an order-line record whose display and pricing values are computed from its stored
' fields, plus a factory that builds four sample lines. HomeController reads that list once into
' its Orders field.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Web

Public Class OrderDetail
    Public Property ID() As Integer
    Public Property OrderID() As Guid
    Public Property Style() As Integer
    Public Property Hand() As String
    Public Property Height() As Double
    Public Property Width() As Double
    Public Property Quantity As Integer
    Public Property MatchingBack As Integer
    Public Property DrillForHinges As Integer
    Public Property Fingerpull As Integer

    ''' <summary>
    ''' MatchingBack acts as a flag: 0 gives "No", and any other value, including a negative one,
    ''' gives "Yes". The samples never set it, so all four lines show "No".
    ''' </summary>
    Public ReadOnly Property MatchingBackFormatted As String
        Get
            If Me.MatchingBack = 0 Then
                Return "No"
            End If
            Return "Yes"
        End Get
    End Property

    Public ReadOnly Property StyleName() As String
        Get
            Return "Style " & Me.Style
        End Get
    End Property
    Public ReadOnly Property SqFt() As Double
        Get
            Return (Me.Height * Me.Width)
        End Get
    End Property

    Public ReadOnly Property TotalPrice() As Double
        Get
            Return (Me.Height * Me.Width * 6)
        End Get
    End Property
End Class

Public Class OrderSampleData


    ''' <summary>
    ''' Each call builds a new list. ID values 1–4 stay fixed, but every call draws a fresh Guid for
    ''' each OrderID, so OrderIDs differ between calls.
    ''' </summary>
    Public Shared Function GetDetails() As IEnumerable(Of OrderDetail)
        Dim orderDetails = New List(Of OrderDetail)()
        orderDetails.Add(New OrderDetail() With { _
            .ID = 1, _
            .OrderID = Guid.NewGuid(), _
            .Hand = "L", _
            .Style = 1, _
            .Height = 18, _
            .Width = 36, _
            .Quantity = 2 _
        })
        orderDetails.Add(New OrderDetail() With { _
            .ID = 2, _
            .OrderID = Guid.NewGuid(), _
            .Hand = "R", _
            .Style = 2, _
            .Height = 12, _
            .Width = 24, _
            .Quantity = 2 _
        })
        orderDetails.Add(New OrderDetail() With { _
            .ID = 3, _
            .OrderID = Guid.NewGuid(), _
            .Hand = "R", _
            .Style = 5, _
            .Height = 18, _
            .Width = 48, _
            .Quantity = 2 _
        })
        orderDetails.Add(New OrderDetail() With { _
            .ID = 4, _
            .OrderID = Guid.NewGuid(), _
            .Hand = "L", _
            .Style = 1, _
            .Height = 24, _
            .Width = 60, _
            .Quantity = 2 _
        })

        Return orderDetails
    End Function

End Class
