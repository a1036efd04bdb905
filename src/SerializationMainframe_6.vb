''' <summary>
''' Adds HttpPort, EquipmentType, ImageIndex and ThirdPartsAlarmFields to the
''' SerializationMainframe_5 layout. Fields stay fixed so files saved with this type still load.
''' </summary>
<Serializable()>
Public Class SerializationMainframe_6
    Public Label As String
    Public Selected As Boolean
    Public ConnectingToDuplexEnabled As Boolean
    Public ConnectingToSimplexEnabled As Boolean
    Public red As Boolean
    Public CurrentIP As NetAddress
    Public SnmpPort As UShort 'Snmp Port at which the NCC equipment can be contacted
    Public TelnetPort As UShort 'Port where the telnet client can connect with the equipment
    Public FtpControlPort As UShort 'Port where the Ftp Client can connect with the equipment
    Public FtpDataPort As Integer 'Port where the Ftp Client can send and receive data with the equipment
    Public HttpPort As UShort
    Public ConnectedTo As SerializationConnectionCollection
    Public ConnectionFrom As SerializationConnectionCollection
    Public EmailAlertEnabled As Boolean
    Public EquipmentType As SerializationEquipmentType
    Public ImageIndex As Integer
    ''' <summary>
    ''' Each entry holds its own OID and alarm conditions.
    ''' </summary>
    Public ThirdPartsAlarmFields As List(Of ThirdPartsAlarmField)
    Public Location As Point
End Class
