''' <summary>
''' Keeps an ordered list of Site objects and raises an event after each add, remove or clear so
''' that listeners can follow it. Sites are found by position or by SiteName. Each added site's Tag
''' is set to the index it takes. Clear empties every site's GraphicEquipments before dropping the
''' sites.
''' </summary>
Public Class SiteCollection
    Inherits CollectionBase

    Public Event SiteAdded(newSite As Site)
    Public Event SiteRemoved(removedSite As Site)
    Public Event Cleared()

    Public Sub Add(FirstFree As Byte, width As Integer)
        Dim MyNewSite As New Site(width)
        MyNewSite.SiteName = "SITE " + CStr(FirstFree)

        ' Tag is read before the site is added, so it equals the new index; for example, with two
        ' sites present the new one gets Tag 2, Top 40 and Left 35, which stacks the sites
        ' diagonally.
        MyNewSite.Tag = Me.Count
        MyNewSite.Top = 20 + (MyNewSite.Tag * 10)
        MyNewSite.Left = 15 + (MyNewSite.Tag * 10)
        Me.List.Add(MyNewSite)
        RaiseEvent SiteAdded(MyNewSite)
    End Sub

    Public Sub Add(ByVal NewSite As Site)
        NewSite.Tag = Me.Count()
        Me.List.Add(NewSite)
        RaiseEvent SiteAdded(NewSite)
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As Site
        Get
            Return DirectCast(Me.List.Item(index), Site)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal name As String) As Site
        Get
            For Each mySite As Site In InnerList
                ' The first site whose name matches exactly is returned, and Nothing means no
                ' match.
                If mySite.SiteName = name Then Return mySite
            Next
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property Count() As Byte
        Get
            Return Me.List.Count
        End Get
    End Property

    Public ReadOnly Property NameList() As List(Of String)
        Get
            Dim MyReturnList As New List(Of String)
            For index As Integer = 0 To InnerList.Count - 1
                MyReturnList.Add(Me.Item(index).SiteName)
            Next
            Return MyReturnList
        End Get
    End Property

    Public Function GetIndexOf(SiteName As String) As Integer
        'Returns the INDEX of the given site in the collection
        If (Me.Count > 0) Then
            ' The Count > 0 check keeps this loop from running on an empty collection with an
            ' upper bound of -1.
            For X As Byte = 0 To Me.Count - 1
                If (Me.Item(X).SiteName = SiteName) Then Return X
            Next
        End If
        Return -1 'the given site is NOT in the collection
    End Function

    Public Sub Remove(site As Site)
        Me.List.Remove(site)
        RaiseEvent SiteRemoved(site)
    End Sub

    Public Shadows Sub Clear()
        For Each Site As Site In InnerList
            Site.GraphicEquipments.Clear()
        Next
        Me.List.Clear()
        RaiseEvent Cleared()
    End Sub

End Class
