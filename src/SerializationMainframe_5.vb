''' <summary>
''' Field names and types here are the saved layout, so new fields go in a later numbered class and
''' not here.
''' </summary>
<Serializable()>
Public Class SerializationMainframe_5
    Public Label As String
    Public Selected As Boolean
    Public ConnectingToDuplexEnabled As Boolean
    Public ConnectingToSimplexEnabled As Boolean
    Public red As Boolean
    Public CurrentIP As NetAddress
    Public SnmpPort As UShort 'Snmp Port at which the NCC equipment can be contacted
    Public TelnetPort As UShort 'Port where the telnet client can connect with the equipment
    Public FtpControlPort As UShort 'Port where the Ftp Client can connect with the equipment
    ''' <summary>
    ''' Integer, while the other ports are UShort.
    ''' </summary>
    Public FtpDataPort As Integer 'Port where the Ftp Client can send and receive data with the equipment
    Public ConnectedTo As SerializationConnectionCollection
    Public ConnectionFrom As SerializationConnectionCollection
    Public EmailAlertEnabled As Boolean
    Public Location As Point
End Class
