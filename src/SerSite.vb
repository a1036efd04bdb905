''' <summary>
''' Defines two serializable site shapes holding a name, position and equipment list; SerSite_2
''' differs only by listing SerEquipment_2.
''' </summary>
<Serializable()> _
Public Class SerSite
    Public Property SiteName As String
    Public Property Location As Point
    Public Property SerEquipments As IList(Of SerEquipment)
End Class

<Serializable()> _
Public Class SerSite_2
    Public Property SiteName As String
    Public Property Location As Point
    Public Property SerEquipments As IList(Of SerEquipment_2)
End Class
