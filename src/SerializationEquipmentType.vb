''' <summary>
''' A serializable tag separating a Mainframe, which is zero, from ThirdPartsEquipment, which is
''' one.
''' </summary>
<Serializable()> _
Public Enum SerializationEquipmentType
    Mainframe
    ThirdPartsEquipment

End Enum
