''' <summary>
''' Keeps 8192 Boolean flags, all False after construction, addressed by index; writes through the
''' default property go through CollectionBase's list, whose OnSetComplete hook raises
''' Item_CheckedChanged with that index.
''' </summary>
<Serializable()> Public Class ItemCollection
    Inherits CollectionBase

    Public Event Item_CheckedChanged(ByVal index As Integer)

    Public Sub New()
        For i = 0 To 8191
            List.Add(False)
        Next
    End Sub

    Public Default Property Item(ByVal index) As Boolean
        Get
            Return List(index)
        End Get
        Set(value As Boolean)
            List(index) = value
        End Set
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return MyBase.Count
        End Get
    End Property

    Protected Overrides Sub OnSetComplete(index As Integer, oldValue As Object, newValue As Object)
        MyBase.OnSetComplete(index, oldValue, newValue)
        ' Raised on every set, even when the new value equals the old one.
        RaiseEvent Item_CheckedChanged(index)
    End Sub

End Class
