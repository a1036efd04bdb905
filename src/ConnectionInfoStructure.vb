''' <summary>
''' Pairs two graphic equipment endpoints of a connection and records whether it is duplex.
''' </summary>
Public Structure ConnectionInfoStructure
    Dim ConnectionFrom As GraphicEquipment
    Dim ConnectionTo As GraphicEquipment
    Dim IsDuplex As Boolean
End Structure
