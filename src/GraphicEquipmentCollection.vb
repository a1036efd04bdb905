' Keeps an ordered, typed list of GraphicEquipment and re-raises the items' own events as
' collection events, so a listener subscribes once to the collection instead of to each item. Add
' attaches the NewIPChanged and LedStateChanged handlers, and Remove and Clear detach them, so an
' item forwards events only while it is in the list. Before an item leaves the list, its refresh
' thread is stopped, and the code waits while processing window messages until Refreshing turns
' false.
Imports EGIS.ShapeFileLib
Imports System.ComponentModel

Public Class GraphicEquipmentCollection
    Inherits CollectionBase

    Public Event EquipmentAdded(ByRef sender As GraphicEquipment)
    Public Event NewIPChanged(sender As GraphicEquipment)
    Public Event EquipmentRemoving(ByVal item As GraphicEquipment)
    Public Event EquipmentRemoved()
    Public Event Cleared()
    Public Event LedStateChanged(sender As GraphicEquipment)

    Default ReadOnly Property Item(ByVal index As Integer) As GraphicEquipment
        Get
            Return Me.List(index)
        End Get
    End Property

    ''' <summary>
    ''' Searches the list in order and returns the first item with this label, or Nothing when no
    ''' item carries it.
    ''' </summary>
    Default ReadOnly Property Item(ByVal label As String) As GraphicEquipment
        Get
            For Each equipmnt As GraphicEquipment In Me.InnerList
                If equipmnt.GraphProperties.Label = label Then Return equipmnt
            Next
            Return Nothing
        End Get
    End Property

    ReadOnly Property Count As Integer
        Get
            Return Me.List.Count
        End Get
    End Property

    Public Sub Add(ByVal item As GraphicEquipment)
        ' Tag receives the position the item takes in the list; later removals do not renumber the
        ' tags of existing items.
        item.Tag = Me.List.Count
        Me.List.Add(item)
        AddHandler item.NewIPChanged, AddressOf OnItemNewIPChanged
        AddHandler item.LedStateChanged, AddressOf OnLedStateChanged
        RaiseEvent EquipmentAdded(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        Dim equipment As GraphicEquipment = Me(index)
        ' EquipmentRemoving fires while the item is still in the list, so handlers can still find
        ' it there.
        RaiseEvent EquipmentRemoving(equipment)
        equipment.StopRefreshThread()
        ' Application.DoEvents keeps the message loop running during this busy wait, so the window
        ' stays responsive until the refresh ends.
        Do While equipment.Refreshing
            Application.DoEvents()
        Loop
        RemoveHandler equipment.NewIPChanged, AddressOf OnItemNewIPChanged
        RemoveHandler equipment.LedStateChanged, AddressOf OnLedStateChanged
        If Me.List.Contains(equipment) Then Me.List.Remove(equipment)
        RaiseEvent EquipmentRemoved()
    End Sub

    Public Sub Remove(ByVal equipment As GraphicEquipment)
        Dim index As Integer = Me.List.IndexOf(equipment)
        Me.Remove(index)
    End Sub


    Public Sub Clear()
        ' Every refresh thread is stopped and awaited before any handler is detached or the list
        ' is emptied; a single Cleared event is raised instead of per-item removal events.
        For i As Integer = 0 To Count - 1
            Me(i).StopRefreshThread()
            Do While Me(i).Refreshing
                Application.DoEvents()
            Loop
        Next
        For Each equipmnt As GraphicEquipment In Me.InnerList
            RemoveHandler equipmnt.NewIPChanged, AddressOf OnItemNewIPChanged
            RemoveHandler equipmnt.LedStateChanged, AddressOf OnLedStateChanged
        Next
        Me.List.Clear()
        RaiseEvent Cleared()
    End Sub

    Public Function IndexOf(ByVal label As String) As Integer
        For index As Integer = 0 To Me.List.Count - 1
            If CType(Me.List(index), GraphicEquipment).GraphProperties.Label = label Then Return index
        Next
        Return -1
    End Function

    Public Function IndexOf(ByVal item As GraphicEquipment) As Integer
        Return Me.InnerList.IndexOf(item)
    End Function

    Public Function Contains(ByVal equipment As GraphicEquipment) As Boolean
        Return Me.InnerList.Contains(equipment)
    End Function

    Private Sub OnItemNewIPChanged(ByVal sender As IGraphicEquipment)
        RaiseEvent NewIPChanged(sender)
    End Sub

    Private Sub OnLedStateChanged(sender As IGraphicEquipment)
        RaiseEvent LedStateChanged(sender)
    End Sub

End Class
