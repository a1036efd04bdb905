''' <summary>
''' Connections store a site index and a mainframe index, each a Byte from 0 to 255, in a
''' collection.
''' </summary>
<Serializable()> Public Class SerializationConnection
    Public SiteIndex As Byte
    Public MainframeIndex As Byte
End Class

<Serializable()> Public Class SerializationConnectionCollection
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal item As SerializationConnection)
        MyBase.InnerList.Add(item)
    End Sub
End Class
