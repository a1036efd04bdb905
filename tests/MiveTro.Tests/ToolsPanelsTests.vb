Imports System.IO
Imports System.Windows.Forms
Imports MyClasses

''' <summary>
''' The frame manager's tools, each opened from the advanced tool strip on the frame
''' stand-in of ManagerFrameFixture (FrameManagerTests.vb). Message boxes are answered Yes, else
''' Cancel, else OK.
''' </summary>
Public Class ToolsPanelsTests
    Implements IClassFixture(Of ManagerFrameFixture)

    ''' <summary>
    ''' The class fixture: xUnit builds it once for the class and passes that same instance to each
    ''' test's constructor, so files a test changes under F.Dir are seen by the tests after it.
    ''' </summary>
    Private ReadOnly F As ManagerFrameFixture

    ''' <summary>
    ''' xUnit creates a new instance of this class for each test, so F is the only state shared
    ''' between tests.
    ''' </summary>
    Public Sub New(fixture As ManagerFrameFixture)
        F = fixture
    End Sub

    ''' <summary>Fills dlgNewUser as the user does and clicks OK.</summary>
    Private Shared Sub FillNewUser(ByVal d As dlgNewUser, ByVal name As String, ByVal password As String, ByVal access As String)
        ' Both password boxes get the same text, as a user confirming a password types it twice.
        d.txtUsername.Text = name : d.txtPassword1.Text = password : d.txtPassword2.Text = password
        ' Exactly one radio button ends up checked: "R" checks Restricted, and any other letter,
        ' such as "F", checks Full.
        d.rdbRestricted.Checked = access = "R" : d.rdbFull.Checked = access <> "R"
        d.OK_Button.PerformClick()
        ' If the OK handler left the result at None, setting OK here closes the modal dialog as
        ' accepted, so the caller's ShowDialog still returns.
        If d.DialogResult = DialogResult.None Then d.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Calls a non-public instance method by name. With no arguments it passes Nothing and
    ''' EventArgs.Empty, the sender/e pair of an event handler, so "btnApply_Click" runs as a click
    ''' would. A single array argument must be wrapped in New Object(){...}: a bare String() would
    ''' be taken as the whole ParamArray and spread across parameters.
    ''' </summary>
    Friend Shared Sub Invoke(ByVal o As Object, ByVal name As String, ParamArray args As Object())
        o.GetType.GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(o, If(args.Length = 0, {Nothing, EventArgs.Empty}, args))
    End Sub

    ''' <summary>
    ''' Maps a frame path onto the fixture's directory, e.g. "/etc/passwd" to F.Dir/etc/passwd. The
    ''' leading slash is trimmed because Path.Combine drops its first part when the second is
    ''' rooted.
    ''' </summary>
    Private Function FrameFile(ByVal path As String) As String
        Return File.ReadAllText(IO.Path.Combine(F.Dir, path.TrimStart("/"c)))
    End Function

    ''' <summary>
    ''' Shows the advanced tool strip first, because the tool buttons live there. It then finds the
    ''' button by property name, public or not, and clicks it. Single throws unless exactly one
    ''' control of type T is now a direct child of the manager.
    ''' </summary>
    Private Function OpenTool(Of T As Control)(ByVal m As frmManager, ByVal button As String) As T
        m.tsbShowAdvancedTools.PerformClick()
        DirectCast(GetType(frmManager).GetProperty(button, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(m), ToolStripItem).PerformClick()
        Return m.Controls.OfType(Of T).Single
    End Function

    ''' <summary>A manager of the fixture's frame, not shown, with the main board and slot 1 read: enough for a tool panel driven directly.</summary>
    Friend Shared Function HiddenManager(ByVal F As ManagerFrameFixture) As frmManager
        ' The program's start (frmMain) makes the application-data folder that the tools download into.
        IO.Directory.CreateDirectory(Common.GetAppDataFolder())
        ' Points at localhost on the fixture's FTP, Telnet and SNMP ports, plus one free port from
        ' StandInFrameFixture; the other arguments are passed as they stand.
        Dim gm As New GraphicMainframe(New Site(800), New NetAddress("127.0.0.1"), StandInFrameFixture.FreePort(), 22, F.FtpPort, 0, F.TelnetPort, F.SnmpPort, False, 3, True)
        ' Both downloads run before frmManager is constructed, so the manager and any panel built
        ' on it see the variables of the main board and slot 1.
        gm.AssociatedFrame.MainBoard.DownloadTextFile()
        gm.AssociatedFrame.Slots(1).DownloadTextFile()
        Return New frmManager(Nothing, gm, False)
    End Function

    <Fact>
    Public Sub ConditionBuilderWritesRangeValueAndTextConditionsAndReadsThemBack()
        Dim answers As New DialogAnswerer("Yes", "Cancel", "OK")
        Dim m As frmManager = F.OpenManager("root", "root")
        Try
            Dim p As ConditionBuilderPanel = OpenTool(Of ConditionBuilderPanel)(m, "tsbConditionBuilder")
            p.tsbNewItem.PerformClick()
            Dim item As ConfigurationItem = p.Conditions(0)
            ' FindIndex gives -1 when no entry starts with "Slot 1", which would leave the combo
            ' with no selection.
            item.cmbSlot.SelectedIndex = item.cmbSlot.Items.Cast(Of String).ToList.FindIndex(Function(s) s.StartsWith("Slot 1"))
            item.cmbVariable.SelectedItem = "Tx Freq"
            ' The forced row produces the first expected line: no source, FORCE in both condition
            ' fields, value 5.0.
            item._ConditionItems(0).IsForced = True
            item._ConditionItems(0).nudValue.Value = 5
            Dim sources As String() = {"Meas En", "Bw", "Rot"}
            ' Three conditioned rows, all targeting slot 1 Tx Freq. Their sources are Meas En, Bw
            ' and Rot, and their values 10, 20 and 30.
            For k As Integer = 1 To 3
                item.AddCondition()
                Dim row As ConditionItem = item._ConditionItems(k)
                row.cmbSrcSlot.SelectedIndex = item.cmbSlot.SelectedIndex
                row.cmbSrcVariable.SelectedItem = sources(k - 1)
                row.nudValue.Value = k * 10
            Next
            ' Each source gets one kind of condition: a listed value ("On"), a range (1 to 2.5)
            ' and free text ("abc"). Each kind fills a different field of its expected line.
            item._ConditionItems(1).cmbSrcValue.SelectedItem = "On"
            item._ConditionItems(2).nudFrom.Value = 1 : item._ConditionItems(2).nudTo.Value = 2.5D
            item._ConditionItems(3).txtSrcValue.Text = "abc"
            p.btnApply.PerformClick()
            ' Keeps only the bracketed rows and strips every space, so padding between fields does
            ' not matter: "[Slot 1]  [Tx Freq]" becomes "[Slot1][TxFreq]".
            Dim rows As String() = FrameFile("/user_flash/SnmpDataBase/SnmpEkDataBase_m2.txt").Split(ChrW(10)).Where(Function(l) l.StartsWith("[")).Select(Function(l) l.Replace(" ", "")).ToArray
            ' Field order, as the rows show: source slot, source variable, value condition, range
            ' condition, target slot, target variable, value, and a last field left empty here.
            Assert.Equal({"[NULL][NULL][FORCE][FORCE][Slot1][TxFreq][5.0][]",
                          "[Slot1][MeasEn][On][NULL][Slot1][TxFreq][10.0][]",
                          "[Slot1][Bw][NULL][1.0,2.5][Slot1][TxFreq][20.0][]",
                          "[Slot1][Rot][abc][NULL][Slot1][TxFreq][30.0][]"}, rows)
            ' Read back: one item, its forced row first.
            p.Download()
            ' The four rows written above come back as a single item of four rows, and the text
            ' condition keeps its text in the fourth.
            Assert.Equal(1, p.Conditions.Count)
            Assert.Equal(4, p.Conditions(0)._ConditionItems.Count)
            Assert.Equal("abc", p.Conditions(0)._ConditionItems(3).txtSrcValue.Text)

            ' A legacy (SnmpEkDataBase.txt) row, as Open Configuration reads it into an empty panel:
            ' if slot 1 "Meas En" is not On, set slot 1 "Tx Freq" to 10.
            Dim board = m.ParentMainframe.AssociatedFrame.Slots.Board(1)
            ' A tab-separated legacy row. It holds the source IP, the source OID, "[!On]" (read
            ' back as If Not / On), no range, the target OID, the value, a type and a description.
            ' The OIDs come from the board's own variables so the reader can map them back to
            ' names.
            Dim legacy As String = String.Join(vbTab, "[127.0.0.1]", "[" & board.Variables("Meas En").OID & "]", "[!On]", "[NULL]",
                                               "[" & board.Variables("Tx Freq").OID & "]", "[10.0]", "[STRING]", "[negated]")
            ' Clear empties the panel, so the single item checked below can only come from the
            ' legacy row.
            p.Clear()
            Using d As New dlgConnecting
                ' Two arguments, the file's lines and the connecting dialog, fill the ParamArray
                ' directly. The "#IP SRC" header comes first, as GetFileContents writes it.
                Invoke(p, "OpenFile", New String() {"#IP SRC", legacy}, d)
            End Using
            Dim ci As ConditionItem = p.Conditions.Single._ConditionItems.Last
            Assert.Equal("Meas En", ci.cmbSrcVariable.SelectedItem)
            Assert.Equal("If Not", ci.btnIfD.Text)
            Assert.Equal("On", ci.cmbSrcValue.Text)
            Assert.Equal("negated", ci.txtDescription.Text)

            ' "CB Info" set on a main board that has no such variable, as an EMP frame's may be:
            ' Apply builds the legacy rows first, then the m2 rows.
            m.ParentMainframe.AssociatedFrame.MainBoard.Variables.RemoveAll(Function(v) v.Name = "CB Info")
            p.tsbNewItem.PerformClick()
            Dim info As ConfigurationItem = p.Conditions.Last
            ' Index 0 of the slot combo is the main board, which appears as [Main] in the m2 row.
            info.cmbSlot.SelectedIndex = 0
            info.cmbVariable.SelectedItem = "CB Info"
            info._ConditionItems(0).IsForced = True
            info._ConditionItems(0).txtValue.Text = "note"
            ' Calls a private parameterless builder and returns its text, without writing anything
            ' to the frame.
            Dim contents = Function(name As String) CStr(GetType(ConditionBuilderPanel).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p, Nothing))
            ' Both builders must finish. The legacy text still opens with its header, and the m2
            ' text still carries the forced CB Info row with its text value.
            Assert.StartsWith("#IP SRC", contents("GetFileContents"))
            Assert.Contains("[NULL][NULL][FORCE][FORCE][Main][CBInfo][note]", contents("GetFilem2Contents").Replace(" ", ""))
        Finally
            ' Runs even when an assertion fails, so the next test on the shared fixture finds no
            ' manager left open and no answerer still answering its dialogs.
            m.Close()
            answers.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ConditionBuilderOpeningAnEmptyFileShowsAMessageAndRestoresThePanel()
        ' Answers the file dialog by its Open button and the message box by OK.
        Dim answers As New DialogAnswerer("Open", "OK")
        Dim m As frmManager = F.OpenManager("root", "root")
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".cbf")
        ' An empty file: the panel's reader finds no lines to index.
        IO.File.WriteAllText(file, "")
        Try
            Dim p As ConditionBuilderPanel = OpenTool(Of ConditionBuilderPanel)(m, "tsbConditionBuilder")
            p.OpenFileDialog1.FileName = file
            p.tsbOpen.PerformClick()
            ' Exactly one message carries the text of an index-out-of-range exception, so the
            ' failure is reported once and not repeated.
            Assert.Single(answers.Messages, Function(s) s.Contains("outside the bounds"))
            ' After the failure, the connecting dialog is hidden, the cursor is back to default
            ' and the panel's upper part is shown again, not left collapsed.
            Assert.False(Application.OpenForms.OfType(Of dlgConnecting).Any(Function(d) d.Visible))
            Assert.Equal(Cursors.Default, p.Cursor)
            Assert.True(p.Panel1.Height > 1)
        Finally
            m.Close()
            answers.Dispose()
            ' The temp file is deleted whatever the outcome, and each run uses a fresh GUID name.
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub ConditionBuilderSavingAConditionWithNoSourceSlotShowsAMessage()
        Dim answers As New DialogAnswerer("Save", "OK")
        Dim m As frmManager = F.OpenManager("root", "root")
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".cbf")
        Try
            Dim p As ConditionBuilderPanel = OpenTool(Of ConditionBuilderPanel)(m, "tsbConditionBuilder")
            p.tsbNewItem.PerformClick()
            Dim item As ConfigurationItem = p.Conditions(0)
            ' The main board's IP address as target. AddCondition then adds a row whose source
            ' slot is never chosen.
            item.cmbSlot.SelectedIndex = 0
            item.cmbVariable.SelectedItem = "IP address"
            item.AddCondition()
            p.SaveFileDialog1.FileName = file
            p.tsbSave.PerformClick()
            ' The save reports a null-reference message and no success message. The file is never
            ' created, and the cursor is restored.
            Assert.Contains(answers.Messages, Function(s) s.StartsWith("Object reference"))
            Assert.DoesNotContain(answers.Messages, Function(s) s.Contains("successfully"))
            Assert.False(IO.File.Exists(file))
            Assert.Equal(Cursors.Default, p.Cursor)
        Finally
            m.Close()
            answers.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TrapCompilerAppliesATrapToTheFrame()
        Dim answers As New DialogAnswerer("Yes", "Cancel", "OK")
        Dim m As frmManager = F.OpenManager("root", "root")
        Try
            Dim p As NewMibCompilerPanel = OpenTool(Of NewMibCompilerPanel)(m, "tsbMIBCompiler")
            ' The third variable of slot 1 in the MIB tree. The drop below carries the node under
            ' the TreeNode type's full name, as a real drag does.
            Dim v As TreeNode = p.trvTrapMib.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "slot1").Nodes(2)
            ' DragEventArgs takes the data, key state 0, position 0,0, and Copy as both the
            ' allowed and the chosen effect.
            Invoke(p, "trvTrap_DragDrop", p.trvTrap, New DragEventArgs(New DataObject("System.Windows.Forms.TreeNode", v), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            p.txtThreshold.Text = "1"
            p.lstIpAddresses.Items.Add("127.0.0.1")
            p.chkTrapServiceEnable.Checked = True
            Invoke(p, "btnApply_Click")
            Dim traps As String = FrameFile("/tmp/user_ram/SnmpDataBase/SnmpTrapDataBaseFile")
            ' The service-enable check box yields Enable=yes as the file's first line. The dropped
            ' variable's row and the listed address follow, with spaces removed to ignore padding.
            Assert.StartsWith("Enable=yes", traps)
            Assert.Contains("[3.6]", traps.Replace(" ", ""))
            Assert.Contains("[127.0.0.1]", traps)
        Finally
            m.Close()
            answers.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TrapCompilerKeepsTheGroupAndNumberOfALoadedTrap()
        ' Using disposes in reverse order, so the panel, host form and manager go before the
        ' answerer stops answering.
        Using answers As New DialogAnswerer("Yes", "Cancel", "OK"), m As frmManager = HiddenManager(F), host As New Form, p As New NewMibCompilerPanel(m)
            host.Controls.Add(p)
            host.Show()
            ' Builds the variable tree that the trap file's rows are matched against. Without it
            ' the loaded rows would have no variables to attach to.
            p.MakeMibTree()
            ' As Open does with a .tsc file: two enabled traps of slot 1, groups 2 and 3, numbers 5 and 7.
            Invoke(p, "SetTrapTreeFromFile", New Object() {New String() {"Enable=yes", "#Slot1 (EK-DTX/2-T2)",
                "[3.4]  [YES]  [On]  [127.0.0.1]  [2]  [5]  [Meas En]",
                "[3.7]  [YES]  [1]  [127.0.0.1]  [3]  [7]  [RF In]"}})
            ' Runs the selection handler once with nothing selected, before any node is picked.
            Invoke(p, "trvTrap_AfterSelect", Nothing, Nothing)
            Dim nodes As TreeNode() = p.trvTrap.Nodes(0).Nodes.Cast(Of TreeNode).ToArray
            ' Selecting each as the user does shows, and keeps, what the file holds.
            For Each n As TreeNode In nodes.Concat(nodes)
                p.trvTrap.SelectedNode = n
            Next
            Assert.Equal({"2 5", "3 7"}, nodes.Select(Function(n) DirectCast(n.Tag, TrapNodeInfo).TrapGroup & " " & DirectCast(n.Tag, TrapNodeInfo).TrapNumber).ToArray)
            ' The last node selected is the second one, so the controls show its group 3 and
            ' number 7.
            Assert.Equal(3D, p.nudTrapGroup.Value)
            Assert.Equal(7D, p.nudTrapNumber.Value)
            Assert.Empty(answers.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub TrapCompilerEnablesATrapOnAFreeNumberWithoutWarnings()
        Using answers As New DialogAnswerer("Yes", "Cancel", "OK"), m As frmManager = HiddenManager(F), host As New Form, p As New NewMibCompilerPanel(m)
            host.Controls.Add(p)
            host.Show()
            p.MakeMibTree()
            ' Three variables of slot 1 dropped into group 1 take numbers 1, 2 and 3.
            For i = 0 To 2
                Dim v As TreeNode = p.trvTrapMib.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "slot1").Nodes(i)
                Invoke(p, "trvTrap_DragDrop", p.trvTrap, New DragEventArgs(New DataObject("System.Windows.Forms.TreeNode", v), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            Next
            ' The user disables the third and enables it again: it takes 3 back, passing 1 and 2 silently.
            p.chkTrapEnable.Checked = False
            p.chkTrapEnable.Checked = True
            Assert.Equal(3, DirectCast(p.trvTrap.SelectedNode.Tag, TrapNodeInfo).TrapNumber)
            Assert.Empty(answers.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub PppAndNtpSettingsReachTheFrame()
        Dim answers As New DialogAnswerer("Yes", "Cancel", "OK")
        Dim m As frmManager = F.OpenManager("root", "root")
        Try
            Dim ppp As PPPConfigPanel = OpenTool(Of PPPConfigPanel)(m, "tsbPPPConfig")
            ppp.chkEnable.Checked = True
            ppp.txtAddress.Text = "10.0.0.9"
            Invoke(ppp, "btnApply_Click")
            ' A line feed before the command means the start command sits on a line of its own in
            ' slot.sh.
            Assert.Contains(ChrW(10) & "ppp_2way_start &", FrameFile("/etc/init.d/slot.sh"))
            Assert.Contains("10.0.0.9:", FrameFile("/usr/etc/ppp_2way.conf"))
            Dim ntp As NTPServerPanel = OpenTool(Of NTPServerPanel)(m, "tsbNTPServerSetup")
            ntp.txtServerHost.Text = "127.0.0.2"
            ' An empty seconds field counts as zero: 2 hours give a refresh of 2 × 3600 = 7200
            ' seconds.
            ntp.ntbHours.Text = "2"
            ntp.ntbSeconds.Text = ""
            Invoke(ntp, "btnApply_Click")
            Assert.Contains("ntpserver=127.0.0.2", FrameFile("/user_flash/user_etc/ntpdate.conf"))
            Assert.Contains("ntpdate_refresh=7200", FrameFile("/user_flash/user_etc/ntpdate.conf"))
        Finally
            m.Close()
            answers.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UsersAreAddedModifiedAndDeleted()
        ' The web server's config is saved here and written back at the end, since the test
        ' rewrites it.
        Dim conf As String = Path.Combine(F.Dir, "etc", "lighttpd.conf")
        Dim original As String = File.ReadAllText(conf)
        ' Single fails if the require line is missing or appears twice, so each check also proves
        ' there is exactly one.
        Dim requireLine = Function() FrameFile("/etc/lighttpd.conf").Split(ChrW(10)).Single(Function(l) l.Contains("""require"" =>")).Trim
        Dim answers As New DialogAnswerer("Yes", "Cancel", "OK")
        Dim m As frmManager = F.OpenManager("root", "root")
        Try
            Dim p As UsersManagementPanel = OpenTool(Of UsersManagementPanel)(m, "tsbUsersManagement")
            ' Queues a handler for the next dlgNewUser shown. Handlers queued one after another
            ' answer successive showings in order.
            answers.WhenShown(Of dlgNewUser)(Sub(d) FillNewUser(d, "guest", "pw1", "R"))
            Invoke(p, "btnAdd_Click")
            ' The fourth passwd field is the group id: a restricted user gets 200, and a
            ' full-access user gets 100 (checked after Modify).
            Assert.Contains(FrameFile("/etc/passwd").Split(ChrW(10)), Function(l) l.StartsWith("guest:") AndAlso l.Split(":"c)(3) = "200")
            ' The same name again is refused; Cancel on the dialog shown once more gives the manager's menus back.
            answers.WhenShown(Of dlgNewUser)(Sub(d) FillNewUser(d, "guest", "pw1", "R"))
            answers.WhenShown(Of dlgNewUser)(Sub(d) d.Cancel_Button.PerformClick())
            Invoke(p, "btnAdd_Click")
            Assert.Contains("User guest already exists.", answers.Messages)
            ' After the refusal and Cancel, the tool strips and tab control must be enabled again.
            Assert.True(m.ToolStrip1.Enabled AndAlso m.ToolStrip2.Enabled AndAlso m.TabControl.Enabled)
            p.dgvUsers.ClearSelection()
            ' The last grid row is the user just added, so Modify and Remove act on it.
            p.dgvUsers.Rows(p.dgvUsers.Rows.Count - 1).Selected = True
            answers.WhenShown(Of dlgNewUser)(Sub(d) FillNewUser(d, "guest2", "pw2", "F"))
            Invoke(p, "btnModify_Click")
            Assert.Contains(FrameFile("/etc/passwd").Split(ChrW(10)), Function(l) l.StartsWith("guest2:") AndAlso l.Split(":"c)(3) = "100")
            p.dgvUsers.ClearSelection()
            p.dgvUsers.Rows(p.dgvUsers.Rows.Count - 1).Selected = True
            Invoke(p, "btnRemove_Click")
            Assert.DoesNotContain("guest2:", FrameFile("/etc/passwd"))
            Assert.DoesNotContain(p.dgvUsers.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(0).Value) = "guest2")

            ' The web server's require list as deleting its last listed user leaves it.
            File.WriteAllLines(conf, original.Split(ChrW(10)).Select(Function(l) If(l.Contains("""require"" =>"), "    ""require"" => """",", l)))
            answers.WhenShown(Of dlgNewUser)(Sub(d) FillNewUser(d, "guest4", "pw4", "R"))
            Invoke(p, "btnAdd_Click")
            ' Adding to an empty list gives just "user=guest4", with no separator before it.
            ' Modify then renames that entry, and Remove empties the list again.
            Assert.Equal("""require"" => ""user=guest4"",", requireLine())
            p.dgvUsers.ClearSelection()
            p.dgvUsers.Rows(p.dgvUsers.Rows.Count - 1).Selected = True
            answers.WhenShown(Of dlgNewUser)(Sub(d) FillNewUser(d, "guest5", "pw5", "R"))
            Invoke(p, "btnModify_Click")
            Assert.Equal("""require"" => ""user=guest5"",", requireLine())
            p.dgvUsers.ClearSelection()
            p.dgvUsers.Rows(p.dgvUsers.Rows.Count - 1).Selected = True
            Invoke(p, "btnRemove_Click")
            Assert.Equal("""require"" => """",", requireLine())
            Assert.DoesNotContain("guest5:", FrameFile("/etc/passwd"))
        Finally
            m.Close()
            answers.Dispose()
            File.WriteAllText(conf, original)
        End Try
    End Sub

    <Fact>
    Public Sub UserDeletedOnAnMfr1FrameLeavesTheFrame()
        ' Both copies of ekmfr.txt are edited, so the manager sees EK-MFR/1 whichever copy it
        ' reads. The Finally block swaps them back.
        Dim files As String() = {F.LiveFile("ekmfr.txt"), IO.Path.Combine(F.Dir, "user_flash", "menu", "Current", "ekmfr.txt")}
        For Each f As String In files
            File.WriteAllText(f, File.ReadAllText(f).Replace("EK-MFR/2", "EK-MFR/1"))
        Next
        Dim answers As New DialogAnswerer("Yes", "Cancel", "OK")
        Dim m As frmManager = F.OpenManager("root", "root")
        Try
            Dim p As UsersManagementPanel = OpenTool(Of UsersManagementPanel)(m, "tsbUsersManagement")
            answers.WhenShown(Of dlgNewUser)(Sub(d) FillNewUser(d, "guest3", "pw3", "R"))
            Invoke(p, "btnAdd_Click")
            Assert.Contains("guest3:", FrameFile("/etc/passwd"))
            p.dgvUsers.ClearSelection()
            p.dgvUsers.Rows(p.dgvUsers.Rows.Count - 1).Selected = True
            Invoke(p, "btnRemove_Click")
            Assert.DoesNotContain("guest3:", FrameFile("/etc/passwd"))
        Finally
            m.Close()
            answers.Dispose()
            For Each f As String In files
                File.WriteAllText(f, File.ReadAllText(f).Replace("EK-MFR/1", "EK-MFR/2"))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub CaptureFileHeaderKeepsItsSizeWithANonAsciiUnit()
        ' A LoggerPanel needs no manager here, and the answerer is given no button to prefer.
        Using logger As New LoggerPanel, host As New Form, answers As New DialogAnswerer
            host.Controls.Add(logger)
            ' As a new capture does: its panes only.
            logger.Graph.MasterPane.PaneList.Clear()
            ' The first title holds "°", two bytes in UTF-8. Its 256-byte slot must still be
            ' filled by byte count for the next title to start in the right place.
            For Each title As String In {"North:Frame:Slot 1:Temp [°C]", "North:Frame:Slot 1:State"}
                Invoke(logger, "AddCapturePane", title, Drawing.Color.Red, LoggerPanel.CurveType.Numeric, Nothing)
            Next
            Dim file As String = Path.Combine(Path.GetTempPath(), "capture-" & Guid.NewGuid.ToString("N"))
            Invoke(logger, "CreateCaptureFile", file)
            Dim bytes As Byte() = IO.File.ReadAllBytes(file)
            IO.File.Delete(file)
            Assert.Empty(answers.Messages)
            ' 32 bytes, then 256 a pane: the second title starts at 288.
            Assert.Equal(32 + 2 * 256, bytes.Length)
            Assert.Equal("North:Frame:Slot 1:State", Text.Encoding.UTF8.GetString(bytes, 288, 255).Trim)
        End Using
    End Sub

    <Fact>
    Public Sub OldMibCompilerReadsBackTheRowItApplied()
        ' A main board before 1.99 gets the old compiler, whose Apply writes padded rows to the frame.
        Dim files As String() = {F.LiveFile("ekmfr.txt"), IO.Path.Combine(F.Dir, "user_flash", "menu", "Current", "ekmfr.txt")}
        For Each f As String In files
            ' Lowering the main board's version in both copies of ekmfr.txt makes the manager open
            ' the old compiler. The Finally block restores 2.05.
            File.WriteAllText(f, File.ReadAllText(f).Replace("2.05", "1.90"))
        Next
        Dim m As frmManager = F.OpenManager("root", "root")
        Try
            Dim p As MibCompilerPanel = OpenTool(Of MibCompilerPanel)(m, "tsbMIBCompiler")
            Dim slot1 As TreeNode = p.trvMenu.Nodes.Cast(Of TreeNode).First(Function(n) n.Text.StartsWith("Slot1"))
            ' Searches the grandchildren of the Slot1 node for Bit Rate, one level below its
            ' groups.
            Dim v As TreeNode = slot1.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).First(Function(n) n.Text = "Bit Rate")
            Invoke(p, "trvMIB_DragDrop", p.trvMIB, New DragEventArgs(New DataObject("System.Windows.Forms.TreeNode", v), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            ' Create New confirmed, then its name prompt cancelled: the loaded MIB keeps its name.
            Using answers As New DialogAnswerer("Yes")
                ' Closes the next form shown, the name prompt, after Yes has confirmed Create New.
                answers.WhenShown(Of Form)(Sub(f) f.Close())
                p.btnCreateNew.PerformClick()
            End Using
            Invoke(p, "btnApply_Click")
            Assert.Contains("[Bit Rate]", FrameFile("/tmp/user_ram/SnmpDataBase/SnmpVirtualSlotDataBase_MC"))
            Dim key As String = v.FullPath
            ' Emptying the tree first means anything Find sees afterwards came back from the frame
            ' through Download.
            p.trvMIB.Nodes.Clear()
            p.Download()
            ' Nodes.Find matches node names, so the reloaded node must be named with the dropped
            ' variable's full path.
            Assert.NotEmpty(p.trvMIB.Nodes.Find(key, True))
        Finally
            m.Close()
            For Each f As String In files
                File.WriteAllText(f, File.ReadAllText(f).Replace("1.90", "2.05"))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub OldMibCompilerShowsIntegerRowsOfTextVariablesAtScaleTen()
        Using m As frmManager = HiddenManager(F), host As New Form, p As New MibCompilerPanel(m)
            host.Controls.Add(p)
            host.Show()
            ' Download then Clear leaves only the rows that the helper loads.
            p.Download()
            p.trvMIB.Nodes.Clear()
            AssertScaleTenIntegerRowsShowOneDecimal(p, p.trvMIB, p.cmbScale, p.nudThreshold)
        End Using
    End Sub

    <Fact>
    Public Sub OldMibCompilerOffersRemoveOnlyForASelectedNode()
        Using answers As New DialogAnswerer("Yes"), m As frmManager = HiddenManager(F), host As New Form, p As New MibCompilerPanel(m)
            host.Controls.Add(p)
            host.Show()
            ' As the manager sets it before Download, which leaves it so when the frame has no database.
            p.ReadOnly = False
            Assert.False(p.btnRemove.Enabled)
            ' A database loaded with no node selected, then Delete pressed in the tree.
            p.Download()
            ' Clears the selection and runs the handler, as a database loaded with nothing picked
            ' would leave it.
            p.trvMIB.SelectedNode = Nothing
            Invoke(p, "trvMIB_AfterSelect", Nothing, Nothing)
            Assert.False(p.btnRemove.Enabled)
            ' Delete with no node selected must do nothing, not even ask for confirmation.
            Invoke(p, "trvMIB_KeyUp", p.trvMIB, New KeyEventArgs(Keys.Delete))
            Assert.Empty(answers.Messages)
        End Using
    End Sub

    ''' <summary>Loads two TEXT variables of slot 1 in INTEGER format at scale 10, as a database file holds them, and selects each.</summary>
    Friend Shared Sub AssertScaleTenIntegerRowsShowOneDecimal(ByVal p As Control, ByVal tree As TreeView, ByVal scale As ComboBox, ByVal threshold As NumericUpDown)
        ' Each row gives INTEGER as its format and 10 as its scale. The tree's first board and its
        ' first group hold the two variables.
        Invoke(p, "SetMibTreeFromFile", New Object() {New String() {"#Slot1 - EK-DTX/2-T2",
            "[3.7]  [INTEGER]  [NULL]  [NULL]  [10]  [0]  [NO]  [0]  []  [0]  [0]  [RF In]",
            "[3.9]  [INTEGER]  [NULL]  [NULL]  [10]  [0]  [NO]  [0]  []  [0]  [0]  [Rot]"}})
        For Each n As TreeNode In tree.Nodes(0).Nodes(0).Nodes
            tree.SelectedNode = n
            ' A scale of 10 must show as one decimal place in the threshold box.
            Assert.Equal(10D, CDec(scale.SelectedItem))
            Assert.Equal(1, threshold.DecimalPlaces)
        Next
    End Sub
End Class

''' <summary>SMS settings and key licences reboot the frame, so each has a stand-in of its own.</summary>
Public Class SmsToolTests
    Implements IClassFixture(Of ManagerFrameFixture)

    ''' <summary>
    ''' Same pattern as above: xUnit hands each test of this class the same fixture.
    ''' </summary>
    Private ReadOnly F As ManagerFrameFixture

    Public Sub New(fixture As ManagerFrameFixture)
        F = fixture
    End Sub

    ''' <summary>Waits, the windows handling their messages, until the frame's reboot is over (a reboot left running outlives the stand-in).</summary>
    Friend Shared Sub WaitForReboot(ByVal m As frmManager)
        ' Polls every 50 ms for at most 120 seconds, calling DoEvents so the windows keep handling
        ' messages meanwhile. The assertion fails if the reboot is still running at the deadline.
        Dim t As Date = Now.AddSeconds(120)
        Do While m.ParentMainframe.Rebooting AndAlso Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Assert.False(m.ParentMainframe.Rebooting)
    End Sub

    <Fact>
    Public Sub SmsSettingsReachTheFrame()
        Dim answers As New DialogAnswerer("Yes", "OK")
        Dim m As frmManager = F.OpenManager("root", "root")
        Try
            m.tsbShowAdvancedTools.PerformClick()
            m.tsbSMSConfig.PerformClick()
            Dim p As SmsConfigPanel = m.Controls.OfType(Of SmsConfigPanel).Single
            p.chkEnabled.Checked = True
            p.txtPhoneNumber.Text = "+390000000002"
            ' Applying changed settings writes smsd.conf and starts a reboot, which the test waits
            ' out before going on.
            p.GetType.GetMethod("btnApply_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p, {Nothing, EventArgs.Empty})
            Dim conf As String = File.ReadAllText(Path.Combine(F.Dir, "usr", "etc", "smsd.conf"))
            Assert.Contains("enabled = yes", conf)
            Assert.Contains("number = +390000000002", conf)
            WaitForReboot(m)
            ' A second Apply with no settings changed since does not reboot again.
            p.GetType.GetMethod("btnApply_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p, {Nothing, EventArgs.Empty})
            ' Checked right after the second Apply: unchanged settings must not start a reboot.
            Assert.False(m.ParentMainframe.Rebooting)
        Finally
            m.Close()
            answers.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SmsSwitchFromUserToAllAlarmsCountsAsAChangeAndReboots()
        Dim answers As New DialogAnswerer("Yes", "OK")
        Dim conf As String = Path.Combine(F.Dir, "usr", "etc", "smsd.conf")
        ' Both enabled states become "trap" in the fixture's file. The panel then opens with user
        ' alarms chosen, as the next assertion requires.
        File.WriteAllText(conf, File.ReadAllText(conf).Replace("enabled = no", "enabled = trap").Replace("enabled = yes", "enabled = trap"))
        Dim m As frmManager = F.OpenManager("root", "root")
        Try
            m.tsbShowAdvancedTools.PerformClick()
            m.tsbSMSConfig.PerformClick()
            Dim p As SmsConfigPanel = m.Controls.OfType(Of SmsConfigPanel).Single
            Assert.True(p.rdbUserAlarms.Checked)
            p.rdbAllAlarms.Checked = True
            Assert.True(p.ConfigChanged)
            p.GetType.GetMethod("btnApply_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p, {Nothing, EventArgs.Empty})
            Assert.Contains("enabled = yes", File.ReadAllText(conf))
            ' Switching to all alarms writes "enabled = yes" and reboots the frame.
            Assert.True(m.ParentMainframe.Rebooting)
        Finally
            ' Waits in Finally, so a reboot started before a failed assertion is over before the
            ' manager closes.
            WaitForReboot(m)
            m.Close()
            answers.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SmsApplyIsOffWhenTheSettingsFileWasNotRead()
        Dim conf As String = Path.Combine(F.Dir, "usr", "etc", "smsd.conf")
        ' With the settings file moved away, the download fails. The Finally block moves it back
        ' even if the test fails.
        File.Move(conf, conf & ".away")
        Try
            Using answers As New DialogAnswerer("Cancel"), m As frmManager = ToolsPanelsTests.HiddenManager(F), host As New Form, p As New SmsConfigPanel(m)
                host.Controls.Add(p)
                host.Show()
                ' The download fails and the user cancels it; Apply has no settings file to write back.
                p.Download()
                p.btnApply.PerformClick()
                ' Apply is disabled, since no settings were read to write back.
                Assert.False(p.btnApply.Enabled)
            End Using
        Finally
            File.Move(conf & ".away", conf)
        End Try
    End Sub

    <Fact>
    Public Sub SmsAlarmAddedAfterALoadedDatabaseTakesAFreeTrapNumber()
        Using m As frmManager = ToolsPanelsTests.HiddenManager(F), host As New Form, p As New SmsConfigPanel(m)
            host.Controls.Add(p)
            host.Show()
            p.Download()
            p.rdbUserAlarms.Checked = True
            ' The database holds one alarm, trap number 2 (number 1 was removed).
            ToolsPanelsTests.Invoke(p, "SetMibTreeFromFile", New Object() {New String() {"#Slot1 - EK-DTX/2-T2",
                "[3.7]  [OCTECT_STRING]  [NULL]  [NULL]  [1]  [0]  [YES]  [1]  [127.0.0.1]  [1]  [2]  [RF In]"}})
            ' Find matches node names, here the full path of Board Temp under slot 1's Info group.
            Dim v As TreeNode = p.trvMenu.Nodes.Find("Slot1 - EK-DTX/2-T2\Info\Board Temp", True).Single
            ToolsPanelsTests.Invoke(p, "trvMIB_DragDrop", p.trvMIB, New DragEventArgs(New DataObject("System.Windows.Forms.TreeNode", v), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            Dim numbers As Integer() = p.trvMIB.Nodes(0).Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).Select(Function(n) DirectCast(n.Tag, SmsConfigPanel.MibNodeTag).Row.TrapNumber).ToArray
            ' The added alarm gets 3, leaving the loaded alarm's 2 untouched.
            Assert.Equal({2, 3}, numbers.OrderBy(Function(x) x).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub SmsDiscreteAlarmCanBeLeftForAnother()
        Using answers As New DialogAnswerer("OK"), m As frmManager = ToolsPanelsTests.HiddenManager(F), host As New Form, p As New SmsConfigPanel(m)
            host.Controls.Add(p)
            host.Show()
            p.Download()
            p.chkEnabled.Checked = True
            p.rdbUserAlarms.Checked = True
            ' A DISCRETE alarm shown, its threshold in the combo; then the user moves on to another alarm.
            ToolsPanelsTests.Invoke(p, "SetMibTreeFromFile", New Object() {New String() {"#Slot1 - EK-DTX/2-T2",
                "[3.7]  [OCTECT_STRING]  [NULL]  [NULL]  [1]  [0]  [YES]  [1]  [127.0.0.1]  [1]  [2]  [RF In]",
                "[3.4]  [OCTECT_STRING]  [NULL]  [NULL]  [1]  [0]  [YES]  [On]  [127.0.0.1]  [1]  [1]  [Meas En]"}})
            ' Alarms ordered by text, so both tests select them in a fixed order whatever order
            ' the tree holds them in.
            Dim alarms As TreeNode() = p.trvMIB.Nodes(0).Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).OrderBy(Function(n) n.Text).ToArray
            p.trvMIB.SelectedNode = alarms(0)
            p.trvMIB.SelectedNode = alarms(1)
            ' Selecting the second alarm must not be pulled back to the first, whose threshold
            ' sits in the combo.
            Assert.Same(alarms(1), p.trvMIB.SelectedNode)
        End Using
    End Sub

    <Fact>
    Public Sub SmsShowsIntegerAlarmsOfTextVariablesAtScaleTen()
        Using m As frmManager = ToolsPanelsTests.HiddenManager(F), host As New Form, p As New SmsConfigPanel(m)
            host.Controls.Add(p)
            host.Show()
            p.Download()
            ToolsPanelsTests.AssertScaleTenIntegerRowsShowOneDecimal(p, p.trvMIB, p.cmbScale, p.nudThreshold)
        End Using
    End Sub
End Class

''' <summary>
''' Key licences reboot the frame, so this class too waits for the reboot before closing its
''' manager.
''' </summary>
Public Class KeyLicenceToolTests
    Implements IClassFixture(Of ManagerFrameFixture)

    Private ReadOnly F As ManagerFrameFixture

    Public Sub New(fixture As ManagerFrameFixture)
        F = fixture
    End Sub

    <Fact>
    Public Sub KeysAreReadFromAndWrittenToTheBoard()
        Dim answers As New DialogAnswerer("Yes", "OK")
        Dim m As frmManager = F.OpenManager("root", "root")
        Dim k As New frmKeyLicenseManager
        Try
            ' The form is built without a manager, so its private ParentManager field is set by
            ' reflection before it is shown.
            k.GetType.GetField("ParentManager", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(k, m)
            ' The board entry as the manager would list it, so that reading and writing address
            ' slot 1.
            k.cmbBoard.Items.Add("Slot 1 - EK-DTX/2-T2")
            ' As the manager's Key License button does: its periodic menu download stops sharing the frame's sessions.
            m.StopRemoteMenuAcquisition()
            k.Show()
            k.cmbBoard.SelectedIndex = 0
            ' Clicks Read and returns the key rows that it put on the licences panel.
            Dim read = Function() As KeyItem()
                           k.GetType.GetMethod("btnRead_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(k, {Nothing, EventArgs.Empty})
                           Return k.pnlLicenses.Controls.Cast(Of KeyItem).ToArray
                       End Function
            Dim keys As KeyItem() = read()
            Assert.NotEmpty(keys)
            keys(0).MSB = "1.2.3.4" : keys(0).LSB = "5.6.7.8"
            k.GetType.GetMethod("btnWrite_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(k, {Nothing, EventArgs.Empty})
            keys = read()
            Assert.Equal("001.002.003.004", keys(0).MSB)
            Assert.Equal("005.006.007.008", keys(0).LSB)
        Finally
            k.Dispose()
            ' The write reboots the frame, so the test waits for the reboot before closing the
            ' manager, even after a failure.
            SmsToolTests.WaitForReboot(m)
            m.Close()
            answers.Dispose()
        End Try
    End Sub
End Class
