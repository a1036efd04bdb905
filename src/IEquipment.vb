' Defines what any equipment polled over SNMP must expose: its address, port, protocol version,
' security fields and a list of third-party alarm fields.
Imports MyClasses.CommunicationProtocols.SnmpManager.Manager

Public Interface IEquipment

    ''' <summary>
    ''' Passes the previous address, so handlers can compare it with the current IpAddress value.
    ''' </summary>
    Event IpAddressChanged(ByVal oldAddress As String)

    Property IpAddress() As String
    ReadOnly Property SnmpManager() As MyClasses.CommunicationProtocols.SnmpManager.Manager
    Property SnmpPort() As Integer
    Property SnmpVersion() As SnmpVersion
    Property SnmpSecFields() As SnmpSecurityFields

    Property AlarmFields() As List(Of ThirdPartsAlarmField)
End Interface
