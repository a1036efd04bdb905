Imports System.IO
Imports MyClasses
Imports MyClasses.Mainframe

''' <summary>The sample frame (stubs/frame/start, EMP on) on its own loopback ports, for the sample's own checks.</summary>
Public Class FrameSampleFixture
    Implements IDisposable

    Public ReadOnly FtpPort As Integer = StandInFrameFixture.FreePort(), TelnetPort As Integer = StandInFrameFixture.FreePort(), SnmpPort As Integer = StandInFrameFixture.FreePort(), EmpPort As Integer = StandInFrameFixture.FreePort()
    Private ReadOnly _Process As Process
    Private ReadOnly _Dir As String = Path.Combine(Path.GetTempPath(), "mivetro-sample-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        _Process = StandIns.Start("frame", _Dir, FtpPort, TelnetPort, SnmpPort, EmpPort)
        For i As Integer = 1 To 240
            If NewFrame().IsAlive(True) Then Exit For
            Threading.Thread.Sleep(500)
        Next
    End Sub

    Public Function NewFrame() As Mainframe
        Dim f As New MiveTro.MainframeEquipment("127.0.0.1") With {.EmpPort = EmpPort, .UseEmp = True}
        f.Mfr2Compatibility.FTP.PrimarySession.Credentials = New Net.NetworkCredential("root", "root")
        f.Mfr2Compatibility.FTP.Port = FtpPort
        f.Mfr2Compatibility.Telnet.Port = TelnetPort
        f.Mfr2Compatibility.SNMP.Port = SnmpPort
        Return f
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        StandIns.Stop(_Process)
        If Directory.Exists(_Dir) Then Directory.Delete(_Dir, True)
    End Sub
End Class

''' <summary>What the board panels and tools read from a frame, as they send and parse it.</summary>
Public Class FrameSampleTests
    Implements IClassFixture(Of FrameSampleFixture)

    Private ReadOnly F As FrameSampleFixture

    Public Sub New(fixture As FrameSampleFixture)
        F = fixture
    End Sub

    <Fact>
    Public Sub TheIpSwitchFlashReadsBackWithDoneAsAnXmlConfiguration()
        Dim f As Mainframe = Me.F.NewFrame()
        ' As the UNM/4 panel: read the switch flash, wait for "Done!", cut the 0xFF tail, load the XML.
        Assert.Contains("Done!", f.SendSystemCommand("spiflash -r /tmp/MesConfig_slot7.xml /dev/slot7_7", 30000, Nothing))
        Dim data As Byte() = f.DownloadFile("/tmp/MesConfig_slot7.xml")
        Array.Resize(data, Array.FindLastIndex(data, Function(b) b <> 255) + 1)
        Dim doc As New Xml.XmlDocument
        doc.Load(New MemoryStream(data))
        Assert.Equal(8, doc.ChildNodes.Item(1).SelectNodes("Port").Count)
        ' A write (the switch panel's Apply) also answers "Done!".
        Assert.Contains("Done!", f.SendSystemCommand("spiflash -w /tmp/MesConfig_slot7.xml /dev/slot7_7", 30000, Nothing))
    End Sub

    <Fact>
    Public Sub ASnmpDataBaseFileMovedIntoRamIsReadFromFlash()
        Dim f As Mainframe = Me.F.NewFrame()
        Dim data As Byte() = Text.Encoding.ASCII.GetBytes("Enable=yes" & vbLf & "[3.6] [1]" & vbLf)
        ' As the trap compiler: upload to /tmp, move into RAM; the tools read flash back.
        f.UploadData(data, "/tmp/SnmpTrapDataBaseFile", Nothing)
        f.SendSystemCommand("mv /tmp/SnmpTrapDataBaseFile /tmp/user_ram/SnmpDataBase/SnmpTrapDataBaseFile", 5000, Nothing)
        Assert.Equal(data, f.DownloadFile(SnmpPanel.TrapDataBasePath))
    End Sub

    <Fact>
    Public Sub KernelRevisionMatrixAndUnm3MeasurementAreInTheFormatsTheCallersParse()
        Dim f As Mainframe = Me.F.NewFrame()
        ' Firmware manager: the revision is the text between "svn" and the next "(".
        Dim v As String = Text.Encoding.ASCII.GetString(f.DownloadFile("/proc/version"))
        Dim ind As Integer = v.IndexOf("svn")
        Assert.False(New FirmwareRevision(v.Substring(ind + 3, v.IndexOf("(", ind) - ind - 3).Trim).IsEmpty)
        ' Matrix manager: up to "commenti", each line keyed by its first 4 characters "S<slot><pin>", once each.
        Dim keys = Text.Encoding.ASCII.GetString(f.DownloadFile("/user_flash/menu/Current/matrix.txt")).Split(ChrW(10)).TakeWhile(Function(l) l <> "commenti" AndAlso l.Length > 0).Select(Function(l) l.Substring(0, 4)).ToList
        Assert.Equal(100, keys.Distinct.Count(Function(k) k Like "S#[DCR][0-9KF]"))
        ' UNM/3 measurement: the panel writes and compares "En"/"Dis".
        f.Slots.Board(6).DownloadTextFile()
        Dim meas As Board.MenuVariable = f.Slots.Board(6).Variables("Meas En")
        meas.Set("En", False)
        Assert.Equal("En", meas.Get(False))
        meas.Set("Dis", False)
    End Sub

    <Fact>
    Public Sub TheGatewayPortsHaveTheirSetSubmenusAndTheSwitchFlashItsTelnetName()
        Dim f As Mainframe = Me.F.NewFrame()
        For Each slot As Integer In {7, 9}
            Dim b As Board = f.Slots.Board(slot)
            b.DownloadTextFile()
            ' As UNM/4 and GTW/10: an IP port's Set panel is its "ETH n" submenu, an ASI port's "Rxn"/"Txn"; the tiles read P/R/T n.
            For Each n As Integer In {1, 2, 6, 7, 8, 9}
                Assert.Contains(b.GetSubMenu("ETH " & n), Function(v) v.Name = "P" & n & " en" AndAlso Not v.IsReadOnly)
                Assert.All({"P" & n & " mode", "R" & n & " BR", "T" & n & " BR"}, Sub(name) Assert.NotNull(b.Variables(name)))
            Next
            For Each n As Integer In {3, 4, 5, 11}
                Assert.Contains(b.GetSubMenu("Rx" & n), Function(v) v.Name = "R" & n & " mode")
                Assert.Contains(b.GetSubMenu("Tx" & n), Function(v) v.Name = "T" & n & " mode")
            Next
            ' An older frame (Telnet) names the switch flash /dev/qspi_slotN_7.
            Assert.Contains("Done!", f.SendSystemCommand("spiflash -r /tmp/sw.xml /dev/qspi_slot" & slot & "_7", 30000, Nothing))
        Next
    End Sub

End Class
