''' <summary>
''' A typed list of Slot objects built on CollectionBase.
''' </summary>
Public Class SlotCollection
    Inherits System.Collections.CollectionBase

    Default Public ReadOnly Property Item(ByVal index As Integer) As Slot
        Get
            Return CType(InnerList.Item(index), Slot)
        End Get
    End Property

    ReadOnly Property Count() As Integer
        Get
            Return InnerList.Count
        End Get
    End Property

    Public Sub Add(ByVal item As Slot)
        InnerList.Add(item)
    End Sub

    ''' <summary>
    ''' Scans the whole list and returns the first item whose SlotNumber equals Slot, or Nothing if none
    ''' match.
    ''' </summary>
    Public Function GetItemBySlot(ByVal Slot As Integer) As Slot
        For Each item As Slot In InnerList
            If item.SlotNumber = Slot Then
                Return item
            End If
        Next

        Return Nothing
    End Function
End Class
