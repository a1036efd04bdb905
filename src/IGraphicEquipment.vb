' Defines the contract for an equipment item drawn on a map. It exposes the wrapped IEquipment and
' its graphic properties. It raises events for user actions such as moving, clicking, removing and
' editing configurations. Address and label changes also pass the previous value, and alarm events
' cover tooltips, email, fault and ok. Callers can stop or force a refresh, toggle the menu,
' recompute height and read one OID through SnmpGet.
Imports MyClasses.CommunicationProtocols.SnmpManager
Imports MyClasses.CommunicationProtocols.SnmpManager.Manager

Public Interface IGraphicEquipment

    Property Equipment As IEquipment
    ReadOnly Property GraphProperties As IGraphicProperties
    ReadOnly Property Refreshing As Boolean


    'Events
    Event NewIPChanged(ByVal sender As IGraphicEquipment)
    Event MouseOver(ByVal sender As IGraphicEquipment)
    Event EndMove(ByVal sender As IGraphicEquipment)
    Event ManageClick(ByVal sender As IGraphicEquipment)
    Event Removing(ByVal sender As IGraphicEquipment)
    Event EditNewConfigs(ByVal sender As IGraphicEquipment)
    Event EditCurrentConfigs(ByVal sender As IGraphicEquipment)
    Event PortChanged(ByVal sender As IGraphicEquipment)
    Event IpAddressChanged(ByVal sender As IGraphicEquipment, ByVal oldAddress As String)
    Event LabelChanged(ByVal sender As IGraphicEquipment, ByVal oldLabel As String)

    Event RequireAlarmTooltip(ByVal sender As IGraphicEquipment, ByVal message As String)
    Event CloseAlarmTooltip(ByVal sender As IGraphicEquipment)
    Event SendEmail(ByVal sender As IGraphicEquipment, ByVal message As String)
    Event Fault(ByVal sender As IGraphicEquipment)
    Event Ok(ByVal sender As IGraphicEquipment)
    Event MenuClosed(ByVal sender As IGraphicEquipment)
    Event MonitorinfFieldsClick(sender As IGraphicEquipment)

    ''' <summary>
    ''' This is a nested delegate type, not an event, so implementers are not required to raise
    ''' anything through it.
    ''' </summary>
    Delegate Sub LedStateChangedEventHandler(ByVal sender As IGraphicEquipment)

    Sub StopRefreshThread()
    Sub DisableMenu()
    Sub EnableMenu()
    Sub ForceRefresh()
    Sub ReCalcHeight()
    Function SnmpGet(ByVal OID As String) As SnmpVariable

End Interface
