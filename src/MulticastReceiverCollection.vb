''' <summary>
''' Holds MulticastReceiver objects keyed by port: the default indexer scans the list in order and
''' returns the first receiver whose Port matches, or Nothing. Add appends without checking
''' duplicates, so a repeated port always resolves to the earliest-added receiver.
''' </summary>
Public Class MulticastReceiverCollection
    Inherits System.Collections.CollectionBase


    Default ReadOnly Property _
      item(ByVal Port As Integer) As MulticastReceiver
        Get
            For Each _MulticastReceiver As MulticastReceiver In Me.InnerList
                If _MulticastReceiver.Port = Port Then Return _MulticastReceiver
            Next
            Return Nothing
        End Get
    End Property

    Public Sub Add(ByVal item As MulticastReceiver)
        Me.InnerList.Add(item)
    End Sub

End Class
