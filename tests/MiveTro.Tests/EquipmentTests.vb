Imports System.IO
Imports System.Windows.Forms
Imports MiveTro.Common
Imports MyClasses.CommunicationProtocols.SnmpManager

''' <summary>The frame stand-in of an older-generation frame (no EMP) on free loopback ports; Stop and Start play the frame going down and back.</summary>
Public Class OldFrameFixture
    Implements IDisposable

    Public ReadOnly FtpPort As Integer = StandInFrameFixture.FreePort(), TelnetPort As Integer = StandInFrameFixture.FreePort(), SnmpPort As Integer = StandInFrameFixture.FreePort()
    ''' <summary>No EMP server listens here: the frame answers only FTP, Telnet and SNMP.</summary>
    Public ReadOnly EmpPort As Integer = StandInFrameFixture.FreePort()
    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "mivetro-equipment-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' Replaced by every Start, so Stop and Dispose act on the latest process only.
    ''' </summary>
    Private _Process As Process

    Public Sub New()
        ' Started here so the frame already answers before the first test runs.
        Start()
    End Sub

    Public Sub Start()
        _Process = StandIns.Start("frame", Dir, FtpPort, TelnetPort, SnmpPort, 0)
        ' Polled with 240 tries 500 ms apart, about 120 s in all. If it never answers, Start
        ' returns anyway and the tests' own waits time out. The test thread pumps no messages
        ' meanwhile.
        Dim f As New MyClasses.Mainframe("127.0.0.1")
        f.Mfr2Compatibility.SNMP.Port = SnmpPort
        For i As Integer = 1 To 240
            If f.IsAlive(False) Then Exit For
            Threading.Thread.Sleep(500)
        Next
    End Sub

    Public Sub [Stop]()
        ' Dir is kept, so a later Start serves the same menu files, edits included.
        StandIns.Stop(_Process)
    End Sub

    ''' <summary>Sets a variable's value in a board's live menu file, e.g. "!Actual" for an alarm.</summary>
    Public Sub SetLiveValue(file As String, name As String, value As String)
        ' This is the live copy under tmp/user_ram, which polling reads. It is distinct from the
        ' user_flash copy that the backup and restore tests edit.
        SetValue(Path.Combine(Dir, "tmp/user_ram/menu/Current", file), name, value)
    End Sub

    Public Shared Sub SetValue(file As String, name As String, value As String)
        ' A line is a variable line when splitting on tabs gives more than 8 fields and field 2
        ' equals name. Every such line is rewritten as its first 8 fields, a tab, and value, which
        ' drops anything after field 8. Other lines stay unchanged, and no match is no error. For
        ' example, a slot3.txt line whose field 2 is "Meas En" and whose field 8 is "Off" ends in
        ' "!On" after SetLiveValue("slot3.txt", "Meas En", "!On").
        IO.File.WriteAllLines(file, IO.File.ReadAllLines(file).Select(Function(l) If(l.Split(vbTab).Length > 8 AndAlso l.Split(vbTab)(2) = name, String.Join(vbTab, l.Split(vbTab).Take(8)) & vbTab & value, l)))
    End Sub

    Public Shared Function GetValue(file As String, name As String) As String
        ' Returns field 8 of the first matching line. First throws InvalidOperationException when
        ' no line matches, which is the exception WaitFor treats as "not yet".
        Return IO.File.ReadAllLines(file).Select(Function(l) l.Split(vbTab)).First(Function(f) f.Length > 8 AndAlso f(2) = name)(8)
    End Function

    ''' <summary>A frame as the program adds it from the new-mainframe dialog, on a site shown in a form.</summary>
    Public Function NewFrame(host As Form) As GraphicMainframe
        ' The site is put on the caller's form so the frame is a visible child of a shown window.
        Dim s As New Site(300)
        host.Controls.Add(s)
        Dim g As New GraphicMainframe(s, New NetAddress("127.0.0.1"), EmpPort, 22, FtpPort, 0, TelnetPort, SnmpPort, True, 2, False)
        ' Added both to the site's equipment list and as a child control, as the dialog path does.
        s.GraphicEquipments.Add(g)
        s.Controls.Add(g)
        Return g
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        [Stop]()
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
    End Sub
End Class

''' <summary>The third-party SNMP stand-in (stubs/snmpd/start) on a free loopback port.</summary>
Public Class ThirdPartyUnitFixture
    Implements IDisposable

    Public ReadOnly Port As Integer
    Private ReadOnly _Dir As String = Path.Combine(Path.GetTempPath(), "mivetro-unit-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly _Process As Process

    Public Sub New()
        ' Binding UDP to port 0 on loopback lets the system pick a free port. The socket is closed
        ' at End Using, before snmpd binds the same number.
        Using u As New Net.Sockets.UdpClient(New Net.IPEndPoint(Net.IPAddress.Loopback, 0))
            Port = CType(u.Client.LocalEndPoint, Net.IPEndPoint).Port
        End Using
        _Process = StandIns.Start("snmpd", _Dir, Port)
        ' Up to 50 Gets of sysDescr.0 (1.3.6.1.2.1.1.1.0). A Get that throws counts as not ready,
        ' and the first one that returns ends the loop. If none succeeds, the constructor still
        ' returns.
        For i As Integer = 1 To 50
            Try
                Call New Manager().Get(Manager.SnmpVersion.Ver2, "public", "1.3.6.1.2.1.1.1.0", "127.0.0.1", Port, False, 200)
                Exit For
            Catch ex As Exception
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StandIns.Stop(_Process)
        If Directory.Exists(_Dir) Then Directory.Delete(_Dir, True)
    End Sub
End Class

''' <summary>
''' xUnit creates each fixture once for this class and passes the same instances to every test's
''' constructor.
''' </summary>
Public Class EquipmentTests
    Implements IClassFixture(Of OldFrameFixture), IClassFixture(Of ThirdPartyUnitFixture)

    Private ReadOnly _Frame As OldFrameFixture
    Private ReadOnly _Unit As ThirdPartyUnitFixture

    Public Sub New(frame As OldFrameFixture, unit As ThirdPartyUnitFixture)
        _Frame = frame
        _Unit = unit
    End Sub

    ''' <summary>Pumps the UI until the condition holds or the seconds run out.</summary>
    Private Shared Function WaitFor(cond As Func(Of Boolean), seconds As Integer) As Boolean
        ' The deadline is wall-clock time. With 20 ms sleeps, a 5 s wait makes at most about 250
        ' checks, fewer when DoEvents takes time.
        Dim t As Date = Now.AddSeconds(seconds)
        Do Until Now > t
            ' A frame file read while the stand-in rewrites it counts as not yet.
            Try
                ' Only InvalidOperationException is swallowed, such as GetValue finding no line in
                ' a half-written file. Other exceptions from cond fail the test at once.
                If cond() Then Return True
            Catch ex As InvalidOperationException
            End Try
            ' Pumping messages lets the shown forms and the controls' events run while the test
            ' thread waits.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' One last check after the deadline, outside the Try, so an InvalidOperationException here
        ' propagates.
        Return cond()
    End Function

    <Fact>
    Public Sub FramePollsAlarmAndOutageAndRaisesTheAlertEvents()
        Using host As New Form
            host.Show()
            Dim g As GraphicMainframe = _Frame.NewFrame(host)
            Dim events As New List(Of String)
            ' Handlers record alerts in order. SendEmail adds the mail text itself, which later
            ' asserts search for the outage phrases.
            AddHandler g.Fault, Sub(s) events.Add("Fault")
            AddHandler g.Ok, Sub(s) events.Add("Ok")
            AddHandler g.SendEmail, Sub(s, m) events.Add(m)
            ' Mail alerts must be on for SendEmail to be asserted later in this test.
            g.EmailAlertEnable = True
            ' A monitoring line of slot 3's "Meas En" (the second VAR line: part 1 + 3).
            g.MonitoringItems = New List(Of MonitoringItem) From {New MonitoringItem("1.3.6.1.4.1.19222.1.5.4", Manager.SnmpValueType.OctetString, "Meas En", 0, "")}
            Try
                Assert.True(WaitFor(Function() g._GraphProperties.LedState = LedColor.green, 30))
                Assert.True(WaitFor(Function() g.MonitoringFieldValues(0) = "Meas En: Off", 10))
                Assert.True(g.GraphProperties.IsOnline)
                Assert.Equal(101, g.GraphProperties.ImageIndex)

                ' The board variable and the main board's alarm status are both set, so the red
                ' LED and the mail come from the same alarm.
                _Frame.SetLiveValue("slot3.txt", "Meas En", "!On")
                _Frame.SetLiveValue("ekmfr.txt", "Alarm Status", "!Actual")
                Assert.True(WaitFor(Function() g._GraphProperties.LedState = LedColor.red, 15))
                Assert.True(WaitFor(Function() events.Contains("Fault"), 5), String.Join("|", events))
                Assert.True(WaitFor(Function() g.MonitoringFieldValues(0) = "Meas En: On", 10))
                ' The alarm mail lists the alarmed variables: location, board, variable, value.
                Assert.True(WaitFor(Function() events.Any(Function(m) m.Contains("Slot 3" & vbTab) AndAlso m.Contains(vbTab & "Meas En" & vbTab & "On")), 10), String.Join("|", events))
                ' Clearing both brings the Ok event and leaves the shared fixture without an alarm
                ' for other tests.
                _Frame.SetLiveValue("ekmfr.txt", "Alarm Status", "None")
                _Frame.SetLiveValue("slot3.txt", "Meas En", "Off")
                Assert.True(WaitFor(Function() events.Contains("Ok"), 15), String.Join("|", events))

                ' The outage is played by stopping the process; the frame must report "went down."
                ' within 30 s and then go offline and red.
                _Frame.Stop()
                Assert.True(WaitFor(Function() events.Contains("went down."), 30), String.Join("|", events))
                Assert.True(WaitFor(Function() Not g.GraphProperties.IsOnline, 5))
                Assert.Equal(LedColor.red, g._GraphProperties.LedState)
                _Frame.Start()
                Assert.True(WaitFor(Function() g._GraphProperties.LedState = LedColor.green, 60))
                Assert.True(WaitFor(Function() events.Contains("is up again."), 5), String.Join("|", events))
            Finally
                g.StopRefreshThread()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ThirdPartyUnitPollsItsAlarmFieldsOverV1V2cAndV3()
        Const Chamber As String = "1.3.6.1.4.1.19222.100.1", Counter As String = "1.3.6.1.4.1.19222.100.2"
        ' Only v1/v2c read with the community: a v3 unit that fell back to them would get no answer.
        Dim community As New SnmpSecurityFields With {.ReadCommunity = "public"}
        Dim sec As New SnmpSecurityFields With {.User = "standin", .Authorization = Manager.AuthorizationProtocol.SHA, .AuthPhrase = "standin-auth", .Privacy = Manager.PrivacyProtocol.AES, .PrivPhrase = "standin-priv"}
        ' The octet field alarms when its value is "50". The integer field alarms when its value
        ' is greater than 30, so 31 alarms and 25 does not.
        Dim octet As New ThirdPartsAlarmField(Chamber, ThirdPartsAlarmFieldType.OctetString)
        octet.OctetStringAlarmConditions.Add("50")
        Dim int As New ThirdPartsAlarmField(Counter, ThirdPartsAlarmFieldType.Int)
        int.IntegerAlarmConditions.Add(New ThirdPartsIntegerAlarmCondition With {.AlarmOperator = ThirdPartsIntegerAlarmConditionOperator.GreaterThan, .AlarmValue = 30})
        Dim m As New Manager
        Using host As New Form
            host.Show()
            Dim s As New Site(300)
            host.Controls.Add(s)
            Dim units As New List(Of GraphicThirdPartsEquipment)
            For Each v As Manager.SnmpVersion In {Manager.SnmpVersion.SnmpV1, Manager.SnmpVersion.SnmpV2C, Manager.SnmpVersion.SnmpV3}
                Dim u As New GraphicThirdPartsEquipment(s, New NetAddress("127.0.0.1"), 0, v, If(v = Manager.SnmpVersion.SnmpV3, sec, community), {octet, int}, False, 2, True)
                u.Equipment.SnmpPort = _Unit.Port
                s.GraphicEquipments.Add(u)
                s.Controls.Add(u)
                units.Add(u)
                u.StartRefresh()
            Next
            ' A unit that does not answer is black; with the others green the site shows green.
            Dim off As New GraphicThirdPartsEquipment(s, New NetAddress("127.0.0.1"), 0, Manager.SnmpVersion.SnmpV2C, community, {octet}, False, 1, True)
            ' A free port where nothing serves, so this unit never answers.
            off.Equipment.SnmpPort = StandInFrameFixture.FreePort()
            s.GraphicEquipments.Add(off)
            s.Controls.Add(off)
            off.StartRefresh()
            Try
                Assert.True(WaitFor(Function() units.All(Function(u) u._GraphProperties.LedState = LedColor.green), 20))
                Assert.True(WaitFor(Function() s.LedState = LedColor.green, 5))
                ' The write goes over v2 with the "private" community, apart from the units'
                ' reads.
                m.Set(Manager.SnmpVersion.Ver2, "private", Chamber, "50", Manager.SnmpValueType.OctetString, "127.0.0.1", _Unit.Port, False, 1000)
                Assert.True(WaitFor(Function() units.All(Function(u) u._GraphProperties.LedState = LedColor.red), 20))
                ' The chamber is cleared before the counter is raised, so the red at the next
                ' check can only come from the integer condition.
                m.Set(Manager.SnmpVersion.Ver2, "private", Chamber, "25", Manager.SnmpValueType.OctetString, "127.0.0.1", _Unit.Port, False, 1000)
                m.Set(Manager.SnmpVersion.Ver2, "private", Counter, 31, Manager.SnmpValueType.Integer, "127.0.0.1", _Unit.Port, False, 1000)
                Assert.True(WaitFor(Function() units.All(Function(u) u._GraphProperties.LedState = LedColor.red AndAlso u.tsmiCurrentAlarmList.Enabled), 20))
                m.Set(Manager.SnmpVersion.Ver2, "private", Counter, 25, Manager.SnmpValueType.Integer, "127.0.0.1", _Unit.Port, False, 1000)
                ' 25 is not greater than 30 and the chamber reads "25", so no condition holds and
                ' all units go green.
                Assert.True(WaitFor(Function() units.All(Function(u) u._GraphProperties.LedState = LedColor.green), 20))
            Finally
                units.ForEach(Sub(u) u.StopRefreshThread())
                off.StopRefreshThread()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FrameMenuListsAlarmsEditsLabelAppliesSettingsAndRemoves()
        Using host As New Form
            host.Show()
            Dim g As GraphicMainframe = _Frame.NewFrame(host)
            Dim raised As New List(Of String)
            ' Created outside Try but disposed in Finally, which also rethrows any failure from a
            ' WhenShown action.
            Dim answers As New DialogAnswerer
            AddHandler g.ManageClick, Sub(x) raised.Add("Manage")
            AddHandler g.LabelChanged, Sub(x, old) raised.Add("Label " & old)
            AddHandler g.Removing, Sub(x) raised.Add("Removing")
            Try
                ' Manage is clicked only once it is enabled as well as green.
                Assert.True(WaitFor(Function() g._GraphProperties.LedState = LedColor.green AndAlso g.tsmiManage.Enabled, 30))
                g.tsmiManage.PerformClick()
                Assert.Contains("Manage", raised)

                _Frame.SetLiveValue("slot3.txt", "Meas En", "!On")
                _Frame.SetLiveValue("ekmfr.txt", "Alarm Status", "Actual")
                Assert.True(WaitFor(Function() g.tsmiCurrentAlarmList.Enabled, 15))
                g.tsmiCurrentAlarmList.PerformClick()
                ' The test gets past PerformClick while the list is open, so the list is modeless
                ' and exactly one must be open.
                Dim list As dlgCurrentAlarmList = Application.OpenForms.OfType(Of dlgCurrentAlarmList).Single
                Dim rows = DirectCast(list.DataGridView1.DataSource, DataTable).Rows.Cast(Of DataRow)
                Assert.Contains(rows, Function(r) CStr(r("Slot")) = "Slot 3" AndAlso CStr(r("Field")) = "Meas En" AndAlso CStr(r("Value")) = "On")
                list.Close()
                ' Cleared again so the rename and settings steps start without an alarm.
                _Frame.SetLiveValue("ekmfr.txt", "Alarm Status", "None")
                _Frame.SetLiveValue("slot3.txt", "Meas En", "Off")

                ' Setting DialogResult closes the modal dialog, so PerformClick on tsmiRename
                ' returns only after this action ran.
                answers.WhenShown(Of dlgEditMfrLabel)(Sub(d)
                                                          d.TextBox1.Text = "Rack A"
                                                          d.DialogResult = DialogResult.OK
                                                      End Sub)
                g.tsmiRename.PerformClick()
                Assert.Equal("Rack A", g.GraphProperties.Label)
                ' The LabelChanged handler adds the old label, "Frame 1".
                Assert.Contains("Label Frame 1", raised)

                ' A changed SNMP port takes effect: on a port where nothing answers the frame goes down.
                answers.WhenShown(Of dlgNewMainframe)(Sub(d)
                                                          ' Nothing answers on a fresh free port, so after OK
                                                          ' the frame must go offline.
                                                          d.txtSnmpPort.Text = StandInFrameFixture.FreePort().ToString
                                                          d.DialogResult = DialogResult.OK
                                                      End Sub)
                g.tsmiSettings.PerformClick()
                Assert.True(WaitFor(Function() Not g.GraphProperties.IsOnline, 30))
                answers.WhenShown(Of dlgNewMainframe)(Sub(d)
                                                          d.txtSnmpPort.Text = _Frame.SnmpPort.ToString
                                                          d.DialogResult = DialogResult.OK
                                                      End Sub)
                g.tsmiSettings.PerformClick()
                Assert.True(WaitFor(Function() g._GraphProperties.LedState = LedColor.green, 30))

                g.tsmiRemove.PerformClick()
                Assert.Contains("Removing", raised)
                ' The test removes the frame from its site's list itself, then expects refreshing
                ' to be over.
                g.GraphProperties.ParentSite.GraphicEquipments.Remove(g)
                Assert.False(g.Refreshing)
            Finally
                g.StopRefreshThread()
                answers.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SiteDeleteWhileAFrameIsUpdatingWarnsAndKeepsTheSite()
        Dim s As New Site(300)
        ' The frame is marked as updating from the start. No form or polling is involved.
        Dim g As New GraphicMainframe(s, New NetAddress("127.0.0.1"), True) With {.Updating = True}
        s.GraphicEquipments.Add(g)
        Dim removing As Integer
        AddHandler s.RemovingSite, Sub(x) removing += 1
        ' With no buttons given the answerer clicks OK, and Messages holds the warning's text.
        Using answers As New DialogAnswerer
            s.tsmitemDelete.PerformClick()
            Assert.Equal({"Frame unit update in progress."}, answers.Messages)
            Assert.Equal(0, removing)
            ' Once the update is over, Delete goes on to remove the site.
            g.Updating = False
            s.tsmitemDelete.PerformClick()
            Assert.Equal(1, removing)
        End Using
    End Sub

    <Fact>
    Public Sub BackupThenRestoreOfAnOlderFrameMergesMenusKeepingTheAddressAndRebootsIt()
        ' The user_flash copy, not the live tmp/user_ram one that SetLiveValue edits.
        Dim flash As String = Path.Combine(_Frame.Dir, "user_flash/menu/Current")
        Dim ebf As String = Path.Combine(Path.GetTempPath(), "mivetro-" & Guid.NewGuid.ToString("N") & ".ebf")
        Using host As New Form
            host.Show()
            Dim g As GraphicMainframe = _Frame.NewFrame(host)
            g.GraphProperties.ParentSite.SiteName = "Site 1"
            Try
                Assert.True(WaitFor(Function() g._GraphProperties.LedState = LedColor.green, 30))
                g.DoBackupAsync(New GraphicMainframe.BackupParam(Nothing, ebf, False))
                ' Up to 60 s for the asynchronous backup to report success.
                Assert.True(WaitFor(Function() g.BackupResult, 60))

                ' After the backup the frame changes a setting and its address.
                OldFrameFixture.SetValue(Path.Combine(flash, "slot3.txt"), "Meas En", "On")
                ' The address change is what the restore must keep.
                OldFrameFixture.SetValue(Path.Combine(flash, "ekmfr.txt"), "IP address", "127.0.0.2")
                g.DoRestoreAsync(New GraphicMainframe.RestoreParam(Nothing, ebf, False, False, True))
                ' Success alone is not enough; the restore must also have put the frame into
                ' rebooting.
                Assert.True(WaitFor(Function() g.RestoreResult AndAlso g.Rebooting, 60))
                ' "Off" came back from the archive while the newer address at the next check was
                ' kept, which is the merge the test name describes.
                Assert.Equal("Off", OldFrameFixture.GetValue(Path.Combine(flash, "slot3.txt"), "Meas En"))
                Assert.Equal("127.0.0.2", OldFrameFixture.GetValue(Path.Combine(flash, "ekmfr.txt"), "IP address"))
                ' The stand-in is down for 5 s only; a frame takes longer to boot than the first
                ' check 5 s after the command, so it is kept down a few seconds more here.
                _Frame.Stop()
                ' A condition that never holds makes WaitFor a pumped 8 s sleep.
                WaitFor(Function() False, 8)
                _Frame.Start()
                Assert.True(WaitFor(Function() Not g.Rebooting, 60))
            Finally
                g.StopRefreshThread()
                File.Delete(ebf)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub RestoreOfAnArchiveWithoutPermissionsEndsWithAMessage()
        Dim ebf As String = Path.Combine(Path.GetTempPath(), "mivetro-" & Guid.NewGuid.ToString("N") & ".ebf")
        ' An archive with the frame's menus but no Permissions.txt.
        Dim zip As MyClasses.ZIP40 = MyClasses.ZIP40.Create(ebf)
        ' Only user_flash goes into the archive, so it lacks Permissions.txt.
        zip.AddFolder(Path.Combine(_Frame.Dir, "user_flash"), MyClasses.ZIP40.Compression.Deflate)
        zip.Close()
        ' The site is on no form, and the frame uses the fixture's running ports.
        Dim g As New GraphicMainframe(New Site(300), New NetAddress("127.0.0.1"), _Frame.EmpPort, 22, _Frame.FtpPort, 0, _Frame.TelnetPort, _Frame.SnmpPort, True, 2, True)
        Using answers As New DialogAnswerer
            Try
                ' Called synchronously, so the failure's message box opens inside this call and
                ' the answerer's timer answers it from the box's modal loop.
                g.DoMfr2Restore(New GraphicMainframe.RestoreParam(Nothing, ebf, False, False, True))
            Finally
                File.Delete(ebf)
            End Try
            Assert.False(g.Restoring)
            Assert.False(g.RestoreResult)
            ' Exactly one message, the one that ends the restore.
            Assert.Single(answers.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub BackupOfAnOlderFrameHoldsItsSavedConfigurationFolder()
        Dim ebf As String = Path.Combine(Path.GetTempPath(), "mivetro-" & Guid.NewGuid.ToString("N") & ".ebf")
        Dim out As String = Path.Combine(Path.GetTempPath(), "mivetro-" & Guid.NewGuid.ToString("N"))
        Using host As New Form
            host.Show()
            Dim g As GraphicMainframe = _Frame.NewFrame(host)
            Try
                Assert.True(WaitFor(Function() g._GraphProperties.LedState = LedColor.green, 30))
                ' Save All to Config 3 keeps the menus in "/user_flash/menu/Config 3", a name with a space.
                g.AssociatedFrame.MainBoard.Variables("Save to ").Set("Config 3", True)
                g.DoBackupAsync(New GraphicMainframe.BackupParam(Nothing, ebf, False))
                Assert.True(WaitFor(Function() g.BackupResult, 60))
                Dim zip As MyClasses.ZIP40 = MyClasses.ZIP40.Open(ebf, FileAccess.Read)
                zip.Extract(out)
                zip.Close()
                ' The archived file must match the frame's text exactly, which shows the folder
                ' name with a space survived the backup.
                Assert.Equal(File.ReadAllText(Path.Combine(_Frame.Dir, "user_flash/menu/Config 3/ekmfr.txt")), File.ReadAllText(Path.Combine(out, "user_flash/menu/Config 3/ekmfr.txt")))
            Finally
                g.StopRefreshThread()
                File.Delete(ebf)
                ' Existence checks let cleanup run when the test failed before extracting.
                If Directory.Exists(out) Then Directory.Delete(out, True)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub BackupThenRestoreOfAnEmpFrameKeepsTheFrameAddress()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "mivetro-emp-" & Guid.NewGuid.ToString("N"))
        Dim flash As String = Path.Combine(dir, "user_flash/menu/Current")
        Dim ebf As String = Path.Combine(Path.GetTempPath(), "mivetro-" & Guid.NewGuid.ToString("N") & ".ebf")
        Dim emp As Integer = StandInFrameFixture.FreePort()
        ' Five parent levels above the test assembly's folder, where stubs/frame/start is looked
        ' for.
        Dim root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))
        ' Started directly rather than through StandIns. The EMP port is passed in the position
        ' where the fixture passes 0, and the Finally kills this process itself.
        Dim p As Process = Process.Start(New ProcessStartInfo("/bin/sh", String.Join(" ", Path.Combine(root, "stubs", "frame", "start"), dir, 0, 0, 0, emp)) With {.UseShellExecute = False})
        Using host As New Form
            host.Show()
            Dim s As New Site(300)
            host.Controls.Add(s)
            Dim g As New GraphicMainframe(s, New NetAddress("127.0.0.1"), emp, 22, 0, 0, 0, 0, True, 2, False)
            s.GraphicEquipments.Add(g)
            s.Controls.Add(g)
            Try
                ' Up to 120 s, and the frame must also have chosen EMP, not just answered.
                Assert.True(WaitFor(Function() g._GraphProperties.LedState = LedColor.green AndAlso g.AssociatedFrame.UseEmp, 120))
                g.DoBackupAsync(New GraphicMainframe.BackupParam(Nothing, ebf, False))
                ' Success is judged by the file existing once backup is over, not by BackupResult.
                Assert.True(WaitFor(Function() File.Exists(ebf) AndAlso Not g.BackingUp, 60))

                OldFrameFixture.SetValue(Path.Combine(flash, "slot3.txt"), "Meas En", "On")
                OldFrameFixture.SetValue(Path.Combine(flash, "ekmfr.txt"), "IP netmask", "255.255.255.0")
                g.DoRestoreAsync(New GraphicMainframe.RestoreParam(Nothing, ebf, False, False, True))
                ' The restore is done when "On" is back to "Off" and Restoring is clear. A
                ' half-written file counts as not yet.
                Assert.True(WaitFor(Function() OldFrameFixture.GetValue(Path.Combine(flash, "slot3.txt"), "Meas En") = "Off" AndAlso Not g.Restoring, 60))
                ' The netmask changed after the backup is kept, as the frame address is.
                Assert.Equal("255.255.255.0", OldFrameFixture.GetValue(Path.Combine(flash, "ekmfr.txt"), "IP netmask"))
            Finally
                g.StopRefreshThread()
                If Not p.HasExited Then p.Kill()
                ' Waiting for exit lets the process release the folder before it is deleted.
                p.WaitForExit()
                File.Delete(ebf)
                If Directory.Exists(dir) Then Directory.Delete(dir, True)
            End Try
        End Using
    End Sub

End Class
