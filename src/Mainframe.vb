' Two IEquipment implementations sit here. MainframeEquipment adapts the Mainframe base class: it
' forwards the IP address to the base and takes port and manager from Mfr2Compatibility.SNMP.
' ThirdPartsEquipment keeps every setting itself. Both raise IpAddressChanged with the previous
' address whenever the address is set. SnmpSecurityFields carries the credentials either class
' exposes.
Imports MyClasses.Mainframe

Friend Class MainframeEquipment
    Inherits MyClasses.Mainframe
    Implements IEquipment

    Public Overloads Property AlarmFields() As List(Of ThirdPartsAlarmField) Implements IEquipment.AlarmFields
        Get
            ' Each read builds a new one-entry list: an octet-string field at the OID of the board
            ' variable keyed "Alarm Status", with "Actual" as its alarm condition.
            Dim CurrentField As New ThirdPartsAlarmField(MainBoard.Variables("Alarm Status").OID, ThirdPartsAlarmFieldType.OctetString)
            CurrentField.OctetStringAlarmConditions.Add("Actual")

            Return New List(Of ThirdPartsAlarmField)({CurrentField})
        End Get
        Set(value As List(Of ThirdPartsAlarmField))

        End Set
    End Property

    Public Overloads Property IpAddress As String Implements IEquipment.IpAddress
        Get
            Return MyBase.IpAddress
        End Get
        Set(value As String)
            ' The old address is saved before assignment so handlers receive the previous value.
            ' The event fires on every set, even when the value is unchanged.
            Dim OldIp As String = MyBase.IpAddress
            MyBase.IpAddress = value
            RaiseEvent IpAddressChanged(OldIp)
        End Set
    End Property

    Public Overloads Property SnmpPort As Integer Implements IEquipment.SnmpPort
        Get
            ' The port lives in Mfr2Compatibility.SNMP, not in a field of this class, so reads and
            ' writes go straight through to that object.
            Return Mfr2Compatibility.SNMP.Port
        End Get
        Set(value As Integer)
            Mfr2Compatibility.SNMP.Port = value
        End Set
    End Property

    Public Overloads Property SnmpSecFields As SnmpSecurityFields Implements IEquipment.SnmpSecFields

    Public Overloads Property SnmpVersion As MyClasses.CommunicationProtocols.SnmpManager.Manager.SnmpVersion Implements IEquipment.SnmpVersion
        Get
            Return Nothing
        End Get
        Set(value As MyClasses.CommunicationProtocols.SnmpManager.Manager.SnmpVersion)

        End Set
    End Property

    Public Overloads ReadOnly Property SnmpManager As MyClasses.CommunicationProtocols.SnmpManager.Manager Implements IEquipment.SnmpManager
        Get
            Return Mfr2Compatibility.SNMP.Manager
        End Get
    End Property

    Public Sub New(ByVal IpAddress As String)
        MyBase.New(IpAddress)

        ' The auto-property starts as Nothing, so it is created here and both community strings
        ' are set to "public".
        SnmpSecFields = New SnmpSecurityFields
        SnmpSecFields.ReadCommunity = "public"
        SnmpSecFields.WriteCommunity = "public"
    End Sub

    Public Event IpAddressChanged(ByVal PrevIp As String) Implements IEquipment.IpAddressChanged
End Class

''' <summary>
''' Community strings serve community-based SNMP access; user, protocols and passphrases serve
''' user-based SNMPv3 security.
''' </summary>
Public Class SnmpSecurityFields
    Property ReadCommunity As String
    Property WriteCommunity As String
    Property User As String
    Property Authorization As MyClasses.CommunicationProtocols.SnmpManager.Manager.AuthorizationProtocol
    Property AuthPhrase As String
    Property Privacy As MyClasses.CommunicationProtocols.SnmpManager.Manager.PrivacyProtocol
    Property PrivPhrase As String
End Class

Friend Class ThirdPartsEquipment
    Implements IEquipment

    Private _IpAddress As String

    Property AlarmFields As List(Of ThirdPartsAlarmField) Implements IEquipment.AlarmFields
    Property IpAddress As String Implements IEquipment.IpAddress
        Get
            Return _IpAddress
        End Get
        Set(value As String)
            Dim OldIp As String = _IpAddress
            _IpAddress = value
            RaiseEvent IpAddressChanged(OldIp)
        End Set
    End Property
    ''' <summary>
    ''' Defaults to 161, the standard SNMP agent port.
    ''' </summary>
    Property SnmpPort As Integer = 161 Implements IEquipment.SnmpPort
    Property SnmpVersion As MyClasses.CommunicationProtocols.SnmpManager.Manager.SnmpVersion Implements IEquipment.SnmpVersion
    Property SnmpSecFields As SnmpSecurityFields = New SnmpSecurityFields Implements IEquipment.SnmpSecFields
    ''' <summary>
    ''' Each instance gets its own Manager, created when the object is constructed.
    ''' </summary>
    ReadOnly Property SnmpManager As MyClasses.CommunicationProtocols.SnmpManager.Manager = New MyClasses.CommunicationProtocols.SnmpManager.Manager Implements IEquipment.SnmpManager

    Public Sub New(ByVal IpAddress As String)
        ' The backing field is written directly, so no IpAddressChanged event is raised during
        ' construction.
        _IpAddress = IpAddress
    End Sub

    Public Event IpAddressChanged(ByVal PrevIp As String) Implements IEquipment.IpAddressChanged
End Class
