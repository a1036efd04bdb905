''' <summary>
''' Holds OtherPoint objects and subscribes to each one's events in Add. A point's coordinate change
''' is re-raised as PointLatLonChanged. A point's Timeout removes it from the list and raises
''' OtherPointRemoved.
''' </summary>
Public Class OtherPointCollection
     Inherits CollectionBase

    Public Event PointLatLonChanged()

    Public Event OtherPointRemoved()

    Default Public ReadOnly Property Item(Id As UInt16) As OtherPoint
        Get
            ' This is a linear scan that returns the first point with a matching Id, so with
            ' duplicate Ids the later points are unreachable here; it returns Nothing when none
            ' match.
            For Each p As OtherPoint In InnerList
                If p.Id = Id Then Return p
            Next
            Return Nothing
        End Get
    End Property

    Public ReadOnly Shadows Property Count As Integer
        Get
            Return MyBase.Count
        End Get
    End Property

    Public Sub Add(point As OtherPoint)
        AddHandler point.LatLonChanged, AddressOf OnPointLatLonChanged
        AddHandler point.Timeout, AddressOf Item_Timeout
        InnerList.Add(point)
    End Sub

    Private Sub Item_Timeout(sender As OtherPoint)
        InnerList.Remove(sender)
        RaiseEvent OtherPointRemoved()
    End Sub

    Private Sub OnPointLatLonChanged()
        RaiseEvent PointLatLonChanged()
    End Sub
End Class
