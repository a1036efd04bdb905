' Tests MyClasses.Mainframe directly against the frame process that StandInFrameFixture starts on
' four loopback ports over a temporary copy of the sample frame. The ports are chosen once for the
' whole run. The fixture starts the process on them and waits until a frame answers. NewFrame then
' gives each test a fresh Mainframe pointed at those ports with root credentials. The tests cover
' reading boards and variables from text files, setting and getting values over SNMP and EMP,
' moving files, user accounts and IsAlive.
Imports System.IO
Imports MyClasses
Imports MyClasses.Mainframe

''' <summary>The frame stand-in (stubs/frame/start) on free loopback ports, over a fresh copy of the sample frame.</summary>
Public Class StandInFrameFixture
    Implements IDisposable

    ''' <summary>
    ''' Shared, so every NewFrame and the fixture use the same four ports, each found by FreePort
    ''' once when the class is first used.
    ''' </summary>
    Public Shared ReadOnly FtpPort As Integer = FreePort(), TelnetPort As Integer = FreePort(), SnmpPort As Integer = FreePort(), EmpPort As Integer = FreePort()
    Private ReadOnly _Process As Process
    ''' <summary>
    ''' A folder of its own for each fixture, removed with everything in it by Dispose.
    ''' </summary>
    Private ReadOnly _Dir As String = Path.Combine(Path.GetTempPath(), "mivetro-model-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        ' The process gets the folder and the four ports.
        _Process = StandIns.Start("frame", _Dir, FtpPort, TelnetPort, SnmpPort, EmpPort)
        ' The script may build the stand-in first: wait until it answers.
        Dim f As Mainframe = NewFrame()
        ' Polls up to 240 × 500 ms = 120 s; if the frame never answers, the constructor still
        ' returns and the tests fail on their own calls.
        For i As Integer = 1 To 240
            If f.IsAlive(True) Then Exit For
            Threading.Thread.Sleep(500)
        Next
    End Sub

    ''' <summary>A frame on the stand-in, reached over FTP and SNMP as root.</summary>
    Public Shared Function NewFrame() As Mainframe
        ' A MiveTro.MainframeEquipment typed as a Mainframe, with the EMP port and the FTP, Telnet
        ' and SNMP ports set to the shared ones.
        Dim f As New MiveTro.MainframeEquipment("127.0.0.1") With {.EmpPort = EmpPort}
        f.Mfr2Compatibility.FTP.PrimarySession.Credentials = New Net.NetworkCredential("root", "root")
        f.Mfr2Compatibility.FTP.Port = FtpPort
        f.Mfr2Compatibility.Telnet.Port = TelnetPort
        f.Mfr2Compatibility.SNMP.Port = SnmpPort
        Return f
    End Function

    ''' <summary>
    ''' Binding to port 0 lets the system choose a free port; the listener is stopped at once, so
    ''' the port is only known to have been free at that moment.
    ''' </summary>
    Public Shared Function FreePort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The process is stopped before its folder is deleted.
        StandIns.Stop(_Process)
        If Directory.Exists(_Dir) Then Directory.Delete(_Dir, True)
    End Sub
End Class

Public Class MainframeTests
    Implements IClassFixture(Of StandInFrameFixture)

    ''' <summary>
    ''' Taking the fixture makes xUnit build it once for the class, though the tests read only its
    ''' shared members.
    ''' </summary>
    Public Sub New(fixture As StandInFrameFixture)
    End Sub

    <Fact>
    Public Sub BoardsAndVariablesAreReadFromTheFramesTextFiles()
        Dim f As Mainframe = StandInFrameFixture.NewFrame()
        Assert.Contains("slot3.txt", f.ListRamConfigFiles)
        f.MainBoard.DownloadTextFile()
        f.HpPSU.DownloadTextFile()
        f.Slots.Board(1).DownloadTextFile()
        Assert.Equal("EK-MFR/2", f.MainBoard.BoardName)
        Assert.Equal("EK-PSU/HP", f.GetBoard(Board.BoardLocation.psuHP).BoardName)
        ' Slot 0's text file was not downloaded here, and its BoardName is Nothing.
        Assert.Null(f.Slots.Board(0).BoardName)
        ' By name and by submenu path; a missing name gives Nothing.
        Dim ip As Board.MenuVariable = f.MainBoard.Variables("Network\IP address")
        ' A lookup by bare name and one by its submenu path give the same variable object.
        Assert.Same(ip, f.MainBoard.Variables("IP address"))
        Assert.Equal(TextFile.TextFileVariable.TextFileVariableType.TYPE_IP_ADDRESS, ip.Type)
        Assert.Null(f.MainBoard.Variables("No such variable"))
        ' A name holding "/" (the DTX/2-T2's G/I), by its path with "\" or "/" between menus.
        Dim gi As Board.MenuVariable = f.Slots.Board(1).Variables("BASE G/I")
        Assert.Same(gi, f.Slots.Board(1).Variables("Settings\Modulator\BASE L1 PRE\BASE G/I"))
        Assert.Same(gi, f.Slots.Board(1).Variables("Settings/Modulator/BASE L1 PRE/BASE G/I"))
        ' OIDs: the file's part, or index + 3; the node is slot + 2, 12 for the HP PSU.
        Assert.Equal("1.3.6.1.4.1.19222.1.1.1", f.MainBoard.Variables("Alarm Status").OID)
        Assert.Equal("1.3.6.1.4.1.19222.1.1.4", f.MainBoard.Variables("Sw Rev").OID)
        Assert.Equal("1.3.6.1.4.1.19222.1.12.1", f.HpPSU.Variables("Alarm Status").OID)
        Dim v As Board.MenuVariable = f.Slots.Board(1).Variables(5)
        ' Slot 1 gives node 1 + 2 = 3, and GetVarByOid maps the OID built from the variable's part
        ' back to that same object.
        Assert.Same(v, f.GetVarByOid("1.3.6.1.4.1.19222.1.3." & v.SnmpPart))
        Assert.True(f.MainBoard.Variables("Sw Rev").IsReadOnly)
    End Sub

    <Fact>
    Public Sub SetWritesTheFrameAndGetReadsItBackOverSnmpAndOverEmp()
        For Each UseEmp As Boolean In {False, True}
            Dim f As Mainframe = StandInFrameFixture.NewFrame()
            f.UseEmp = UseEmp
            f.Slots.Board(0).DownloadTextFile()
            Dim v As Board.MenuVariable = f.Slots.Board(0).Variables("Tx Freq")
            ' A continuous value is written with the variable's decimal places.
            Dim Value As Double = If(UseEmp, 613.44, 612.24)
            Dim Expected As String = If(UseEmp, "613.4", "612.2")
            v.Set(Value, False)
            Assert.Equal(Expected, v.CurrentValue)
            ' A second Mainframe reads the frame afresh, so the value must have reached the frame
            ' and not just a local copy.
            Dim other As Mainframe = StandInFrameFixture.NewFrame()
            other.Slots.Board(0).DownloadTextFile()
            Assert.Equal(Expected, other.Slots.Board(0).Variables("Tx Freq").CurrentValue)
            Assert.Equal(Expected, other.Slots.Board(0).Variables("Tx Freq").Get(False))
            ' A read-only variable is refused and keeps its value.
            f.MainBoard.DownloadTextFile()
            ' Any exception type counts as the refusal.
            Assert.ThrowsAny(Of Exception)(Sub() f.MainBoard.Variables("Sw Rev").Set("9.99", False))
            Assert.Equal("2.05", f.MainBoard.Variables("Sw Rev").Get(False))
        Next
    End Sub

    <Fact>
    Public Sub FilesGoUpAndComeBackOverFtpAndOverEmp()
        Dim data As Byte() = Text.Encoding.UTF8.GetBytes("notes" & vbLf)
        For Each UseEmp As Boolean In {False, True}
            Dim f As Mainframe = StandInFrameFixture.NewFrame()
            f.UseEmp = UseEmp
            ' The transport is in the file name ("False" or "True"), so the two passes use
            ' separate files.
            Dim p As String = "/user_flash/model_test_" & UseEmp & ".txt"
            f.UploadData(data, p, Nothing)
            Assert.True(f.FileExists(p))
            Assert.Contains(Path.GetFileName(p), f.ListDirectory("/user_flash"))
            Assert.Equal(data, f.DownloadFile(p))
            f.DeleteFile(p, True)
            Assert.False(f.FileExists(p))
        Next
    End Sub

    <Fact>
    Public Sub AUserAddedOnAnEmpFrameLogsInWithItsAccess()
        Dim f As Mainframe = StandInFrameFixture.NewFrame()
        f.UseEmp = True
        Dim IsValid, CanChange As Boolean
        ' IsValid and CanChange come back through ByRef arguments.
        f.ValidateUser("root", "wrong", IsValid, CanChange)
        Assert.False(IsValid)
        f.ValidateUser("root", "root", IsValid, CanChange)
        Assert.True(IsValid)
        Assert.True(CanChange)
        ' The user list is downloaded before Add.
        f.Users.Download()
        f.Users.Add("guest", "guest1", True)
        Assert.True(f.Users.User("guest").ReadOnlyUser)
        f.ValidateUser("guest", "guest1", IsValid, CanChange)
        Assert.True(IsValid)
        Assert.False(CanChange)
        ' Logs in as root again before removing the user, since guest was validated without change
        ' rights.
        f.ValidateUser("root", "root", IsValid, CanChange)
        f.Users.Download()
        f.Users.Remove("guest")
        f.ValidateUser("guest", "guest1", IsValid, CanChange)
        Assert.False(IsValid)
    End Sub

    <Fact>
    Public Sub IsAliveTellsAnAnsweringFrameFromASilentOne()
        Dim f As Mainframe = StandInFrameFixture.NewFrame()
        ' IsAlive(True) leaves UseEmp set to True on this frame, as the next assertion shows.
        Assert.True(f.IsAlive(True))
        Assert.True(f.UseEmp)
        Assert.True(f.IsAlive(False))
        f.UseEmp = False
        Assert.True(f.IsAlive(False))
        ' Nothing listens on these ports.
        Dim silent As New Mainframe("127.0.0.1") With {.EmpPort = StandInFrameFixture.FreePort(), .Timeout = 300}
        silent.Mfr2Compatibility.SNMP.Port = StandInFrameFixture.FreePort()
        Assert.False(silent.IsAlive(True))
        Assert.False(silent.IsAlive(False))
    End Sub

End Class
