''' <summary>
''' Adds AllowedFailedRequestes to the SerializationMainframe_8 layout. The field name is part of
''' the saved layout and must stay exactly as written.
''' </summary>
<Serializable()>
Public Class SerializationMainframe_9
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
    Public HttpPort As UShort
    Public ConnectedTo As SerializationConnectionCollection
    Public ConnectionFrom As SerializationConnectionCollection
    Public EmailAlertEnabled As Boolean

    Public OfflineAsAlarm As Boolean
    ''' <summary>
    ''' No range check in this class, so zero and negative counts are stored as given.
    ''' </summary>
    Public AllowedFailedRequestes As Integer

    Public EquipmentType As SerializationEquipmentType
    Public ImageIndex As Integer
    Public ThirdPartsAlarmFields As List(Of ThirdPartsAlarmField)
    Public Location As Point
End Class
