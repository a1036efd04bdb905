''' <summary>
''' Keeps a list of SubMenuGraphPanel objects, looked up by their Title, and acts as the single
''' point where their events meet. Add subscribes to each panel's ApplyClick and Closing events.
''' Apply clicks are re-raised as ItemApplyClick. A Closing panel is pulled from its parent's
''' controls, dropped from the list, unsubscribed and disposed. GetPanelLocation hands out a
''' starting point that goes back to (100, 70) whenever the list is empty.
''' </summary>
Public Class SubMenuGraphPanelCollection
    Inherits CollectionBase

    Private PanelLocation As New Point(100, 70)
    Default Public ReadOnly Property Item(ByVal Title As String) As SubMenuGraphPanel
        Get
            ' Scans in insertion order and returns the first panel with a matching title, or
            ' Nothing; Add does not reject duplicate titles.
            For Each panel As SubMenuGraphPanel In InnerList
                If panel.Title = Title Then Return panel
            Next
            Return Nothing
        End Get
    End Property
    Public Shadows ReadOnly Property Count() As Integer
        Get
            Return InnerList.Count
        End Get
    End Property

    Public Sub Add(ByVal item As SubMenuGraphPanel)
        AddHandler item.ApplyClick, AddressOf Item_ApplyClick
        AddHandler item.Closing, AddressOf Item_Closing

        MyBase.InnerList.Add(item)
    End Sub
    Public Function Contains(ByVal Title As String) As Boolean
        For Each item As SubMenuGraphPanel In InnerList
            If item.Title = Title Then Return True
        Next
        Return False
    End Function
    Public Function ToArray() As SubMenuGraphPanel()
        Dim arr(Me.InnerList.Count - 1) As SubMenuGraphPanel
        For i As Integer = 0 To Me.InnerList.Count - 1
            arr(i) = Me.InnerList.Item(i)
        Next
        Return arr
    End Function
    Public Function GetPanelLocation() As Point
        If MyBase.Count = 0 Then PanelLocation = New Point(100, 70)
        Return PanelLocation
    End Function

    Public Event ItemApplyClick(ByVal sender As SubMenuGraphPanel, ByRef setResult As Boolean)
    ''' <summary>
    ''' setResult is passed ByRef through RaiseEvent, so a value set by any ItemApplyClick handler
    ''' flows back to the panel that raised ApplyClick.
    ''' </summary>
    Private Sub Item_ApplyClick(ByVal sender As SubMenuGraphPanel, ByRef setResult As Boolean)
        RaiseEvent ItemApplyClick(sender, setResult)
    End Sub
    Private Sub Item_Closing(ByVal sender As SubMenuGraphPanel)
        ' The panel must still have a Parent here, or this line throws before the list entry and
        ' handlers are removed.
        sender.Parent.Controls.Remove(sender)
        MyBase.InnerList.Remove(sender) 'elimino la miniapplicazione
        RemoveHandler sender.ApplyClick, AddressOf Item_ApplyClick
        RemoveHandler sender.Closing, AddressOf Item_Closing
        sender.Dispose()
    End Sub

End Class
