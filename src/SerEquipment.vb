' Serializable data classes hold one piece of equipment's settings: its label, address, SNMP port,
' version and security values, managing application, alert options, alarm fields, monitoring items
' and mainframe ports and connections. SerEquipment and SerEquipment_2 share every field except
' MainframeFields. Their MainframeFields types differ only in that SerMainframeFields_2 adds
' EmpPort and SshPort. The only code beyond fields and properties is constructors that copy their
' arguments in. Because every class is marked <Serializable()>, a formatter that honors it writes
' and reads all of their fields, including community strings and phrases.
Imports MyClasses
Imports MyClasses.CommunicationProtocols.SnmpManager

<Serializable()>
Public Class SerEquipment

    Public Property Label As String
    Public Property CurrentIP As NetAddress
    Public Property SnmpPort As UShort
    Public Property SnmpVersion As Manager.SnmpVersion
    ''' <summary>
    ''' Each new instance starts with its own security-fields object, while AlarmFields,
    ''' MonitoringItems and MainframeFields stay Nothing until a caller assigns them.
    ''' </summary>
    Public Property SnmpSecFields As New SerSnmpSecurityFields
    Public Property ManagingApplicationPath As String = Nothing
    Public Property ManagingApplicationArguments As String = Nothing
    Public Property EmailAlertEnabled As Boolean
    Public Property OfflineAsAlarm As Boolean
    Public Property AllowedSnmpFault As Integer
    Public Property ImageIndex As Integer
    Public Property AlarmFields As List(Of ThirdPartsAlarmField)
    Public Property MonitoringItems As List(Of MonitoringItem)

    ''' <summary>
    ''' This is the only member whose type differs from SerEquipment_2, so the two classes cannot be
    ''' used in place of each other.
    ''' </summary>
    Public Property MainframeFields As SerMainframeFields
End Class


<Serializable()>
Public Class SerMainframeFields
    Public Property TelnetPort As UShort 'Port where the telnet client can connect with the equipment
    Public Property FtpControlPort As UShort 'Port where the Ftp Client can connect with the equipment
    Public Property FtpDataPort As Integer 'Port where the Ftp Client can send and receive data with the equipment
    Public Property ConnectedTo As SerializationConnectionCollection
    Public Property ConnectionFrom As SerializationConnectionCollection
End Class


<Serializable()>
Public Class SerEquipment_2

    Public Property Label As String
    Public Property CurrentIP As NetAddress
    Public Property SnmpPort As UShort
    Public Property SnmpVersion As Manager.SnmpVersion
    ''' <summary>
    ''' Like SerEquipment, each new instance starts with its own security-fields object.
    ''' </summary>
    Public Property SnmpSecFields As New SerSnmpSecurityFields
    Public Property ManagingApplicationPath As String = Nothing
    Public Property ManagingApplicationArguments As String = Nothing
    Public Property EmailAlertEnabled As Boolean
    Public Property OfflineAsAlarm As Boolean
    Public Property AllowedSnmpFault As Integer
    Public Property ImageIndex As Integer
    Public Property AlarmFields As List(Of ThirdPartsAlarmField)
    Public Property MonitoringItems As List(Of MonitoringItem)

    Public Property MainframeFields As SerMainframeFields_2
End Class


<Serializable()>
Public Class SerSnmpSecurityFields
    Public Property SnmpReadCommunity As String
    Public Property SnmpWriteCommunity As String
    Public Property User As String
    Public Property Authentication As Manager.AuthorizationProtocol
    Public Property AuthPhrase As String
    Public Property Privacy As Manager.PrivacyProtocol
    Public Property PrivPhrase As String
End Class


<Serializable()>
Public Class SerMainframeFields_2
    ''' <summary>
    ''' EmpPort and SshPort exist only here, not in SerMainframeFields.
    ''' </summary>
    Public Property EmpPort As UShort
    Public Property SshPort As UShort
    Public Property TelnetPort As UShort 'Port where the telnet client can connect with the equipment
    Public Property FtpControlPort As UShort 'Port where the Ftp Client can connect with the equipment
    Public Property FtpDataPort As Integer 'Port where the Ftp Client can send and receive data with the equipment
    Public Property ConnectedTo As SerializationConnectionCollection
    Public Property ConnectionFrom As SerializationConnectionCollection
End Class


<Serializable()>
Public Class MonitoringVarItem
    Public Location As Mainframe.Board.BoardLocation
    Public VarName As String

    ''' <summary>
    ''' There is no parameterless constructor, so both a location and a variable name must be
    ''' supplied.
    ''' </summary>
    Public Sub New(location As Mainframe.Board.BoardLocation, varName As String)
        Me.Location = location
        Me.VarName = varName

    End Sub
End Class


<Serializable()>
Public Class MonitoringItem
    Public Property OID As String
    Public Property Type As Manager.SnmpValueType
    Public Property Name As String
    Public Property DecimalPlaces As Integer
    ''' <summary>
    ''' The initializer matters only for the single-argument constructor, which leaves Unit as ""
    ''' while Name stays Nothing and DecimalPlaces stays 0.
    ''' </summary>
    Public Property Unit As String = ""

    ''' <summary>
    ''' Unit is overwritten with whatever is passed, so passing Nothing replaces the "" default.
    ''' </summary>
    Public Sub New(oid As String, type As Manager.SnmpValueType, name As String, decimalPlaces As Integer, unit As String)
        Me.OID = oid
        Me.Type = type
        Me.Name = name
        Me.DecimalPlaces = decimalPlaces
        Me.Unit = unit
    End Sub

    ''' <summary>
    ''' Only OID is set, so for example New MonitoringItem("x") gives Type its default value, Name
    ''' Nothing, DecimalPlaces 0 and Unit "".
    ''' </summary>
    Public Sub New(oid As String)
        Me.OID = oid
    End Sub
End Class
