''' <summary>
''' Defines a serializable mainframe record with a label, selection and connection flags, a network
''' address and ports, a position, and two connection collections for links to and from it.
''' </summary>
<Serializable()> _
Public Class SerializationMainframe_4
    Public Label As String
    Public Selected As Boolean
    Public ConnectingToDuplexEnabled As Boolean
    Public ConnectingToSimplexEnabled As Boolean
    Public red As Boolean
    Public CurrentIP As NetAddress
    Public SnmpPort As UShort
    Public TelnetPort As UShort
    Public FtpControlPort As UShort
    Public FtpDataPort As Integer
    Public ConnectedTo As SerializationConnectionCollection
    Public ConnectionFrom As SerializationConnectionCollection
    Public Location As Point
End Class
