Imports System.IO
Imports MyClasses.CommunicationProtocols.SnmpManager
Imports MyClasses.CommunicationProtocols.SnmpManager.Manager

''' <summary>Debian's snmpd on a loopback port, with a config this fixture writes; stopped at the end.</summary>
Public Class SnmpdFixture
    Implements IDisposable

    Public Const Port As Integer = 16199
    Private ReadOnly _Process As Process
    Private ReadOnly _Dir As String = Path.Combine(Path.GetTempPath(), "mivetro-snmpd-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(_Dir)
        File.WriteAllLines(Path.Combine(_Dir, "snmpd.conf"), {
            "rocommunity public 127.0.0.1",
            "rwcommunity private 127.0.0.1",
            "createUser shauser SHA ""authpass123"" AES ""privpass123""",
            "createUser md5user MD5 ""authpass456"" DES ""privpass456""",
            "rwuser shauser priv",
            "rouser md5user priv"})
        Dim psi As New ProcessStartInfo("/usr/sbin/snmpd", "-f -Lf /dev/null -C -c " & Path.Combine(_Dir, "snmpd.conf") & " udp:127.0.0.1:" & Port) With {.UseShellExecute = False}
        psi.EnvironmentVariables("SNMP_PERSISTENT_DIR") = Path.Combine(_Dir, "persist")
        _Process = Process.Start(psi)
        ' Wait until the agent answers.
        For i = 1 To 50
            Try
                Call New Manager().Get(SnmpVersion.Version2c, "public", "1.3.6.1.2.1.1.1.0", "127.0.0.1", Port, False, 200)
                Exit For
            Catch ex As Exception
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _Process.HasExited Then _Process.Kill()
        _Process.WaitForExit()
        Directory.Delete(_Dir, True)
    End Sub
End Class

Public Class SnmpManagerTests
    Implements IClassFixture(Of SnmpdFixture)

    Private Const SysDescr As String = "1.3.6.1.2.1.1.1.0"
    Private Const SysContact As String = "1.3.6.1.2.1.1.4.0"
    Private Const SysLocation As String = "1.3.6.1.2.1.1.6.0"

    Public Sub New(fixture As SnmpdFixture)
    End Sub

    <Fact>
    Public Sub V2cSetWithWriteCommunityIsReadBackWithReadCommunity()
        Dim m As New Manager
        Dim text As String = "rack " & Guid.NewGuid.ToString("N").Substring(0, 6)
        m.Set(SnmpVersion.Ver2, "private", SysContact, text, SnmpValueType.OctetString, "127.0.0.1", SnmpdFixture.Port, True, 1000)
        Dim v As SnmpVariable = m.Get(SnmpVersion.SnmpV2C, "public", SysContact, "127.0.0.1", SnmpdFixture.Port, True, 1000)
        Assert.Equal(SnmpValueType.OCTET_STRING, v.ValueType)
        Assert.Equal(text, v.Value)
    End Sub

    <Fact>
    Public Sub V1WrongCommunityGetsNoAnswerAndThrows()
        Dim m As New Manager
        Dim ex = Assert.ThrowsAny(Of Exception)(Function() m.Get(SnmpVersion.SNMPv1_v2, "wrong", SysDescr, "127.0.0.1", SnmpdFixture.Port, False, 300))
        Assert.Contains("Timeout", ex.Message)
    End Sub

    <Fact>
    Public Sub V2cSetOfReadOnlyObjectReportsNotWritable()
        Dim ex = Assert.ThrowsAny(Of Exception)(Function() New Manager().Set(SnmpVersion.Version2c, "private", SysDescr, "x", SnmpValueType.OctetString, "127.0.0.1", SnmpdFixture.Port, False, 1000))
        Assert.Contains("notWritable (17)", ex.Message)
    End Sub

    <Fact>
    Public Sub V3ShaAesSetAndGetRoundTrip()
        Dim m As New Manager
        m.SetV3(SysLocation, "hall B", SnmpValueType.OctetString, "127.0.0.1", "shauser", AuthorizationProtocol.SHA, "authpass123", PrivacyProtocol.AES, "privpass123", SnmpdFixture.Port, True, 2000)
        Dim v = m.GetV3(SysLocation, "127.0.0.1", "shauser", AuthorizationProtocol.SHA, "authpass123", PrivacyProtocol.AES, "privpass123", SnmpdFixture.Port, True, 2000)
        Assert.Equal("hall B", v.Value)
    End Sub

    <Fact>
    Public Sub V3Md5DesGetReadsTheAgent()
        Dim v = New Manager().GetV3(SysDescr, "127.0.0.1", "md5user", AuthorizationProtocol.MD5, "authpass456", PrivacyProtocol.DES, "privpass456", SnmpdFixture.Port, True, 2000)
        Assert.Equal(SnmpValueType.OctetString, v.ValueType)
        Assert.False(String.IsNullOrEmpty(v.Value))
    End Sub

    <Fact>
    Public Sub V3UnknownUserOrWrongPassphraseIsRefused()
        Dim m As New Manager
        Dim ex = Assert.ThrowsAny(Of Exception)(Function() m.GetV3(SysDescr, "127.0.0.1", "nobody", AuthorizationProtocol.SHA, "authpass123", PrivacyProtocol.AES, "privpass123", SnmpdFixture.Port, False, 2000))
        Assert.Contains("unknown user name", ex.Message)
        ex = Assert.ThrowsAny(Of Exception)(Function() m.GetV3(SysDescr, "127.0.0.1", "shauser", AuthorizationProtocol.SHA, "wrongpass99", PrivacyProtocol.AES, "privpass123", SnmpdFixture.Port, False, 2000))
        Assert.Contains("wrong digest", ex.Message)
    End Sub

End Class
