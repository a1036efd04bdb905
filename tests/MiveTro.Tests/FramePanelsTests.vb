Imports System.IO
Imports System.Windows.Forms
Imports MyClasses
Imports MyControls

''' <summary>A frame stand-in of its own (stubs/frame/start), on other free ports than the model tests' one.</summary>
Public Class PanelsFrameFixture
    Implements IDisposable

    Public ReadOnly Frame As Mainframe
    ''' <summary>The frame on the map that the panels' frame manager shows; its AssociatedFrame is Frame.</summary>
    Public ReadOnly Mfr As GraphicMainframe
    Private ReadOnly _Process As Process
    Private ReadOnly _Dir As String = Path.Combine(Path.GetTempPath(), "mivetro-panels-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        ' Only the ftp and emp ports are kept, because the frame object is pointed at them below;
        ' the other two ports go only to the start call.
        Dim ftp As Integer = StandInFrameFixture.FreePort(), emp As Integer = StandInFrameFixture.FreePort()
        _Process = StandIns.Start("frame", _Dir, ftp, StandInFrameFixture.FreePort(), StandInFrameFixture.FreePort(), emp)
        Mfr = New GraphicMainframe(New Site(800), New NetAddress("127.0.0.1"), emp, 22, ftp, 0, 0, 0, False, 3, True)
        Frame = Mfr.AssociatedFrame
        ' EMP use and the FTP credentials and port are set before the alive poll and the
        ' downloads, which use them.
        Frame.UseEmp = True
        Frame.Mfr2Compatibility.FTP.PrimarySession.Credentials = New Net.NetworkCredential("root", "root")
        Frame.Mfr2Compatibility.FTP.Port = ftp
        ' The frame is polled up to 240 times, 500 ms apart, so about two minutes at most; if it
        ' never answers, the loop just ends and the downloads below are tried anyway.
        For i As Integer = 1 To 240
            If Frame.IsAlive(True) Then Exit For
            Threading.Thread.Sleep(500)
        Next
        ' These load the main board and slot 1 files; the SlotPanel and SfnPanel tests use slot 1.
        Frame.MainBoard.DownloadTextFile()
        Frame.Slots.Board(1).DownloadTextFile()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StandIns.Stop(_Process)
        If Directory.Exists(_Dir) Then Directory.Delete(_Dir, True)
    End Sub
End Class

''' <summary>
''' One fixture instance is shared by every test here, so files a test uploads to the frame stay
''' there for the tests after it.
''' </summary>
Public Class FramePanelsTests
    Implements IClassFixture(Of PanelsFrameFixture)

    Private ReadOnly _Frame As Mainframe
    Private ReadOnly _Manager As frmManager

    Public Sub New(fixture As PanelsFrameFixture)
        _Frame = fixture.Frame
        ' Each test gets a new class instance and so a new manager, with a Nothing owner, over the
        ' shared frame.
        _Manager = New frmManager(Nothing, fixture.Mfr, False)
    End Sub

    <Fact>
    Public Sub SnmpPanelReadsTheTrapDatabaseAndWritesItBackOnlyWithUniqueGroupAndNumber()
        ' Both traps are enabled, with group 1 and numbers 1 and 2. Lines starting with # are
        ' headers that the written file is not checked for.
        _Frame.UploadData(Text.Encoding.ASCII.GetBytes("Enable=yes" & vbLf & "#Main (EK-MFR/2)" & vbLf &
            "[1.1]  [YES]  [Major]  [127.0.0.1]  [1]  [1]  [Alarm Status]" & vbLf & "#Slot1 (EK-DTX/2-T2)" & vbLf &
            "[3.1]  [YES]  [Minor]  [127.0.0.1]  [1]  [2]  [Alarm Status]" & vbLf), SnmpPanel.TrapDataBasePath, Nothing)
        Dim p As New SnmpPanel(_Manager)
        p.MakeMibTree()
        p.Download()
        Assert.True(p.chkTrapServiceEnable.Checked)
        Assert.Equal({"127.0.0.1"}, p.lstIpAddresses.Items.Cast(Of String).ToArray)
        Assert.Equal(2, p.dgvTraps.Rows.Count)
        ' Two enabled traps may not share a group and number.
        p.dgvTraps.Rows(1).Cells(p.colNumber.Index).Value = "1"
        Assert.False(p.btnApply.Enabled)
        p.dgvTraps.Rows(1).Cells(p.colNumber.Index).Value = "3"
        Assert.True(p.btnApply.Enabled)
        p.btnApply.PerformClick()
        ' The panel writes to an upload path, not the path it read from.
        Dim written = Text.Encoding.ASCII.GetString(_Frame.DownloadFile(SnmpPanel.TrapDataBaseUploadPath)).Split(ControlChars.Lf)
        Assert.Equal("Enable=yes", written(0))
        ' Each bracketed line is split on "]" and each part is trimmed of spaces and its leading
        ' "[". "[1.1]  [YES]" becomes "1.1|YES". The empty piece after the last "]" gives the
        ' trailing "|".
        Dim lines = written.Where(Function(l) l.StartsWith("[")).Select(Function(l) String.Join("|", l.Split("]"c).Select(Function(s) s.Trim.TrimStart("["c)))).ToArray
        Assert.Equal({"1.1|YES|Major|127.0.0.1|1|1|Alarm Status|", "3.1|YES|Minor|127.0.0.1|1|3|Alarm Status|"}, lines)
    End Sub

    <Fact>
    Public Sub SnmpPanelMibTreeGeneratesTheFramesOids()
        Dim p As New SnmpPanel(_Manager)
        p.MakeMibTree()
        ' The tree is written to a throwaway .mib file, read back as text and deleted before the
        ' asserts.
        Dim file As String = Path.Combine(Path.GetTempPath(), "panels-" & Guid.NewGuid.ToString("N") & ".mib")
        NewMIB.Create(file, p.trvMIB.Nodes(0).Nodes)
        Dim mib As String = IO.File.ReadAllText(file)
        IO.File.Delete(file)
        ' Slot 1 is node 3 of the frame's OIDs; its DSP variable, second in its file, is part 4.
        Assert.Contains("slot1 OBJECT IDENTIFIER ::= { ekMfr 3 }", mib)
        Assert.Contains("::= { slot1 4 }", mib)
    End Sub

    <Fact>
    Public Sub IndividualAddressingKeepsTheTransmitterRecordsAndLabels()
        ' Two 32-byte transmitter records, at offsets 0 and 32. The shorts are written in the
        ' machine's byte order by BitConverter, and time offset and power are kept in tenths: -123
        ' becomes -12.3.
        Dim data(63) As Byte
        ' TX 7: time offset -12.3 µs and MISO group 2; TX 9: power 43.5 dBm and cell id 300.
        data(0) = 7 : data(2) = 1 Or 16 : data(3) = 1
        BitConverter.GetBytes(CShort(-123)).CopyTo(data, 4)
        data(32) = 9 : data(34) = 4 Or 8
        BitConverter.GetBytes(CUShort(435)).CopyTo(data, 42)
        BitConverter.GetBytes(CUShort(300)).CopyTo(data, 44)
        Dim p As IndividualAddressingPanel = New TableOutPanel(New SlotPanel(_Manager, 1)).IndividualAddressingPanel1
        Dim changes As Integer = 0
        AddHandler p.FieldChanged, Sub() changes += 1
        ' Filling the panel from data must raise no FieldChanged; only the later edits do. GetData
        ' must give back the very same 64 bytes.
        p.SetPanel(2, data)
        Assert.Equal(0, changes)
        Assert.Equal(-12.3D, p.Items(0).nudTimeOffset.Value)
        Assert.Equal("2", p.Items(0).cmbMisoGroup.Text)
        Assert.Equal(data, p.GetData)

        p.Items(1).Label = "Hilltop"
        p.Items(1).nudCellId.Value = 301
        Assert.True(changes > 0)
        ' Labels go to the frame and are read back after being cleared locally, so "Hilltop" comes
        ' from the frame.
        p.UploadLabels()
        p.Items(1).Label = ""
        p.DownloadLabels()
        Assert.Equal("Hilltop", p.Items(1).Label)
        ' Cancel goes back to what was last applied.
        p.Items(1).nudCellId.Value = 400
        p.CancelChanges()
        ' 301, not SetPanel's 300, so the point Cancel returns to is taken after the 301 edit.
        Assert.Equal(301D, p.Items(1).nudCellId.Value)
    End Sub

    <Fact>
    Public Sub SfnPanelShowsTheMipTransmittersAndWritesThemBack()
        ' TX 258 with a time offset of -12.3 µs (tag 0) and a frequency offset of -2000 Hz (tag 1).
        Dim mip As Byte() = {1, 2, 9, 0, 2, &HFF, &H85, 1, 3, &HFF, &HF8, &H30}
        _Frame.UploadData(mip, "/user_flash/mux/slot1/MIP", Nothing)
        Dim p As New SfnPanel(New SlotPanel(_Manager, 1))
        p.Download()
        Assert.True(p.TxsLoaded)
        Dim row As SfpTxItem = p.pnlItems.Controls.Cast(Of SfpTxItem).Single
        Assert.Equal(258D, row.nudTxId.Value)
        Assert.Equal(-12.3D, row.nudTimeOffset.Value)
        ' The frequency offset is shown in kHz: -2000 Hz reads as -2.
        Assert.Equal(-2D, row.nudFrequencyOffset.Value)
        Assert.False(row.chkERP.Checked)
        row.Label = "North"
        p.btnApply.PerformClick()
        ' Apply writes the MIP back byte for byte. Labels go to a separate TxLabels file as UTF-8
        ' "id=label" lines.
        Assert.Equal(mip, _Frame.DownloadFile("/user_flash/mux/slot1/MIP"))
        Assert.Equal("258=North" & vbLf, Text.Encoding.UTF8.GetString(_Frame.DownloadFile("/user_flash/mux/slot1/TxLabels")))
    End Sub

    <Fact>
    Public Sub ControlSettingMenuRestartedByAChangedListShowsEachValueOnce()
        Dim board As New Mainframe.Board(_Frame, CType(1, Mainframe.Board.BoardLocation))
        For i As Integer = 0 To 1999
            ' 2000 text variables spread round-robin over 20 groups, 100 each, so the rows take
            ' long enough to make for the thread below to step in.
            board.Variables.Add(New Mainframe.Board.MenuVariable(board, String.Join(vbTab, {"VAR", "Group " & i Mod 20, "V" & i, "TEXT", "", "-1", "", "", "x"}), i))
        Next
        Dim p As New ControlSettingPanel(board) With {.Size = New Drawing.Size(2000, 3000)}
        ' Reflection gets the panel's private MenuItems list itself, so the thread sees it fill.
        ' Renaming the field breaks this only at run time.
        Dim items As List(Of ControlSettingPanel.ControlSettingPanelItem) = GetType(ControlSettingPanel).GetField("MenuItems", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(p)
        ' A variable added to the board while the value rows are being made.
        Dim adder As New Threading.Thread(Sub()
                                              ' The thread spins until the first row is added,
                                              ' then adds "Late" to an existing group while
                                              ' CreateMenu is still running.
                                              Do Until items.Count > 0 : Loop
                                              board.Variables.Add(New Mainframe.Board.MenuVariable(board, String.Join(vbTab, {"VAR", "Group 0", "Late", "TEXT", "", "-1", "", "", "x"}), 2000))
                                          End Sub) With {.IsBackground = True}
        adder.Start()
        p.CreateMenu()
        adder.Join(10000)
        ' 2001 value rows is the 2000 variables plus "Late", each once. "Late" joins Group 0, so
        ' the 20 group roots stay 20.
        Assert.Equal(2001, items.Where(Function(i) Not i.IsRoot).Count)
        Assert.Equal(20, items.Where(Function(i) i.IsRoot).Count)
    End Sub

    <Fact>
    Public Sub ControlSettingNarrowedCollapsesNoMoreRootsThanItNeeds()
        Dim board As New Mainframe.Board(_Frame, CType(1, Mainframe.Board.BoardLocation))
        ' A (2 values) with its nested N (20 values), then B (3 values).
        Dim paths = {"A", "A"}.Concat(Enumerable.Repeat("A\N", 20)).Concat({"B", "B", "B"}).ToArray
        For i As Integer = 0 To paths.Length - 1
            board.Variables.Add(New Mainframe.Board.MenuVariable(board, String.Join(vbTab, {"VAR", paths(i), "V" & i, "TEXT", "", "-1", "", "", "x"}), i))
        Next
        Dim p As New ControlSettingPanel(board) With {.Size = New Drawing.Size(400, 340)}
        p.CreateMenu()
        ' Narrowed to one column: collapsing N alone makes the rows fit, B's among them.
        p.Width = 320
        Dim items As List(Of ControlSettingPanel.ControlSettingPanelItem) = GetType(ControlSettingPanel).GetField("MenuItems", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(p)
        Assert.True(items.First(Function(i) i.Label = "N").IsRootCollapsed)
        Assert.False(items.First(Function(i) i.Label = "B").IsRootCollapsed)
    End Sub

    <Fact>
    Public Sub ControlSettingNetworkDialogConfirmedEndsTheEdit()
        Dim board As New Mainframe.Board(_Frame, CType(1, Mainframe.Board.BoardLocation))
        ' Three IP-type variables under one Network group; each index is the count before it is
        ' added, so 0, 1 and 2.
        For Each v As String In {"IP address|127.0.0.5", "IP netmask|255.0.0.0", "GW address|127.0.0.1"}
            board.Variables.Add(New Mainframe.Board.MenuVariable(board, String.Join(vbTab, {"VAR", "Network", v.Split("|"c)(0), "IP", "", "-1", "", "", v.Split("|"c)(1)}), board.Variables.Count))
        Next
        ' A real form is shown, and DoEvents runs, so the panel has its layout and screen position
        ' before the click.
        Using f As New Form With {.Size = New Drawing.Size(500, 300)}
            Dim p As New ControlSettingPanel(board) With {.Dock = DockStyle.Fill}
            f.Controls.Add(p)
            f.Show()
            p.CreateMenu()
            Application.DoEvents()
            Dim ended As Integer = 0
            AddHandler p.EndEdit, Sub() ended += 1
            Dim items As List(Of ControlSettingPanel.ControlSettingPanelItem) = GetType(ControlSettingPanel).GetField("MenuItems", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(p)
            Dim box As Drawing.Rectangle = items.First(Function(i) i.Label = "IP address").TextBoxRectangle
            ' The user clicks the address and confirms the dialog as it stands.
            Cursor.Position = p.PointToScreen(New Drawing.Point(box.X + box.Width \ 2, box.Y + box.Height \ 2))
            Using answers As New DialogAnswerer
                answers.WhenShown(Of dlgEditNetwork)(Sub(d) d.OK_Button.PerformClick())
                ' OnMouseDown is protected, so it is called by reflection inside the answerer's
                ' scope, which clicks OK on the network dialog when it appears.
                GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
            End Using
            Assert.False(p.Editing)
            Assert.Equal(1, ended)
        End Using
    End Sub

    ''' <summary>Clicks OK on a dialog, answering the message box it opens; returns the dialog's result.</summary>
    Private Shared Function ClickOk(ByVal dlg As Form, ByVal ok As Button) As DialogResult
        ' The dialog is shown modeless so that PerformClick runs its OK handler without blocking
        ' the test.
        dlg.Show()
        Using answers As New DialogAnswerer
            ok.PerformClick()
        End Using
        ' None means OK refused the input and left the dialog open.
        ClickOk = dlg.DialogResult
        dlg.Close()
    End Function

    <Fact>
    Public Sub EditNetworkRefusesANetmaskWithAHole()
        Dim dlg As New dlgEditNetwork
        dlg.txtIpAddress.Text = "127.0.0.5" : dlg.txtNetmask.Text = "255.0.255.0" : dlg.txtGw.Text = "127.0.0.1"
        Assert.Equal(DialogResult.None, ClickOk(dlg, dlg.OK_Button))
        dlg = New dlgEditNetwork
        dlg.txtIpAddress.Text = "127.0.0.5" : dlg.txtNetmask.Text = "255.255.240.0" : dlg.txtGw.Text = "127.0.0.1"
        Assert.Equal(DialogResult.OK, ClickOk(dlg, dlg.OK_Button))
    End Sub

    <Fact>
    Public Sub NewUserNeedsTwoEqualPasswordsAndANameWithoutColons()
        Dim dlg As New dlgNewUser
        ' In turn: a colon in the name, then passwords that differ, and only the third, valid set
        ' gives OK.
        dlg.txtUsername.Text = "op:1" : dlg.txtPassword1.Text = "pw" : dlg.txtPassword2.Text = "pw"
        Assert.Equal(DialogResult.None, ClickOk(dlg, dlg.OK_Button))
        dlg = New dlgNewUser
        dlg.txtUsername.Text = "op1" : dlg.txtPassword1.Text = "pw" : dlg.txtPassword2.Text = "px"
        Assert.Equal(DialogResult.None, ClickOk(dlg, dlg.OK_Button))
        dlg = New dlgNewUser
        dlg.txtUsername.Text = "op1" : dlg.txtPassword1.Text = "pw" : dlg.txtPassword2.Text = "pw"
        Assert.Equal(DialogResult.OK, ClickOk(dlg, dlg.OK_Button))
    End Sub

End Class
