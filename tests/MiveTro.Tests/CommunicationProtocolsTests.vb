' Integration tests that run the SNMP manager and the frame clients (FTP, Telnet, EMP) against
' real local processes over loopback. SnmpdFixture writes an snmpd config into a temp folder,
' starts the agent on a free UDP port and polls it until it answers. FrameStandInFixture starts
' the frame process through StandIns on four free TCP ports and polls its EMP port. xUnit creates
' each fixture once per test class through IClassFixture, the tests read the ports from the
' fixtures' shared fields, and Dispose stops the process before deleting its folder. The tests in
' FrameClientsTests share one frame, so the test that reboots it waits for it to come back before
' ending.
Imports System.IO
Imports MyClasses.CommunicationProtocols.SnmpManager
Imports MyClasses.CommunicationProtocols.SnmpManager.Manager

''' <summary>Debian's snmpd on a loopback port, with a config this fixture writes; stopped at the end.</summary>
Public Class SnmpdFixture
    Implements IDisposable

    ''' <summary>
    ''' The port is taken once, when the type initializes, by binding a UDP socket to port 0 on
    ''' loopback and reading the port the system assigned. The socket is closed again so snmpd can
    ''' bind it.
    ''' </summary>
    Public Shared ReadOnly Port As Integer = FreeUdpPort()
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
        ' -f keeps snmpd in the foreground, so the Process handle is the agent itself. -Lf
        ' /dev/null discards its log, -C skips the default config files so only the written one
        ' applies, and the last argument binds the agent to loopback on Port.
        Dim psi As New ProcessStartInfo("/usr/sbin/snmpd", "-f -Lf /dev/null -C -c " & Path.Combine(_Dir, "snmpd.conf") & " udp:127.0.0.1:" & Port) With {.UseShellExecute = False}
        ' Any persistent state snmpd writes goes into the fixture folder rather than a system
        ' path, so it is deleted along with that folder.
        psi.EnvironmentVariables("SNMP_PERSISTENT_DIR") = Path.Combine(_Dir, "persist")
        _Process = StandIns.Start(psi)
        ' Wait until the agent answers.
        For i = 1 To 50
            Try
                Call New Manager().Get(SnmpVersion.Version2c, "public", "1.3.6.1.2.1.1.1.0", "127.0.0.1", Port, False, 200)
                Exit For
            Catch ex As Exception
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Private Shared Function FreeUdpPort() As Integer
        Using u As New Net.Sockets.UdpClient(New Net.IPEndPoint(Net.IPAddress.Loopback, 0))
            Return CType(u.Client.LocalEndPoint, Net.IPEndPoint).Port
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The process is stopped first so that nothing still holds files in the folder when it is
        ' deleted.
        StandIns.Stop(_Process)
        Directory.Delete(_Dir, True)
    End Sub
End Class

Public Class SnmpManagerTests
    Implements IClassFixture(Of SnmpdFixture)

    ''' <summary>
    ''' sysDescr, sysContact and sysLocation from the MIB-II system group; sysDescr is read-only and
    ''' the other two are writable.
    ''' </summary>
    Private Const SysDescr As String = "1.3.6.1.2.1.1.1.0"
    Private Const SysContact As String = "1.3.6.1.2.1.1.4.0"
    Private Const SysLocation As String = "1.3.6.1.2.1.1.6.0"

    ''' <summary>
    ''' Taking the fixture makes xUnit start the agent before the first test of the class. The tests
    ''' reach it through SnmpdFixture.Port.
    ''' </summary>
    Public Sub New(fixture As SnmpdFixture)
    End Sub

    <Fact>
    Public Sub V2cSetWithWriteCommunityIsReadBackWithReadCommunity()
        Dim m As New Manager
        ' A new value is used on each run, so a value left by an earlier run cannot make the
        ' read-back pass.
        Dim text As String = "rack " & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' The value is written with the read-write community and read with the read-only one, so
        ' both community lines of the config are exercised.
        m.Set(SnmpVersion.Ver2, "private", SysContact, text, SnmpValueType.OctetString, "127.0.0.1", SnmpdFixture.Port, True, 1000)
        Dim v As SnmpVariable = m.Get(SnmpVersion.SnmpV2C, "public", SysContact, "127.0.0.1", SnmpdFixture.Port, True, 1000)
        Assert.Equal(SnmpValueType.OCTET_STRING, v.ValueType)
        Assert.Equal(text, v.Value)
    End Sub

    <Fact>
    Public Sub V1WrongCommunityGetsNoAnswerAndThrows()
        Dim m As New Manager
        ' The agent does not reply to an unknown community, so the call waits out its 300 ms, and
        ' the test expects an exception whose message contains "Timeout".
        Dim ex = Assert.ThrowsAny(Of Exception)(Function() m.Get(SnmpVersion.SNMPv1_v2, "wrong", SysDescr, "127.0.0.1", SnmpdFixture.Port, False, 300))
        Assert.Contains("Timeout", ex.Message)
    End Sub

    <Fact>
    Public Sub V2cSetOfReadOnlyObjectReportsNotWritable()
        ' The community may write, but sysDescr is read-only, so the agent answers with error
        ' status 17, notWritable, and the message is expected to carry both the name and the
        ' number.
        Dim ex = Assert.ThrowsAny(Of Exception)(Function() New Manager().Set(SnmpVersion.Version2c, "private", SysDescr, "x", SnmpValueType.OctetString, "127.0.0.1", SnmpdFixture.Port, False, 1000))
        Assert.Contains("notWritable (17)", ex.Message)
    End Sub

    <Fact>
    Public Sub V3ShaAesSetAndGetRoundTrip()
        Dim m As New Manager
        ' shauser is the v3 user granted rwuser, so the SET is authorized, and the GET then uses
        ' the same SHA/AES credentials.
        m.SetV3(SysLocation, "hall B", SnmpValueType.OctetString, "127.0.0.1", "shauser", AuthorizationProtocol.SHA, "authpass123", PrivacyProtocol.AES, "privpass123", SnmpdFixture.Port, True, 2000)
        Dim v = m.GetV3(SysLocation, "127.0.0.1", "shauser", AuthorizationProtocol.SHA, "authpass123", PrivacyProtocol.AES, "privpass123", SnmpdFixture.Port, True, 2000)
        Assert.Equal("hall B", v.Value)
    End Sub

    <Fact>
    Public Sub V3Md5DesGetReadsTheAgent()
        ' md5user has read access only, so this test only reads. The value is checked just to be a
        ' non-empty octet string.
        Dim v = New Manager().GetV3(SysDescr, "127.0.0.1", "md5user", AuthorizationProtocol.MD5, "authpass456", PrivacyProtocol.DES, "privpass456", SnmpdFixture.Port, True, 2000)
        Assert.Equal(SnmpValueType.OctetString, v.ValueType)
        Assert.False(String.IsNullOrEmpty(v.Value))
    End Sub

    <Fact>
    Public Sub V3UnknownUserOrWrongPassphraseIsRefused()
        Dim m As New Manager
        ' The two failures are expected to give different texts: an unknown user name is refused
        ' by name, and a known user with a wrong auth passphrase fails the digest check.
        Dim ex = Assert.ThrowsAny(Of Exception)(Function() m.GetV3(SysDescr, "127.0.0.1", "nobody", AuthorizationProtocol.SHA, "authpass123", PrivacyProtocol.AES, "privpass123", SnmpdFixture.Port, False, 2000))
        Assert.Contains("unknown user name", ex.Message)
        ex = Assert.ThrowsAny(Of Exception)(Function() m.GetV3(SysDescr, "127.0.0.1", "shauser", AuthorizationProtocol.SHA, "wrongpass99", PrivacyProtocol.AES, "privpass123", SnmpdFixture.Port, False, 2000))
        Assert.Contains("wrong digest", ex.Message)
    End Sub

End Class

''' <summary>The frame stand-in (stubs/frame/start) on loopback ports, over a fresh copy of the sample frame.</summary>
Public Class FrameStandInFixture
    Implements IDisposable

    ''' <summary>
    ''' All four ports are taken when the type initializes, one free TCP port each, in declaration
    ''' order.
    ''' </summary>
    Public Shared ReadOnly FtpPort As Integer = FreePort(), TelnetPort As Integer = FreePort(), SnmpPort As Integer = FreePort(), EmpPort As Integer = FreePort()
    Private ReadOnly _Process As Process
    Private ReadOnly _Dir As String = Path.Combine(Path.GetTempPath(), "mivetro-frame-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        ' StandIns.Start receives the folder and then the ports in FTP, Telnet, SNMP, EMP order.
        _Process = StandIns.Start("frame", _Dir, FtpPort, TelnetPort, SnmpPort, EmpPort)
        ' The script may build the stand-in first: wait until the EMP port answers.
        Dim emp As New MyClasses.CommunicationProtocols.EMP.EmpClient("root", "root") With {.Host = "127.0.0.1", .Port = EmpPort}
        For i = 1 To 240
            If emp.AreYouThere(500) Then Exit For
            Threading.Thread.Sleep(500)
        Next
        emp.Disconnect()
    End Sub

    Private Shared Function FreePort() As Integer
        ' Listening on port 0 makes the system pick a free port, and the listener is stopped at
        ' once so the frame process can bind it. The function's name serves as its return
        ' variable.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        StandIns.Stop(_Process)
        ' The Exists check lets Dispose finish even if the frame process never created the folder.
        If Directory.Exists(_Dir) Then Directory.Delete(_Dir, True)
    End Sub
End Class

Public Class FrameClientsTests
    Implements IClassFixture(Of FrameStandInFixture)

    Public Sub New(fixture As FrameStandInFixture)
    End Sub

    ''' <summary>
    ''' Each test builds its own client, always pointed at the frame's FTP control port on loopback.
    ''' </summary>
    Private Shared Function NewFtp(user As String, password As String) As MyClasses.CommunicationProtocols.FtpClient.FtpClient
        Return New MyClasses.CommunicationProtocols.FtpClient.FtpClient("127.0.0.1") With {
            .ControlPort = FrameStandInFixture.FtpPort, .Credentials = New Net.NetworkCredential(user, password)}
    End Function

    <Fact>
    Public Sub FtpUploadIsListedAndDownloadsTheSameBytes()
        Dim ftp = NewFtp("root", "root")
        Dim data() As Byte = Text.Encoding.UTF8.GetBytes("line 1" & vbLf & "line 2" & vbLf)
        ftp.UploadStream(data, "/tmp/protocols_test.txt", True)
        ' FullName is expected to join the listed folder and the item name.
        Dim item = ftp.GetList("/tmp", True).Single(Function(i) i.Name = "protocols_test.txt")
        Assert.Equal("/tmp/protocols_test.txt", item.FullName)
        Assert.Equal(MyClasses.CommunicationProtocols.FtpClient.FtpFileSystemObjectType.File, item.Type)
        ' A recursive listing reaches the menu files, each with the folder that holds it.
        Dim menu = ftp.GetList("/tmp", MyClasses.CommunicationProtocols.FtpClient.FtpListOption.Recursive, True).Single(Function(i) i.Name = "ekmfr.txt")
        ' Path is the folder that holds the item, not the item's own full name.
        Assert.Equal("/tmp/user_ram/menu/Current", menu.Path)
        Assert.Equal(data, ftp.DownloadStream("/tmp/protocols_test.txt", False))
        ' After a download called with False as its last argument, the client is expected to be
        ' disconnected.
        Assert.False(ftp.IsConnected)
    End Sub

    <Fact>
    Public Sub FtpAsyncDownloadOfMissingFileEndsWith550()
        Dim ftp = NewFtp("root", "root")
        ' The async download returns at once. The loop polls until progress reaches 100, an
        ' exception is stored, or 20 seconds pass.
        ftp.DownloadStreamAsync("/user_flash/no_such_file")
        Dim limit As Date = Now.AddSeconds(20)
        Do While ftp.ProgressPercentage <> 100 AndAlso ftp.AsyncException Is Nothing AndAlso Now < limit
            Threading.Thread.Sleep(20)
        Loop
        Assert.NotNull(ftp.AsyncException)
        ' 550 is the FTP reply for a file that is not available, and the message is expected to
        ' carry the code in brackets.
        Assert.Contains("[550]", ftp.AsyncException.Message)
        ftp.Disconnect()
    End Sub

    <Fact>
    Public Sub FtpCallsFromTwoThreadsOnOneSessionEachGetTheirOwnFile()
        Dim ftp = NewFtp("root", "root")
        ' The two files have different lengths, so bytes taken from the wrong reply cannot match
        ' the expected array.
        ftp.UploadStream({1, 2, 3}, "/tmp/thread_a", True)
        ftp.UploadStream({4, 5}, "/tmp/thread_b", True)
        ' A frame's refresh thread and an open panel read through the frame's one session.
        Dim other = Task.Run(Sub()
                                 For i As Integer = 1 To 30
                                     Assert.Equal(New Byte() {4, 5}, ftp.DownloadStream("/tmp/thread_b", True))
                                 Next
                             End Sub)
        For i As Integer = 1 To 30
            Assert.Equal(New Byte() {1, 2, 3}, ftp.DownloadStream("/tmp/thread_a", True))
        Next
        other.Wait()
        ftp.Disconnect()
    End Sub

    <Fact>
    Public Sub FtpWrongPasswordGives530()
        Dim ex = Assert.ThrowsAny(Of Exception)(Function() NewFtp("root", "wrong").GetList("/", False))
        ' 530 is the FTP reply for a failed login.
        Assert.Contains("[530]", ex.Message)
    End Sub

    <Fact>
    Public Sub FtpSessionLogsInAgainWhenCredentialsChange()
        Dim ftp = NewFtp("operator", "operator")
        ' Logged in as operator, the upload is refused with 550.
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() ftp.UploadStream({1}, "/tmp/by_operator", True))
        Assert.Contains("[550]", ex.Message)
        ' Replacing Credentials on the same client is expected to make the next call log in again,
        ' now as root, so this upload succeeds.
        ftp.Credentials = New Net.NetworkCredential("root", "root")
        ftp.UploadStream({1}, "/tmp/by_root", True)
        Assert.True(ftp.FileExists("/tmp/by_root", False))
    End Sub

    <Fact>
    Public Sub TelnetCommandReturnsItsOutputUpToThePrompt()
        Dim t As New Telnet.TelnetClient("127.0.0.1", FrameStandInFixture.TelnetPort)
        t.Connect("root", "root")
        Assert.True(t.Connected)
        ' Write returns the command's output followed by the shell prompt "# ", without the echoed
        ' command line.
        Dim output As String = t.Write("echo hello frame", 5000)
        Assert.Equal("hello frame" & vbLf & "# ", output)
        t.WriteAsync("cat /user_flash/ek_mfr2_revision", 5000)
        Dim limit As Date = Now.AddSeconds(10)
        ' Polls until the async write completes, reports an error, or 10 seconds pass.
        Do Until t.AsyncComplete OrElse t.AsyncErrorMessage.Length > 0 OrElse Now > limit
            Threading.Thread.Sleep(20)
        Loop
        Assert.Equal("", t.AsyncErrorMessage)
        ' The expected revision is read from the sample frame folder, five levels up from the test
        ' binaries, and the trailing prompt is trimmed off the response before comparing.
        Assert.Equal(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "frame", "sample", "user_flash", "ek_mfr2_revision")).Trim, t.AsyncResponse.TrimEnd("#"c, " "c).Trim)
        t.Disconnect()
        Assert.False(t.Connected)
    End Sub

    <Fact>
    Public Sub TelnetWrongPasswordIsRefused()
        Dim t As New Telnet.TelnetClient("127.0.0.1", FrameStandInFixture.TelnetPort)
        ' A refused login leaves the client disconnected.
        Assert.ThrowsAny(Of Exception)(Sub() t.Connect("root", "wrong"))
        Assert.False(t.Connected)
    End Sub

    <Fact>
    Public Sub SessionsTheFrameDroppedOnRebootEndTelnetWritesWithAnErrorAndRunFtpCallsOnANewSession()
        Dim t As New Telnet.TelnetClient("127.0.0.1", FrameStandInFixture.TelnetPort)
        t.Connect("root", "root")
        ' An FTP session kept from before the reboot, as the manager keeps it (SMS Apply reboots the frame).
        Dim ftp = NewFtp("root", "root")
        ' This call opens the FTP session that has to outlive the reboot.
        ftp.GetList("/tmp", True)
        ' The frame answers and closes the session, as DoReboot leaves it.
        t.Write("reboot", -1)
        ' The one-second pause gives the frame time to close the Telnet session before the next
        ' write.
        Threading.Thread.Sleep(1000)
        ' On the closed session the async write must complete with a "not connected" error instead
        ' of waiting for a reply.
        t.WriteAsync("echo after reboot", 5000)
        Dim limit As Date = Now.AddSeconds(10)
        Do Until t.AsyncComplete OrElse Now > limit
            Threading.Thread.Sleep(20)
        Loop
        Assert.True(t.AsyncComplete)
        Assert.Contains("not connected", t.AsyncErrorMessage)
        Assert.False(t.Connected)
        ' Once the frame is up again a new session logs in (the other tests need the frame).
        limit = Now.AddSeconds(60)
        ' Login is retried every 500 ms while the frame restarts. The When filter catches failures
        ' only until the 60-second limit; after that the exception propagates and fails the test.
        Do
            Try
                t.Connect("root", "root")
                Exit Do
            Catch ex As Exception When Now < limit
                Threading.Thread.Sleep(500)
            End Try
        Loop
        Assert.Equal("back" & vbLf & "# ", t.Write("echo back", 5000))
        t.Disconnect()
        ' The first FTP call after the reboot, on the kept session the frame dropped, works.
        Assert.Contains(ftp.GetList("/tmp", False), Function(i) i.Name = "user_ram")
    End Sub

    <Fact>
    Public Sub EmpFileAndVariableRoundTrip()
        Dim emp As New MyClasses.CommunicationProtocols.EMP.EmpClient("root", "root") With {.Host = "127.0.0.1", .Port = FrameStandInFixture.EmpPort}
        Assert.True(emp.AreYouThere(2000))
        ' The bytes include 0 and 255, so both ends of the byte range must survive the transfer.
        ' /tmp/emp_dir is not created beforehand.
        emp.PutFile("/tmp/emp_dir/a.bin", {1, 2, 0, 255})
        Assert.Equal(New Byte() {1, 2, 0, 255}, emp.GetFile("/tmp/emp_dir/a.bin"))
        Assert.True(emp.FileExists("/tmp/emp_dir/a.bin"))
        ' List is expected to report the file as a 4-byte entry that is not a directory.
        Assert.Contains(emp.List("/tmp/emp_dir"), Function(i) i.Name = "a.bin" AndAlso Not i.IsDirectory AndAlso i.Size = 4)
        emp.DeleteFile("/tmp/emp_dir/a.bin")
        Assert.False(emp.FileExists("/tmp/emp_dir/a.bin"))
        ' The root session is expected to have read-write access.
        Assert.Equal("rw", emp.Access)
        ' Meas En: slot 1 (node 3), 2nd VAR line, oidpart -1 -> part 1 + 3.
        emp.SetVariable("1.3.6.1.4.1.19222.1.3.4", "On")
        Assert.Equal("On", emp.GetVariable("1.3.6.1.4.1.19222.1.3.4"))
        emp.Disconnect()
    End Sub

    <Fact>
    Public Sub EmpWrongPasswordIsRefusedAndAbsentFrameIsNotThere()
        Dim emp As New MyClasses.CommunicationProtocols.EMP.EmpClient("root", "wrong") With {.Host = "127.0.0.1", .Port = FrameStandInFixture.EmpPort}
        ' The frame still answers the probe with a wrong password; only the file request is
        ' refused.
        Assert.True(emp.AreYouThere(2000))
        Assert.ThrowsAny(Of Exception)(Function() emp.GetFile("/etc/group"))
        emp.Disconnect()
        ' Nothing listens on loopback port 1, so AreYouThere returns False within its 1000 ms.
        Dim absent As New MyClasses.CommunicationProtocols.EMP.EmpClient("root", "root") With {.Host = "127.0.0.1", .Port = 1}
        Assert.False(absent.AreYouThere(1000))
    End Sub

End Class
