''' <summary>
''' Describes how equipment appears on a site: its label, image index, online flag, LED colour,
''' whether removal is allowed, and the collections linked to and from it.
''' </summary>
Public Interface IGraphicProperties

    ReadOnly Property ParentSite As Site
    Property Label() As String
    Property ImageIndex() As Integer
    Property RemoveEnabled() As Boolean

    Property IsOnline As Boolean
    Property LedState As Common.LedColor
    ReadOnly Property ConnectedTo() As GraphicEquipmentCollection
    ReadOnly Property ConnectionFrom() As GraphicEquipmentCollection


    Delegate Sub LedStateChangedEventHandler()
    Delegate Sub RemoveEnableChangedEventHandler()
End Interface
