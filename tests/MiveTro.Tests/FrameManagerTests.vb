Imports System.IO
Imports System.Windows.Forms
Imports MyClasses

''' <summary>A frame stand-in of the older generation (FTP, Telnet, SNMP; EMP off) on free loopback ports.</summary>
Public Class ManagerFrameFixture
    Implements IDisposable

    Public ReadOnly FtpPort As Integer = StandInFrameFixture.FreePort(), TelnetPort As Integer = StandInFrameFixture.FreePort(), SnmpPort As Integer = StandInFrameFixture.FreePort()
    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "mivetro-manager-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly _Process As Process

    Public Sub New()
        _Process = StandIns.Start("frame", Dir, FtpPort, TelnetPort, SnmpPort, 0)
        Dim f As New Mainframe("127.0.0.1")
        f.Mfr2Compatibility.SNMP.Port = SnmpPort
        For i As Integer = 1 To 240
            If f.IsAlive(False) Then Exit For
            Threading.Thread.Sleep(500)
        Next
    End Sub

    ''' <summary>The live menu file of a board on the stand-in.</summary>
    Public Function LiveFile(ByVal name As String) As String
        Return Path.Combine(Dir, "tmp", "user_ram", "menu", "Current", name)
    End Function

    ''' <summary>Opens the manager as the program does, logged in as the given program user, in Debug mode (remote menus only).</summary>
    Public Function OpenManager(ByVal user As String, ByVal password As String, Optional ByVal owner As frmMain = Nothing) As frmManager
        Common.LoggedUser = New EKSecurity.User With {.Username = user, .Password = password}
        ' The program's start (frmMain) makes the application-data folder that the tools download into.
        Directory.CreateDirectory(Common.GetAppDataFolder())
        Dim gm As New GraphicMainframe(New Site(800), New NetAddress("127.0.0.1"), StandInFrameFixture.FreePort(), 22, FtpPort, 0, TelnetPort, SnmpPort, False, 3, True)
        Dim m As New frmManager(owner, gm, False)
        m.tsbDebugMode.Checked = True
        Assert.True(m.Show())
        Return m
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        StandIns.Stop(_Process)
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
    End Sub
End Class

Public Class FrameManagerTests
    Implements IClassFixture(Of ManagerFrameFixture)

    Private ReadOnly F As ManagerFrameFixture

    Public Sub New(fixture As ManagerFrameFixture)
        F = fixture
    End Sub

    Private Shared Sub Pump(ByVal ms As Integer, ByVal done As Func(Of Boolean))
        Dim t As Date = Now.AddMilliseconds(ms)
        Do Until done() OrElse Now > t
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Once the manager has settled, opens a view from its tool strip as the user does.</summary>
    Private Function OpenView(Of T As Control)(ByVal m As frmManager, ByVal button As ToolStripButton) As T
        Pump(3000, Function() False)
        button.PerformClick()
        Return m.Controls.OfType(Of T).Single
    End Function

    <Fact>
    Public Sub ConnectGivesOneTabPerBoardWithItsLedAndARestrictedUserReadsOnly()
        File.WriteAllLines(F.LiveFile("slot4.txt"), File.ReadAllLines(F.LiveFile("slot4.txt")).Select(Function(l) If(l.Contains(vbTab & "Alarm Status" & vbTab), l.Substring(0, l.LastIndexOf(vbTab) + 1) & "!Fail", l)))
        Dim m As frmManager = F.OpenManager("operator", "operator")
        Try
            ' Main, both PSUs and the ten slots of the sample frame; the alarmed board's LED is red, the others green.
            Assert.Equal(13, m.TabControl.Items.Count)
            Assert.Equal("Slot 4" & vbNewLine & "EK-ENR", m.TabControl.Items(7).Title)
            Assert.Equal({1, 1, 1, 1, 1, 1, 1, 2, 1, 1, 1, 1, 1}, m.TabControl.Items.Select(Function(t) t.ImageIndex).ToArray)
            Assert.True(m.ReadOnly)
            Assert.True(m.SlotPanels.Where(Function(p) p IsNot Nothing).All(Function(p) p.ReadOnly))
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ASetFromTheRemoteMenuReachesTheFrameAndTheMenuFollowsTheFrame()
        Dim m As frmManager = F.OpenManager("root", "root")
        Try
            Dim panel As SlotPanel = m.SlotPanels.First(Function(p) p IsNot Nothing AndAlso p.BoardLocation = 0)
            Dim board As Mainframe.Board = m.ParentMainframe.AssociatedFrame.GetBoard(0)
            Dim setVariable = GetType(SlotPanel).GetMethod("SetVariable", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            setVariable.Invoke(panel, {board.Variables("Emergency"), "7"})
            Assert.Contains(vbTab & "Emergency" & vbTab, File.ReadAllLines(F.LiveFile("slot0.txt")).First(Function(l) l.EndsWith(vbTab & "7")))

            ' The periodic download keeps the selected board's menu current.
            m.TabControl.SelectedItem = m.TabControl.Items(0)
            File.WriteAllLines(F.LiveFile("ekmfr.txt"), File.ReadAllLines(F.LiveFile("ekmfr.txt")).Select(Function(l) If(l.Contains(vbTab & "Sw Rev" & vbTab), l.Substring(0, l.LastIndexOf(vbTab) + 1) & "9.99", l)))
            Pump(8000, Function() m.ParentMainframe.AssociatedFrame.MainBoard.Variables("Sw Rev").CurrentValue = "9.99")
            Assert.Equal("9.99", m.ParentMainframe.AssociatedFrame.MainBoard.Variables("Sw Rev").CurrentValue)
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NotesReadEditAndSaveTheFramesNotesFile()
        Dim m As frmManager = F.OpenManager("root", "root")
        Try
            Dim notes As NotesPanel = OpenView(Of NotesPanel)(m, m.tsbNotes)
            Dim box As RichTextBox = notes.Controls.Find("RichTextBox1", True).Single
            Assert.Contains("Frame notes.", box.Text)
            ' An edit turns Save on; Save writes the frame's notes.rtf.
            box.AppendText(" Edited.")
            Assert.True(notes.NotesNotSaved)
            CType(notes.Controls.Find("ToolStrip1", True).Single, ToolStrip).Items("tsbSave").PerformClick()
            Assert.Contains("Frame notes. Edited.", File.ReadAllText(Path.Combine(F.Dir, "user_flash", "notes.rtf")))
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AlarmLogReadsTheFramesEventsAndRefreshAddsTheNewOnes()
        Dim m As frmManager = F.OpenManager("root", "root")
        Try
            Dim log As LogPanel = OpenView(Of LogPanel)(m, m.tsbLog)
            Dim before As Integer = log._Viewer.Logs(0).TotalEvents
            Assert.True(before >= 3)
            File.AppendAllText(Path.Combine(F.Dir, "user_flash", "log", "log.txt"), Now.ToString("yyyy/MM/dd HH:mm:ss") & vbTab & "Slot 1" & vbTab & "Alarm Status Actual" & vbLf)
            log.tsbRefresh.PerformClick()
            Assert.Equal(before + 1, log._Viewer.Logs(0).TotalEvents)
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FirmwareManagerHandsTheBoardPackageItBuiltToTheUpdateAndCancelHandsNothing()
        ' A package with a newer FPGA for the DTR/2 of slot 3 (its "Revision" submenu reads FPGA 1.04).
        Dim pkg As String = Path.Combine(Common.GetAppDataFolder(), "FW Updates", "99999")
        Directory.CreateDirectory(Path.Combine(pkg, "DTR2"))
        File.WriteAllBytes(Path.Combine(pkg, "DTR2", "FPGA_1.05.bin"), New Byte(255) {})
        Dim main As New frmMain
        Dim m As frmManager = F.OpenManager("root", "root", main)
        Try
            Dim handed As Object = Nothing
            AddHandler m.DoUpdate, Sub(s, p) handed = p
            Dim row As SlotUpdateItem = OpenView(Of FirmwareManagerPanel)(m, m.tsbFirmwareManager).pnlItems.Controls.OfType(Of SlotUpdateItem).Single(Function(r) r.Slot = 3)
            ' Cancel on the question hands nothing over.
            Using answers As New DialogAnswerer("Cancel")
                row.btnUpdate.PerformClick()
            End Using
            Assert.Null(handed)
            Using answers As New DialogAnswerer("Yes")
                row.btnUpdate.PerformClick()
            End Using
            ' Yes (the panel still answers after Cancel) hands the row's own package, holding the FPGA file, to the update.
            Assert.Same(row.UpdatePkg, handed)
            Assert.Equal("FPGA_1.05.bin", row.UpdatePkg.Slots(3).Fpga.Single.FileName)
        Finally
            m.Close()
            main.Dispose()
            Directory.Delete(pkg, True)
        End Try
    End Sub

    <Fact>
    Public Sub FirmwareManagerOpensOnAFirstRunWithNoUpdateFolder()
        Dim updates As String = Path.Combine(Common.GetAppDataFolder(), "FW Updates")
        If Directory.Exists(updates) Then Directory.Move(updates, updates & ".aside")
        Dim main As New frmMain
        Dim m As frmManager = F.OpenManager("root", "root", main)
        Try
            ' No package yet: the panel shows the frame's own revisions.
            Dim panel As FirmwareManagerPanel = OpenView(Of FirmwareManagerPanel)(m, m.tsbFirmwareManager)
            Assert.Contains(panel.pnlItems.Controls.OfType(Of SlotUpdateItem), Function(r) r.Slot = -1)
        Finally
            m.Close()
            main.Dispose()
            If Directory.Exists(updates & ".aside") Then Directory.Move(updates & ".aside", updates)
        End Try
    End Sub

    <Fact>
    Public Sub FirmwareManagerBoardMenuUpdatesTheMainBoardThatNeedsIt()
        ' A package with a newer kernel for the main board (the stand-in runs svn1234 and file system 2.05) and a newer
        ' FPGA for the DTR/2 of slot 3, on a frame whose slot 2 is empty.
        Dim pkg As String = Path.Combine(Common.GetAppDataFolder(), "FW Updates", "99999")
        Directory.CreateDirectory(Path.Combine(pkg, "MFR2"))
        File.WriteAllBytes(Path.Combine(pkg, "MFR2", "Kernel_1235"), New Byte(255) {})
        File.WriteAllBytes(Path.Combine(pkg, "MFR2", "MFR2_2.05.squashfs"), New Byte(255) {})
        Directory.CreateDirectory(Path.Combine(pkg, "DTR2"))
        File.WriteAllBytes(Path.Combine(pkg, "DTR2", "FPGA_1.05.bin"), New Byte(255) {})
        Dim slot2 As String() = {F.LiveFile("slot2.txt"), Path.Combine(F.Dir, "user_flash", "menu", "Current", "slot2.txt")}
        Dim slot2Text As String() = slot2.Select(Function(f) File.ReadAllText(f)).ToArray
        For Each f As String In slot2
            File.Delete(f)
        Next
        Dim main As New frmMain
        Dim m As frmManager = F.OpenManager("root", "root", main)
        Try
            Dim handed As Object = Nothing
            AddHandler m.DoUpdate, Sub(s, p) handed = p
            Dim panel As FirmwareManagerPanel = OpenView(Of FirmwareManagerPanel)(m, m.tsbFirmwareManager)
            Dim mainRow As SlotUpdateItem = panel.pnlItems.Controls.OfType(Of SlotUpdateItem).Single(Function(r) r.Slot = -1)
            Assert.True(mainRow.NeedUpdate)
            ' The menu names each board by its slot.
            Assert.Contains(panel.tsddbBoard.DropDownItems.Cast(Of ToolStripItem), Function(i) i.Text = "Update Slot 3")
            Using answers As New DialogAnswerer("Yes")
                panel.tsddbBoard.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text.StartsWith("Update main")).PerformClick()
                Assert.DoesNotContain(answers.Messages, Function(t) t.Contains("is not up to date"))
            End Using
            Assert.Same(mainRow.UpdatePkg, handed)
        Finally
            m.Close()
            main.Dispose()
            Directory.Delete(pkg, True)
            For i As Integer = 0 To 1
                File.WriteAllText(slot2(i), slot2Text(i))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub ALoneManagersFrameStopsPollingWhenItsManagerCloses()
        ' A second copy's "manager 127.0.0.1 <ftp> <snmp> <telnet>", handed over: its frame lies on no site. The
        ' user logs in at the prompt a moment later, once the frame's first poll is over.
        Common.LoggedUser = Nothing
        Using main As New frmMain, answers As New DialogAnswerer
            answers.WhenShown(Of dlgLogin)(Sub(d)
                                               DialogDriver.Pump(3000)
                                               d.txtUsername.Text = "root"
                                               d.txtPassword.Text = "root"
                                               d.OK_Button.PerformClick()
                                           End Sub)
            DialogDriver.Invoke(main, "BS_StringOK", String.Join(" ", "127.0.0.1", F.FtpPort, F.SnmpPort, F.TelnetPort))
            Dim m As frmManager = CType(DialogDriver.Field(main, "ManagerForms"), List(Of frmManager)).Single
            Dim frame As GraphicMainframe = m.ParentMainframe
            Assert.True(m.Visible AndAlso frame.RefreshThread.IsAlive)
            m.Close()
            Pump(5000, Function() Not frame.RefreshThread.IsAlive)
            Assert.False(frame.RefreshThread.IsAlive)
        End Using
    End Sub

    <Fact>
    Public Sub ALoneManagerWhoseLoginIsCancelledGoesAsAClosedOneAndItsFrameStopsPolling()
        ' The same hand-over, with Cancel at the Login: the manager never opens. Its frame is the one the
        ' connecting status box (owned by the manager) stands for.
        Common.LoggedUser = Nothing
        Dim frame As GraphicMainframe = Nothing
        Using main As New frmMain, answers As New DialogAnswerer
            answers.WhenShown(Of dlgLogin)(Sub(d)
                                               frame = CType(Application.OpenForms.OfType(Of dlgStatus).Single.Owner, frmManager).ParentMainframe
                                               d.Cancel_Button.PerformClick()
                                           End Sub)
            DialogDriver.Invoke(main, "BS_StringOK", String.Join(" ", "127.0.0.1", F.FtpPort, F.SnmpPort, F.TelnetPort))
            Assert.Empty(CType(DialogDriver.Field(main, "ManagerForms"), List(Of frmManager)))
            Pump(5000, Function() Not frame.RefreshThread.IsAlive)
            Assert.False(frame.RefreshThread.IsAlive)
            ' Once more, with the manager closed behind the Login (as its frame's poll closes it when the frame goes
            ' offline) and its polling ended: the Cancel then hands the closed manager over a second time.
            answers.WhenShown(Of dlgLogin)(Sub(d)
                                               Dim m As frmManager = CType(Application.OpenForms.OfType(Of dlgStatus).Single.Owner, frmManager)
                                               frame = m.ParentMainframe
                                               m.Close()
                                               Pump(5000, Function() Not frame.RefreshThread.IsAlive)
                                               d.Cancel_Button.PerformClick()
                                           End Sub)
            DialogDriver.Invoke(main, "BS_StringOK", String.Join(" ", "127.0.0.1", F.FtpPort, F.SnmpPort, F.TelnetPort))
            Assert.Empty(CType(DialogDriver.Field(main, "ManagerForms"), List(Of frmManager)))
            Assert.False(frame.RefreshThread.IsAlive)
        End Using
    End Sub

    <Fact>
    Public Sub AHandOverWhoseFrameDoesNotAnswerLeavesTheMainWindowOpen()
        ' The menu download of a frame on closed ports fails: its message shows and the window stays.
        Using main As New frmMain, answers As New DialogAnswerer("Cancel")
            Dim closing As Boolean = False
            AddHandler main.FormClosing, Sub(s, e) closing = True
            DialogDriver.Invoke(main, "BS_StringOK", String.Join(" ", "127.0.0.1", StandInFrameFixture.FreePort(), StandInFrameFixture.FreePort(), StandInFrameFixture.FreePort()))
            Assert.Single(answers.Messages)
            Assert.False(closing)
        End Using
    End Sub

    <Fact>
    Public Sub AMainBoardUpdateWhoseKernelStaysTheOldOneIsNotReportedUpToDate()
        ' A newer kernel and matrix: the stand-in keeps its kernel (svn1234) through the reboot.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "mivetro-pkg-" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(dir)
        File.WriteAllBytes(dir & "Kernel_1235", New Byte(4095) {})
        File.WriteAllBytes(dir & "Matrice_2", New Byte(8191) {})
        Using main As New frmMain, answers As New DialogAnswerer("OK")
            Dim m As frmManager = F.OpenManager("root", "root", main)
            Dim pkg As New UpdatePackage(m.ParentMainframe.AssociatedFrame.Slots.Count) With {.Name = "MFR2"}
            pkg.Mfr2.ContainerFolder = dir
            pkg.Mfr2.KernelFile = dir & "Kernel_1235"
            pkg.Mfr2.MatrixFile = dir & "Matrice_2"
            ' As manager_DoUpdate does, on this thread.
            DialogDriver.SetField(main, "UpdatingFrame", m.ParentMainframe)
            m.Close()
            DialogDriver.Invoke(main, "DoUpdate", pkg)
            Assert.Contains("Kernel update fault.", answers.Messages)
            Assert.DoesNotContain(answers.Messages, Function(t) t.Contains("up to date"))
        End Using
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub ASetTheFrameRefusesIsReportedAndTheCursorComesBack()
        Dim m As frmManager = F.OpenManager("root", "root")
        Dim t As New DialogAnswerer("OK")
        Try
            Dim panel As SlotPanel = m.SlotPanels.First(Function(p) p IsNot Nothing AndAlso p.BoardLocation = 0)
            Dim setVariable = GetType(SlotPanel).GetMethod("SetVariable", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            setVariable.Invoke(panel, {m.ParentMainframe.AssociatedFrame.GetBoard(0).Variables("Meas En"), "Maybe"})
            Assert.Single(t.Messages)
            Assert.Equal(Cursors.Default, panel.RemoteMenuPanel.Cursor)
        Finally
            m.Close()
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AMainBoardAddressThatDoesNotAnswerLetsTheUserStopWaiting()
        ' The stand-in takes the new address but keeps answering on 127.0.0.1 only.
        Dim live As String = File.ReadAllText(F.LiveFile("ekmfr.txt"))
        Dim m As frmManager = F.OpenManager("root", "root")
        Dim t As New DialogAnswerer("Cancel", "OK")
        ' Gives the frame back at its old address should the wait go on past the question's time.
        Dim rescue As New Timer With {.Interval = 40000}
        AddHandler rescue.Tick, Sub()
                                    rescue.Stop()
                                    CType(m.ParentMainframe.Equipment, MainframeEquipment).IpAddress = "127.0.0.1"
                                End Sub
        Try
            Dim main As Mainframe.Board = m.ParentMainframe.AssociatedFrame.MainBoard
            Dim panel As SlotPanel = m.SlotPanels.First(Function(p) p IsNot Nothing AndAlso p.BoardLocation = Mainframe.Board.BoardLocation.card_Main)
            Dim setVariable = GetType(SlotPanel).GetMethod("SetVariable", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            rescue.Start()
            setVariable.Invoke(panel, {main.Variables("IP address"), "127.0.0.2"})
            Assert.Contains("The mainframe does not answer at 127.0.0.2." & vbCrLf & "Keep waiting?", t.Messages)
            Assert.Empty(Application.OpenForms.OfType(Of dlgStatus))
        Finally
            rescue.Dispose()
            m.Close()
            t.Dispose()
            File.WriteAllText(F.LiveFile("ekmfr.txt"), live)
        End Try
    End Sub

    <Fact>
    Public Sub UpdateTerminalDrawsItsLinesAfterItIsMadeTaller()
        Using t As New TerminalPane With {.Height = 40}
            For i As Integer = 1 To 20
                t.AddLine("line " & i)
            Next
            t.Height = 200
            Using b As New System.Drawing.Bitmap(200, 200)
                t.DrawToBitmap(b, New System.Drawing.Rectangle(0, 0, 200, 200))
            End Using
        End Using
    End Sub
End Class
