''' <summary>
''' Adds the SNMP read and write community strings to the SerializationMainframe_6 layout. Fields
''' stay fixed so files written with this type still load.
''' </summary>
<Serializable()>
Public Class SerializationMainframe_7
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
    ''' <summary>
    ''' Integer while the other ports are UShort, and the type is part of the saved layout.
    ''' </summary>
    Public FtpDataPort As Integer 'Port where the Ftp Client can send and receive data with the equipment
    Public HttpPort As UShort
    Public ConnectedTo As SerializationConnectionCollection
    Public ConnectionFrom As SerializationConnectionCollection
    Public EmailAlertEnabled As Boolean
    Public EquipmentType As SerializationEquipmentType
    Public ImageIndex As Integer
    Public ThirdPartsAlarmFields As List(Of ThirdPartsAlarmField)
    Public Location As Point
End Class
