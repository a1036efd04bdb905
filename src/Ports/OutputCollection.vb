' Typed list of Output controls stored in CollectionBase's InnerList. OutputAdded is raised after
' each Add, and OutputRemoved after Remove or Clear. The events carry no arguments, so listeners
' must read the collection again.
Namespace Ports


Public Class OutputCollection
    Inherits CollectionBase

    Public Event OutputAdded()
    Public Event OutputRemoved()

    Public Sub New()

    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As Output
        Get
            Return CType(InnerList.Item(index), Output)
        End Get
    End Property

    Public Shadows ReadOnly Property Count() As Integer
        Get
            Return InnerList.Count
        End Get
    End Property

    Public Sub Add(ByVal item As Output)
        InnerList.Add(item)
        RaiseEvent OutputAdded()
    End Sub

    Public Sub Remove(ByVal item As Output)
        ' OutputRemoved is raised even when the item was not in the list, because the list's
        ' Remove simply does nothing in that case.
        InnerList.Remove(item)
        RaiseEvent OutputRemoved()
    End Sub

    Public Overloads Sub Clear()
        InnerList.Clear()
        RaiseEvent OutputRemoved()
    End Sub

End Class


End Namespace
