' Drives the program's own main window (the frmMain default instance) through its menus, dialogs
' and private handlers in xUnit tests. DialogAnswerer supplies answers to the modal dialogs and
' message boxes, and DialogDriver reaches private members by reflection. MainWindowFixture shows
' the window once and adds one frame on FrameStandInFixture's loopback ports. Every test in the
' "MainWindow" collection shares that window, its Sites and the shared Common state. Tests
' therefore run one at a time, and several put back what they change (Save's state, project path,
' password, sites) so later tests still find the fixture's frame at Sites(0).
Imports System.IO
Imports System.Windows.Forms
Imports MiveTro

''' <summary>Pumps the window's messages and reaches its private members.</summary>
Friend Module DialogDriver
    ''' <summary>Lets the window's timers and invoked calls run for a while.</summary>
    Public Sub Pump(ms As Integer)
        ' Waits on the clock rather than counting rounds, so the time spent inside DoEvents counts
        ' too; a 3000 ms pump runs at most about 150 rounds of DoEvents and a 20 ms sleep, and
        ' zero or a negative ms runs none.
        Dim t = Now.AddMilliseconds(ms)
        While Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Public and non-public instance members, so the helpers reach private handlers and fields;
    ''' shared (static) members are not covered by these flags.
    ''' </summary>
    Private Const Any As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    Public Function Invoke(target As Object, method As String, ParamArray args() As Object) As Object
        ' Looks the method up by name alone: an unknown name leaves GetMethod returning Nothing
        ' and the call fails with NullReferenceException, an overloaded name throws
        ' AmbiguousMatchException, and an exception inside the method arrives wrapped in
        ' TargetInvocationException; a return value such as OpenProject's Boolean comes back boxed
        ' as Object.
        Return target.GetType.GetMethod(method, Any).Invoke(target, args)
    End Function

    Public Function Field(target As Object, name As String) As Object
        ' GetField on the runtime type does not find private fields declared on a base class, so
        ' the name must be a field of the target's own class or a non-private inherited one.
        Return target.GetType.GetField(name, Any).GetValue(target)
    End Function

    Public Sub SetField(target As Object, name As String, value As Object)
        ' SetValue does no conversion, so the value must already have the field's type, which is
        ' why the email test passes the port as CUShort.
        target.GetType.GetField(name, Any).SetValue(target, value)
    End Sub
End Module

''' <summary>The main window as the program makes it (the default instance), started once, with the
''' frame stand-in added through the start dialog's Advanced path.</summary>
Public Class MainWindowFixture
    Implements IDisposable

    ''' <summary>
    ''' A field initializer, so the frame fixture is already running when the constructor shows the
    ''' window and the start dialog points the new frame at its ports.
    ''' </summary>
    Public ReadOnly Frame As New FrameStandInFixture
    Public ReadOnly Main As frmMain

    Public Sub New()
        ' The My.Forms default instance, so the tests work on the same frmMain object the rest of
        ' the program reaches by that name.
        Main = MiveTro.My.MyProject.Forms.frmMain
        ' The test host's own arguments reach Load as a project to open: that fails with a message
        ' and no start dialog, so the start timer's handler is run here.
        Try
            ' The answers are registered before Show so they are in place when the start dialog,
            ' and then the new-frame dialog it leads to, open during the pumps below.
            Using answers As New DialogAnswerer
                answers.WhenShown(Of dlgStartDialog)(Sub(d) d.btnAdvanced.PerformClick())
                answers.WhenShown(Of dlgNewMainframe)(Sub(d) FillFrameDialog(d, True))
                Main.Show()
                ' Lets Load and its queued work finish before the start timer's handler is called
                ' by hand with the usual sender and EventArgs pair; the second pump gives the
                ' added frame time to start.
                DialogDriver.Pump(3000)
                DialogDriver.Invoke(Main, "tmrShowAtStartup_Tick", Main, EventArgs.Empty)
                DialogDriver.Pump(2000)
            End Using
        Catch
            ' If any step throws, the window is closed and the frame fixture stopped before the
            ' exception is rethrown with its stack, since xUnit never disposes a fixture whose
            ' constructor failed.
            Dispose()
            Throw
        End Try
    End Sub

    Public Shared Sub FillFrameDialog(d As dlgNewMainframe, ok As Boolean)
        d.txtIP.Text = "127.0.0.1"
        d.rdbNewGen.Checked = True
        d.ntbEmpPort.Text = FrameStandInFixture.EmpPort
        d.txtFtpControlPort.Text = FrameStandInFixture.FtpPort
        d.txtTelnetPort.Text = FrameStandInFixture.TelnetPort
        d.txtSnmpPort.Text = FrameStandInFixture.SnmpPort
        ' BeginInvoke queues the OK click, so it runs after this handler returns, once the
        ' dialog's own message loop is pumping.
        If ok Then d.BeginInvoke(New Action(AddressOf d.OK_Button.PerformClick))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closed as the user closes it (its frames' threads stop), leaving the project unsaved.
        Main.tsmiSave.Enabled = False
        ' The "Yes" answer is for any question the window asks while it closes.
        Using answers As New DialogAnswerer("Yes")
            Main.Close()
        End Using
        ' The frame fixture goes last, after the window and its frames' threads are closed, so no
        ' thread is still talking to its ports.
        Frame.Dispose()
    End Sub
End Class

''' <summary>
''' One MainWindowFixture is built for all test classes marked with this collection name, and their
''' tests run one at a time against it.
''' </summary>
<CollectionDefinition("MainWindow")>
Public Class MainWindowCollection
    Implements ICollectionFixture(Of MainWindowFixture)
End Class

<Collection("MainWindow")>
Public Class MainWindowTests
    ''' <summary>
    ''' The shared fixture, kept so each test reaches the same window through F.Main.
    ''' </summary>
    Private ReadOnly F As MainWindowFixture

    Public Sub New(fixture As MainWindowFixture)
        F = fixture
    End Sub

    <Fact>
    Public Sub StartDialogAdvancedAddsTheStandInFrame()
        ' The frame the fixture's constructor added; its address ties it to FillFrameDialog's
        ' 127.0.0.1.
        Dim g = F.Main.Sites(0).GraphicEquipments(0)
        Assert.IsType(Of GraphicMainframe)(g)
        Assert.Equal("127.0.0.1", g.Equipment.IpAddress.ToString)
    End Sub
    ''' <summary>Adds a second frame on a new site through the File menu's New Mainframe.</summary>
    Private Function AddFrameOnNewSite() As GraphicEquipment
        ' chkNewSite makes the dialog put the frame on a site of its own, which is read back as
        ' the last site in Sites.
        Using answers As New DialogAnswerer
            answers.WhenShown(Of dlgNewMainframe)(Sub(d)
                                                       d.chkNewSite.Checked = True
                                                       MainWindowFixture.FillFrameDialog(d, True)
                                                   End Sub)
            ' PerformClick runs the menu handler at once and the dialog opens modally inside it,
            ' so the new site exists when the call returns.
            F.Main.tsmiNewMainframe.PerformClick()
        End Using
        Return F.Main.Sites(F.Main.Sites.Count - 1).GraphicEquipments(0)
    End Function

    <Fact>
    Public Sub ProjectWithSitesFramesLinkAndPasswordSavesAndOpens()
        Dim first = F.Main.Sites(0).GraphicEquipments(0)
        Dim second = AddFrameOnNewSite()
        ' The two frames must sit on different sites, so the saved project carries a link across
        ' sites.
        Assert.NotSame(first.GraphProperties.ParentSite, second.GraphProperties.ParentSite)
        ' A duplex link: the equipment menu starts it, a click on the other frame ends it.
        DialogDriver.Invoke(F.Main, "mfr_BeginConnection", first, True)
        DialogDriver.Invoke(F.Main, "mfr_EndingConnection", second)
        ' With the duplex flag each frame records the other in both ConnectedTo and
        ' ConnectionFrom.
        Assert.True(first.GraphProperties.ConnectedTo.Contains(second))
        Assert.True(first.GraphProperties.ConnectionFrom.Contains(second))
        ' The panel is repainted and given 300 ms before ConnectionInfo is read, which must then
        ' hold exactly one entry for the one link.
        F.Main.pnlProject.Refresh()
        DialogDriver.Pump(300)
        Assert.Equal(1, F.Main.ConnectionInfo.Length)

        Using answers As New DialogAnswerer
            ' Project Security sets the password and saves the project to the current file.
            Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "mivetro-project-" & Guid.NewGuid.ToString("N") & ".epf")
            Common.CurrentProjectFilePath = path
            answers.WhenShown(Of dlgProjectSecurity)(Sub(d)
                                                         d.txtPassword1.Text = "s3cret"
                                                         d.txtPassword2.Text = "s3cret"
                                                         d.OK_Button.PerformClick()
                                                     End Sub)
            F.Main.tsmiProjectSecurity.PerformClick()
            ' The Save step inside Project Security must have written the file at the path set
            ' just above.
            Assert.True(File.Exists(path))

            ' Closing the project empties Sites, and clearing the password makes OpenProject take
            ' it from the login dialog.
            F.Main.tsmiCloseProject.PerformClick()
            Assert.Equal(0, F.Main.Sites.Count)
            Common.ProjectPassword = Nothing

            ' A wrong password opens nothing; the right one brings back sites, frames, ports and the link.
            Dim open = Function(password As String) As Boolean
                           answers.WhenShown(Of dlgProjectLogin)(Sub(d)
                                                                     d.txtPassword.Text = password
                                                                     d.OK_Button.PerformClick()
                                                                 End Sub)
                           Return DialogDriver.Invoke(F.Main, "OpenProject", path)
                       End Function
            Assert.False(open("wrong"))
            ' The refusal is a message box, and the window stays empty.
            Assert.Contains("Password not valid.", answers.Messages)
            Assert.Equal(0, F.Main.Sites.Count)
            Assert.True(open("s3cret"))
            Assert.Equal("s3cret", Common.ProjectPassword)
            ' The right password is kept in Common and both saved sites come back in their saved
            ' order.
            Assert.Equal(2, F.Main.Sites.Count)
            Dim a = DirectCast(F.Main.Sites(0).GraphicEquipments(0), GraphicMainframe)
            Dim b = F.Main.Sites(1).GraphicEquipments(0)
            Assert.Equal(FrameStandInFixture.EmpPort, a.AssociatedFrame.EmpPort)
            ' Waits up to 50 × 200 ms = 10 s for the reopened frame to come online before its
            ' transport is checked.
            For k = 1 To 50
                If a.GraphProperties.IsOnline Then Exit For
                DialogDriver.Pump(200)
            Next
            ' First probed once its ports are set, the EMP frame is reached over EMP.
            Assert.True(a.AssociatedFrame.UseEmp)
            ' The link comes back in both directions, as it was saved.
            Assert.True(a.GraphProperties.ConnectedTo.Contains(b))
            Assert.True(a.GraphProperties.ConnectionFrom.Contains(b))
            File.Delete(path)
        End Using
    End Sub
    <Fact>
    Public Sub CancelledSaveDialogKeepsTheUnsavedProject()
        ' An unsaved project with changes: each Save dialog below is cancelled.
        Common.CurrentProjectFilePath = Nothing
        Common.ProjectPassword = Nothing
        F.Main.tsmiSave.Enabled = True
        F.Main.tsmiProjectSecurity.Enabled = True
        ' Kept to show that nothing below cleared the project.
        Dim sites = F.Main.Sites.Count
        Using answers As New DialogAnswerer("Yes", "Cancel")
            F.Main.tsmiSave.PerformClick()
            ' Save stays enabled because the cancelled dialog saved nothing.
            Assert.True(F.Main.tsmiSave.Enabled)
            ' Project Security saves first; with no file it asks no password.
            Dim asked As Boolean
            answers.WhenShown(Of dlgProjectSecurity)(Sub(d)
                                                         asked = True
                                                         d.txtPassword1.Text = "pw"
                                                         d.txtPassword2.Text = "pw"
                                                         d.OK_Button.PerformClick()
                                                     End Sub)
            F.Main.tsmiProjectSecurity.PerformClick()
            ' The security dialog never opened, so cancelling the Save dialog ended the command
            ' before the password step.
            Assert.False(asked)
            ' New Project and closing the window, answered Yes (save it), keep the project.
            F.Main.tsmiNewProject.PerformClick()
            Assert.Equal(sites, F.Main.Sites.Count)
            ' The closing handler is called directly with Cancel False, so the window is not
            ' really closed; Cancel set to True shows it refused to close.
            Dim closing As New FormClosingEventArgs(CloseReason.UserClosing, False)
            DialogDriver.Invoke(F.Main, "frmMain_FormClosing", F.Main, closing)
            Assert.True(closing.Cancel)
            Assert.True(F.Main.tsmiSave.Enabled)
        End Using
        ' Disables Save again so the fixture's Dispose and later tests see no pending changes.
        F.Main.tsmiSave.Enabled = False
    End Sub
    <Fact>
    Public Sub NewProjectAnsweredNoLeavesTheProjectFileAsItWas()
        Common.ProjectPassword = Nothing
        Dim kept = IO.Path.Combine(IO.Path.GetTempPath(), "mivetro-project-" & Guid.NewGuid.ToString("N") & ".epf")
        Dim saved = IO.Path.Combine(IO.Path.GetTempPath(), "mivetro-project-" & Guid.NewGuid.ToString("N") & ".epf")
        ' The current project goes to a file of its own first, so the Finally block can reopen it.
        F.Main.SaveProject(kept)
        Try
            ' Three known bytes stand in the current project file, so any write to it by New
            ' Project would show.
            File.WriteAllBytes(saved, {1, 2, 3})
            Common.CurrentProjectFilePath = saved
            F.Main.tsmiSave.Enabled = True
            Using answers As New DialogAnswerer("No")
                F.Main.tsmiNewProject.PerformClick()
                ' Single proves exactly one message box appeared, and it was the save question
                ' that "No" answered.
                Assert.Contains("Do you want to save it?", answers.Messages.Single)
            End Using
            Assert.Equal(New Byte() {1, 2, 3}, File.ReadAllBytes(saved))
            Assert.Equal(0, F.Main.Sites.Count)
        Finally
            ' The window's project comes back for the other tests.
            Common.CurrentProjectFilePath = Nothing
            ' Sites are cleared and the project saved above is reopened, so later tests again find
            ' the fixture's frame at Sites(0).
            F.Main.Sites.Clear()
            Using answers As New DialogAnswerer
                Assert.True(DialogDriver.Invoke(F.Main, "OpenProject", kept))
            End Using
            File.Delete(kept)
            File.Delete(saved)
        End Try
    End Sub
    <Fact>
    Public Sub SiteIsRenamedFoundInTheBrowserAndRemoved()
        Common.Scheduler = Nothing ' as in a project with no scheduled events
        ' A new site numbered 9 takes the default name "SITE 9", as the next assertion checks.
        F.Main.Sites.Add(9, F.Main.SiteWidth)
        Dim s = F.Main.Sites(F.Main.Sites.Count - 1)
        Assert.Equal("SITE 9", s.SiteName)
        Using answers As New DialogAnswerer
            answers.WhenShown(Of dlgEditSiteName)(Sub(d)
                                                      d.TextBox1.Text = "NORTH"
                                                      ' The OK click is queued so it runs once the
                                                      ' dialog's message loop is running.
                                                      d.BeginInvoke(New Action(AddressOf d.OK_Button.PerformClick))
                                                  End Sub)
            s.tsmitemEditSiteName.PerformClick()
            Assert.Equal("NORTH", s.SiteName)
            Assert.Contains("NORTH", F.Main.Sites.NameList)
            ' Selects the site in the browser, as a click on its item would.
            DialogDriver.Invoke(F.Main, "pnlSiteBrowser_ItemClick", s)
            ' The answer is switched to "Yes" just before Delete, so the removal question is
            ' accepted.
            answers.Buttons = {"Yes"}
            s.tsmitemDelete.PerformClick()
            Assert.DoesNotContain("NORTH", F.Main.Sites.NameList)
        End Using
    End Sub

    <Fact>
    Public Sub FrameDialogTestButtonsReachTheStandInPorts()
        Dim colors As New Dictionary(Of String, Drawing.Color)
        Using answers As New DialogAnswerer
            answers.WhenShown(Of dlgNewMainframe)(Sub(d)
                                                       ' ok False keeps the dialog open while the test
                                                       ' buttons are pressed.
                                                       MainWindowFixture.FillFrameDialog(d, False)
                                                       d.btnAdvanced.PerformClick()
                                                       d.btnEmpTest.PerformClick()
                                                       ' FTP, Telnet and SNMP are the older generation's ports.
                                                       d.rdbOldGen.Checked = True
                                                       d.btnFtpTest.PerformClick()
                                                       d.btnTelnetTest.PerformClick()
                                                       d.btnSnmpTest.PerformClick()
                                                       ' Each test button leaves its result in its panel's
                                                       ' colour, read here while the dialog is still open.
                                                       colors("EMP") = d.pnlEmpTest.BackColor
                                                       colors("FTP") = d.pnlFtpTest.BackColor
                                                       colors("Telnet") = d.pnlTelnetTest.BackColor
                                                       colors("SNMP") = d.pnlSnmpTest.BackColor
                                                       ' Cancelled, so no frame is added to the site.
                                                       d.BeginInvoke(New Action(AddressOf d.Cancel_Button.PerformClick))
                                                   End Sub)
            ' The site's own menu opens the dialog ("Add Mainframe").
            F.Main.Sites(0).tsmitemAddMainframe.PerformClick()
        End Using
        ' Four entries prove the dialog handler ran; had the dialog never opened, the dictionary
        ' would be empty and Assert.All would pass on nothing.
        Assert.Equal(4, colors.Count)
        Assert.All(colors, Sub(c) Assert.Equal(Drawing.Color.SpringGreen, c.Value))
    End Sub

    <Fact>
    Public Sub FrameFaultStartsTheAcousticAlertAndSendsTheEmailAlert()
        ' A small SMTP server on a loopback port takes the alert mail.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim mail As New Text.StringBuilder
        ' Serves one client with a minimal SMTP dialogue: a 220 greeting, 250 to each command, 354
        ' to DATA, 250 after the lone "." ending the body, and 221 to QUIT, which ends the task;
        ' every line, body included, goes into mail.
        Dim server = Threading.Tasks.Task.Run(Sub()
                                                  Using c = listener.AcceptTcpClient(), st = c.GetStream(), r As New StreamReader(st), w As New StreamWriter(st) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                      w.WriteLine("220 test")
                                                      Dim inData As Boolean
                                                      Do
                                                          Dim l = r.ReadLine()
                                                          ' ReadLine gives Nothing once the client closes the
                                                          ' connection, which also ends the task.
                                                          If l Is Nothing Then Exit Do
                                                          mail.AppendLine(l)
                                                          If inData Then
                                                              If l = "." Then inData = False : w.WriteLine("250 queued")
                                                          ElseIf l.StartsWith("DATA") Then
                                                              inData = True : w.WriteLine("354 go")
                                                          ElseIf l.StartsWith("QUIT") Then
                                                              w.WriteLine("221 bye") : Exit Do
                                                          Else
                                                              w.WriteLine("250 ok")
                                                          End If
                                                      Loop
                                                  End Using
                                              End Sub)
        Dim frame = F.Main.Sites(0).GraphicEquipments(0)
        DialogDriver.SetField(F.Main, "EmailAlert_ServerHost", "127.0.0.1")
        DialogDriver.SetField(F.Main, "EmailAlert_ServerPort", CUShort(CType(listener.LocalEndpoint, Net.IPEndPoint).Port))
        DialogDriver.SetField(F.Main, "EmailAlert_SenderAddress", "mivetro@localhost")
        ' Field returns the window's own recipient list, so the address is added to it directly.
        DirectCast(DialogDriver.Field(F.Main, "EmailAlert_Recipients"), List(Of String)).Add("operator@localhost")
        DialogDriver.SetField(F.Main, "EmailAlertGeneralEnable", True)
        ' The worker thread is started only after host, port, sender, recipients and the enable
        ' flag are in place.
        DialogDriver.Invoke(F.Main, "StartEmailAlertThread")
        DialogDriver.SetField(F.Main, "AcousticAlertEnable", True)
        DialogDriver.SetField(F.Main, "AcousticAlert_UsePcBuzzer", True)

        DialogDriver.Invoke(F.Main, "gEquipment_Fault", frame)
        DialogDriver.Invoke(F.Main, "gEquipment_SendEmail", frame, "Frame went down")
        Assert.True(DialogDriver.Field(F.Main, "AcousticAlertActive"))
        ' Wait returns True only if the server task ended, on QUIT or a closed connection, within
        ' 15 s; mail is read only after that, so no thread still writes to it.
        Assert.True(server.Wait(15000))
        Assert.Contains("RCPT TO:<operator@localhost>", mail.ToString)
        Assert.Contains("Frame went down", mail.ToString)
        ' The frame's Ok event must stop the acoustic alert that its fault started.
        DialogDriver.Invoke(F.Main, "gEquipment_Ok", frame)
        Assert.False(DialogDriver.Field(F.Main, "AcousticAlertActive"))
        ' Asks the email worker thread to end, so it does not outlive the test.
        DialogDriver.SetField(F.Main, "EmailAlertWorkerExit", True)
        listener.Stop()
    End Sub
    <Fact>
    Public Sub AcousticAlertAppliedWhileAFrameIsAlarmedIsSaved()
        ' The frame is held in alarm (its polling paused); Apply sounds the alert and writes the project.
        Dim frame = F.Main.Sites(0).GraphicEquipments(0)
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "mivetro-project-" & Guid.NewGuid.ToString("N") & ".epf")
        Common.CurrentProjectFilePath = path
        Common.ProjectPassword = Nothing
        ' Polling is paused so nothing overwrites the alarm flag set next.
        DialogDriver.SetField(frame, "SuspendRefresh", True)
        DialogDriver.SetField(frame, "_IsAlarmed", True)
        Try
            Using answers As New DialogAnswerer
                answers.WhenShown(Of dlgAcousticAlert)(Sub(d)
                                                           d.chkEnable.Checked = True
                                                           d.rdbUsePcBuzzer.Checked = True
                                                           d.btnApply.PerformClick()
                                                           d.btnClose.PerformClick()
                                                       End Sub)
                F.Main.tsmiAcousticAlert.PerformClick()
            End Using
            Assert.True(DialogDriver.Field(F.Main, "AcousticAlertActive"))
            Using fs = File.OpenRead(path)
                ' With no password set, the saved file deserializes directly as a SerProject_2.
                Dim prj = DirectCast(New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(fs), SerProject_2)
                Assert.True(prj.AcousticAlert.Enabled)
                Assert.True(prj.AcousticAlert.UserPcBuzzer)
            End Using
        Finally
            ' Stops the alert and puts the frame and the project path back for later tests.
            DialogDriver.Invoke(F.Main, "StopAcousticAlert")
            DialogDriver.SetField(F.Main, "AcousticAlertEnable", False)
            DialogDriver.SetField(frame, "_IsAlarmed", False)
            DialogDriver.SetField(frame, "SuspendRefresh", False)
            Common.CurrentProjectFilePath = Nothing
            File.Delete(path)
        End Try
    End Sub
    <Fact>
    Public Sub AControllerUpdateWhoseBackupFailsClosesItsUpdateDialog()
        ' An older-generation frame on the stand-in's FTP, Telnet and SNMP ports; a folder stands where the
        ' backup file goes, so the backup taken before the controller's flash fails.
        Dim gm As New GraphicMainframe(New Site(800), New NetAddress("127.0.0.1"), 0, 22, FrameStandInFixture.FtpPort, 0, FrameStandInFixture.TelnetPort, FrameStandInFixture.SnmpPort, False, 3, True)
        ' The main board's text file is read from the frame before the update starts.
        gm.AssociatedFrame.MainBoard.DownloadTextFile()
        ' The backup file for this frame is named after its address with ".ebf" in the app data
        ' folder.
        Dim blocked = Common.GetAppDataFolder() & "\127.0.0.1.ebf"
        ' A backup an earlier test took of the stand-in is there as a file.
        File.Delete(blocked)
        ' A folder at the backup file's path makes writing that file fail.
        Directory.CreateDirectory(blocked)
        ' The package has one entry per slot of this frame.
        Dim pkg As New UpdatePackage(gm.AssociatedFrame.Slots.Count) With {.Name = "MFR2"}
        pkg.Mfr2.KernelFile = "Kernel_1235"
        Try
            Using answers As New DialogAnswerer("OK")
                ' As manager_DoUpdate does, on this thread.
                DialogDriver.SetField(F.Main, "UpdatingFrame", gm)
                ' DoUpdate runs here on the test thread, so the error message and the dialog's
                ' closing happen before the call returns.
                DialogDriver.Invoke(F.Main, "DoUpdate", pkg)
                Assert.Contains(answers.Messages, Function(t) t.StartsWith("Error creating backup file"))
            End Using
            Assert.Empty(Application.OpenForms.OfType(Of dlgUpdate))
        Finally
            ' ToList copies the open dialogs first, since closing a form changes
            ' Application.OpenForms.
            For Each d In Application.OpenForms.OfType(Of dlgUpdate).ToList
                d.Close()
            Next
            ' Directory.Delete without recursion is enough, as nothing was written into the
            ' folder.
            Directory.Delete(blocked)
        End Try
    End Sub

    <Fact>
    Public Sub OptionsApplyANewFailedRequestCountToEveryUnit()
        ' Picks a count different from the current one (3 when it is 4, otherwise 4), so the
        ' assertions show a change.
        Dim n = If(Common.DefaultAllowedFailedRequestes = 4, 3, 4)
        ' The "Yes" answer is what applies the new count to the units already in the project, as
        ' the last assertion checks.
        Using answers As New DialogAnswerer("Yes")
            answers.WhenShown(Of dlgMstOptions)(Sub(d)
                                                    d.nudAllowedFailedRequestes.Value = n
                                                    d.BeginInvoke(New Action(AddressOf d.OK_Button.PerformClick))
                                                End Sub)
            F.Main.tsmiMstOptions.PerformClick()
        End Using
        Assert.Equal(n, Common.DefaultAllowedFailedRequestes)
        ' Every equipment on every site must now carry the new count.
        Assert.All(F.Main.Sites.Cast(Of Site).SelectMany(Function(s) s.GraphicEquipments.Cast(Of GraphicEquipment)),
                   Sub(g) Assert.Equal(n, g.AllowedSnmpFault))
    End Sub
    ''' <summary>Writes a project object to a new temporary .epf file, as a saved project holds it.</summary>
    Private Shared Function ProjectFile(ByVal prj As Object) As String
        ' Writes the object with BinaryFormatter, the same way the project files are read back in
        ' these tests.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "mivetro-project-" & Guid.NewGuid.ToString("N") & ".epf")
        Using fs = File.Create(path)
            ' Call is needed to invoke a method on a New expression as a statement.
            Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(fs, prj)
        End Using
        Return path
    End Function
    <Fact>
    Public Sub ProjectHoldingAForeignTypeIsRefused()
        Dim prj As New SerProject_2 With {.Sites = New SerSite_2() {}}
        ' A Hashtable as a scheduled event's value is a type OpenProject does not accept, so the
        ' whole project is refused.
        prj.Scheduler.Events(0).Value = New Hashtable From {{"name", "value"}}
        Dim path = ProjectFile(prj)
        Try
            Using answers As New DialogAnswerer
                Assert.False(DialogDriver.Invoke(F.Main, "OpenProject", path))
                Assert.Contains("Project format obsolete.", answers.Messages)
            End Using
        Finally
            File.Delete(path)
        End Try
    End Sub
    <Fact>
    Public Sub OlderFormatProjectWithASiteWithoutEquipmentOpens()
        Common.ProjectPassword = Nothing
        ' The older project format, holding one site whose Mainframes array is empty.
        Dim path = ProjectFile(New SerializationProject_12 With {.Sites = {New SerializationSite_12 With {.SiteName = "EMPTY SITE", .Mainframes = {}}}})
        Try
            Using answers As New DialogAnswerer
                Assert.True(DialogDriver.Invoke(F.Main, "OpenProject", path))
                ' Opening it shows no message at all.
                Assert.Empty(answers.Messages)
            End Using
            ' The opened site is appended last in Sites.
            Dim s = F.Main.Sites(F.Main.Sites.Count - 1)
            Assert.Equal("EMPTY SITE", s.SiteName)
            Assert.Equal(0, s.GraphicEquipments.Count)
            ' The site is removed again so later tests see the project as before.
            F.Main.Sites.Remove(s)
        Finally
            File.Delete(path)
        End Try
    End Sub
    <Fact>
    Public Sub FirstFreeSubnetIsFoundOrNothingWithoutASiteSubnet()
        ' The stand-in frame's site holds 127.0.0.0: the next third byte is free.
        Assert.Equal("127.0.1.1", DialogDriver.Invoke(F.Main, "GetFirstFreeIPAddressOnNewSubNet").ToString)
        ' A second, empty frmMain, disposed by the Using block: with no sites, or with a site
        ' holding no equipment, there is no subnet to move on from and the result is Nothing.
        Using m As New frmMain
            Assert.Null(DialogDriver.Invoke(m, "GetFirstFreeIPAddressOnNewSubNet"))
            m.Sites.Add(1, m.SiteWidth)
            Assert.Null(DialogDriver.Invoke(m, "GetFirstFreeIPAddressOnNewSubNet"))
        End Using
    End Sub
    <Fact>
    Public Sub SecurityManagementWritesTheGridUsersToTheUsersFile()
        Dim usersFile = Path.Combine(Common.GetAppDataFolder(), "USERS")
        ' The file's bytes are kept so the Finally block can put them back whatever happens.
        Dim before = File.ReadAllBytes(usersFile)
        Dim users As MyClasses.EKSecurity.UserCollection
        Using answers As New DialogAnswerer
            answers.WhenShown(Of dlgSecurityManagement)(Sub(d)
                                                            ' The grid is emptied and one row added with a
                                                            ' username, an access type and a password.
                                                            d.dgvUsers.Rows.Clear()
                                                            d.dgvUsers.Rows.Add(New String() {"alice", "Read", "pw1"})
                                                            d.BeginInvoke(New Action(AddressOf d.OK_Button.PerformClick))
                                                        End Sub)
            Try
                F.Main.tsmiSecurityManagement.PerformClick()
                Using fs = File.OpenRead(usersFile)
                    ' The file is read back as a UserCollection before it is restored.
                    users = New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(fs)
                    ' The file holds the new list alone: nothing of the longer list it replaced is left.
                    Assert.Equal(fs.Length, fs.Position)
                End Using
            Finally
                ' Puts the original users file back before any assertion on the read list can
                ' fail.
                File.WriteAllBytes(usersFile, before)
            End Try
        End Using
        ' The built-in account comes first and the grid's users follow.
        Assert.Equal({Common.SyremexUsername, "alice"}, users.Cast(Of MyClasses.EKSecurity.User).Select(Function(u) u.Username).ToArray)
        ' The "Read" text in the grid becomes the Read user type.
        Assert.Equal(MyClasses.EKSecurity.User.UserType.Read, users.Cast(Of MyClasses.EKSecurity.User).Last.AccessType)
    End Sub
    <Fact>
    Public Sub ResetAllModemPerformancesResetsTheUnm4Statistics()
        Dim frame = DirectCast(F.Main.Sites(0).GraphicEquipments(0), GraphicMainframe)
        ' Waits up to 10 s for the frame to come online, then requires it.
        For i = 1 To 50
            If frame.GraphProperties.IsOnline Then Exit For
            DialogDriver.Pump(200)
        Next
        Assert.True(frame.GraphProperties.IsOnline)
        Using answers As New DialogAnswerer
            ' The empty answerer takes whatever dialog or message the reset shows.
            F.Main.tsmiResetAllModemPerformances.PerformClick()
        End Using
        ' Slot 7 of the sample frame holds the UNM/4: its live "Reset Stat" now reads Yes.
        Dim slot = frame.AssociatedFrame.Slots(7)
        ' The slot's text file is read again so the live value is checked, not one cached before
        ' the reset.
        slot.DownloadTextFile()
        Assert.Equal("Yes", slot.Variables("Reset Stat").CurrentValue.Trim)
    End Sub
    <Fact>
    Public Sub GetAllRecallsTheChosenConfigOnEveryFrame()
        Dim frame = DirectCast(F.Main.Sites(0).GraphicEquipments(0), GraphicMainframe)
        For i = 1 To 50
            If frame.GraphProperties.IsOnline Then Exit For
            DialogDriver.Pump(200)
        Next
        Using answers As New DialogAnswerer
            answers.WhenShown(Of dlgGetAllConfig)(Sub(d)
                                                      ' The third entry (index 2) is the choice that reads
                                                      ' back as "Config 2" below.
                                                      d.cmbGetFrom.SelectedIndex = 2
                                                      d.BeginInvoke(New Action(AddressOf d.OK_Button.PerformClick))
                                                  End Sub)
            F.Main.tsmiGetAllConfig.PerformClick()
        End Using
        frame.AssociatedFrame.MainBoard.DownloadTextFile()
        ' The variable name keeps its trailing space ("Get from "), as in the frame's file.
        Assert.Equal("Config 2", frame.AssociatedFrame.MainBoard.Variables("Get from ").CurrentValue.Trim)
    End Sub
    <Fact>
    Public Sub SchedulerSetsTheEventsVariableAtItsTime()
        Dim frame = DirectCast(F.Main.Sites(0).GraphicEquipments(0), GraphicMainframe)
        For i = 1 To 50
            If frame.GraphProperties.IsOnline Then Exit For
            DialogDriver.Pump(200)
        Next
        ' One minute ahead, but only the hour and minute are used, so the event falls due within
        ' about the next minute.
        Dim t = Now.AddMinutes(1)
        Common.Scheduler = New SchedulerCls
        With Common.Scheduler.Events(0)
            ' Slot -1 points the event at the main board, whose variable is read back at the end.
            .SiteName = F.Main.Sites(0).SiteName : .FrameLabel = frame.GraphProperties.Label : .Slot = -1
            .VariableName = "Save to " : .Value = "Config 3" : .TimeHour = t.Hour : .TimeMinute = t.Minute : .Enabled = True
        End With
        ' As an opened project's events are run.
        Common.StartProjectScheduler()
        ' Pumps until the scheduler's next event time plus 3 s, so its timer fires on this thread
        ' and the event has run.
        DialogDriver.Pump(CInt((Common.NextEventTime - Now).TotalMilliseconds) + 3000)
        ' The shared scheduler timer is stopped so the event cannot run again during later tests.
        Common.tmrScheduler.Stop()
        frame.AssociatedFrame.MainBoard.DownloadTextFile()
        Assert.Equal("Config 3", frame.AssociatedFrame.MainBoard.Variables("Save to ").CurrentValue.Trim)
    End Sub
End Class
