''' <summary>
''' Drops HttpPort, which SerializationMainframe_11 has, and adds the managing application path and
''' arguments. Files written with this type carry no HTTP port.
''' </summary>
<Serializable()>
Public Class SerializationMainframe_12
    Public Label As String
    Public Selected As Boolean
    Public ConnectingToDuplexEnabled As Boolean
    Public ConnectingToSimplexEnabled As Boolean
    Public red As Boolean
    Public CurrentIP As NetAddress
    Public SnmpPort As UShort 'Snmp Port at which the NCC equipment can be contacted
    Public SnmpReadCommunity As String
    Public SnmpWriteCommunity As String
    Public TelnetPort As UShort 'Port where the telnet client can connect with the equipment
    Public FtpControlPort As UShort 'Port where the Ftp Client can connect with the equipment
    Public FtpDataPort As Integer 'Port where the Ftp Client can send and receive data with the equipment
    Public ConnectedTo As SerializationConnectionCollection
    Public ConnectionFrom As SerializationConnectionCollection
    Public EmailAlertEnabled As Boolean
    Public OfflineAsAlarm As Boolean
    Public AllowedFailedRequestes As Integer
    Public EquipmentType As SerializationEquipmentType
    Public ImageIndex As Integer
    Public ThirdPartsAlarmFields As List(Of ThirdPartsAlarmField)
    ''' <summary>
    ''' Both stay Nothing until a path and arguments are assigned.
    ''' </summary>
    Public ThirdPartsManagingApplicationPath As String = Nothing
    Public ThirdPartsManagingApplicationArguments As String = Nothing
    Public Location As Point

    'Monitoring stuff
    Public MonitoringItems As List(Of MonitoringVarItem)
    Public TpeMonitoringOIDs As List(Of String)
End Class
