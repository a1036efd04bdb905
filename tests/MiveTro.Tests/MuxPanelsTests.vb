' Tests run the multiplexing, SI table, packet filter and TableOut panels against a frame process.
' MuxFrameFixture fills that process's folder with slot 8's menu, an output rate on slot 3,
' version files, and input tables written by WriteInput in the board's TableIn and PidMeter
' layouts. A test opens a manager through OpenManager, often by way of OnMultiplexing or
' DropAndApply, drives the panels through private members, fields and drag data, then checks flash
' files with Flash or reads back through a new panel or manager. A DialogAnswerer is created
' before each manager and disposed after it closes. All tests share one fixture, so outputs from
' an earlier Apply can still be on slot 3, and a test that rewrites an input restores it in
' Finally.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports MyClasses
Imports MyClasses.DTVStream
Imports MyClasses.DTVStream.MPEGTables
Imports MyClasses.DTVStream.DVBTables
Imports MyClasses.DTVStream.ATSCTables
Imports MyClasses.DTVStream.Descriptors

''' <summary>
''' The stand-in frame with the second set of boards (slot 3 AMX, 4 ENS, 5 CDC) and the T2 gateway in slot 8, two transport streams
''' on the multiplexer's inputs 1 and 2, an ATSC stream on the encoder's input, the mux manager version and output rate.
''' </summary>
Public Class MuxFrameFixture
    Implements IDisposable

    ''' <summary>
    ''' No EMP port is picked: the frame is started with 0 for EMP.
    ''' </summary>
    Public ReadOnly FtpPort As Integer = StandInFrameFixture.FreePort(), TelnetPort As Integer = StandInFrameFixture.FreePort(), SnmpPort As Integer = StandInFrameFixture.FreePort()
    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "mivetro-mux-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly _Process As Process

    Public Sub New()
        ' Five folders above the test binaries, where stubs/frame/sample is read.
        Dim root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))
        _Process = StandIns.Start("frame", Dir, FtpPort, TelnetPort, SnmpPort, 0, "b")
        Dim f As New Mainframe("127.0.0.1")
        ' Liveness is checked over SNMP on this fixture's port.
        f.Mfr2Compatibility.SNMP.Port = SnmpPort
        ' Up to 240 tries, 500 ms apart, about two minutes.
        For i As Integer = 1 To 240
            If f.IsAlive(False) Then Exit For
            Threading.Thread.Sleep(500)
        Next
        For Each d As String In {"tmp/user_ram", "user_flash"}
            ' Slot 8's menu from the sample replaces the file in both copies.
            File.Copy(Path.Combine(root, "stubs/frame/sample", d, "menu/Current/slot8.txt"), Path.Combine(Dir, d, "menu/Current/slot8.txt"), True)
            ' Appends an Output Rate variable to slot 3 in the same tab layout that SetVar writes,
            ' with the value 38.000 last.
            File.AppendAllText(Path.Combine(Dir, d, "menu/Current/slot3.txt"), "VAR" & vbTab & "Settings" & vbTab & "Output Rate" & vbTab & "CONTINUOUS" & vbTab & "R" & vbTab & "-1" & vbTab & "Mb/s" & vbTab & "0;200;0.001;3" & vbTab & "38.000" & vbLf)
        Next
        For Each slot As Integer In {3, 5}
            Directory.CreateDirectory(Path.Combine(Dir, "mnt/slot" & slot))
            File.WriteAllText(Path.Combine(Dir, "mnt/slot" & slot & "/version"), "mux_1_30 2026" & vbLf)
        Next
        ' Slot 3 gets services 101 and 102 on input 1 and 201 on input 2; slot 4 gets 401 on input
        ' 1.
        WriteInput(1, {101, 102})
        WriteInput(2, {201})
        WriteInput(1, {401}, 4)
    End Sub

    ''' <summary>The input's tables (PAT, PMTs, SDT, or on slot 4 an ATSC TVCT) as the board writes TableIn (256-byte records, byte pairs swapped) and its PID meter;
    ''' each service's PCR is on its video PID plus <paramref name="pcrOffset"/>.</summary>
    Friend Sub WriteInput(ByVal n As Integer, ByVal programs As UInt16(), Optional ByVal slot As Integer = 3, Optional ByVal pcrOffset As Integer = 0)
        ' Slot 4 is ATSC and also gets a TVCT; every other slot is DVB.
        Dim s As New OutputStream With {.Standard = If(slot = 4, DTVStandard.ATSC, DTVStandard.DVB)}
        s.PAT.TransportStreamId = 7
        If slot = 4 Then s.TVCT = New TVCT With {.TransportStreamId = 7}
        For Each pn As UInt16 In programs
            ' The PMT PID is 800 plus the program number: 101 gives 901 and 102 gives 902.
            Dim p As New PMT With {.PID = CUShort(800 + pn), .ProgramNumber = pn}
            ' The PCR PID is ten times the program number plus the offset: 1020 for 102, or 1025
            ' with an offset of 5.
            p.PCR.PID = CUShort(pn * 10 + pcrOffset)
            ' Video takes ten times the program number (1020) and audio the next PID (1021).
            p.ProgramDefinitions.Add(New PMT.ProgramDefinition With {.StreamType = &H2, .ElementaryPID = CUShort(pn * 10)})
            p.ProgramDefinitions.Add(New PMT.ProgramDefinition With {.StreamType = &H4, .ElementaryPID = CUShort(pn * 10 + 1)})
            s.PMTs.Add(p)
            s.PAT.AssociationTable.Add(pn, p.PID)
            Dim sv As New SDT.ServiceDescriptionCls With {.ServiceId = pn}
            sv.Descriptors.Add(New ServiceDescriptor(1, "Provider", "Service " & pn))
            s.SDT.Services.Add(sv)
            ' Every channel is 5.1, and its source ID is the program number plus 1000: 401 gives
            ' 1401.
            If slot = 4 Then s.TVCT.Channels.Add(New TVCT.TVCTChannel With {.ShortName = "CH" & pn, .MajorChannelNumber = 5, .MinorChannelNumber = 1, .ProgramNumber = pn, .ChannelTSID = 7, .SourceId = CUShort(pn + 1000), .ServiceType = 2, .ModulationMode = 4})
        Next
        s.SDT.TransportStreamId = 7
        s.SDT.OriginalNetworkId = 318
        s.BuildPacketsStream()
        Dim table As New MemoryStream, meter As New MemoryStream
        For Each p As Packet In s.Packets
            ' Each 188-byte packet goes into a 256-byte record. Bytes 0 to 187 are swapped in
            ' pairs and the last 68 bytes stay zero.
            Dim b As Byte() = p.GetBytes, r(255) As Byte
            For j As Integer = 0 To 187 Step 2
                r(j) = b(j + 1) : r(j + 1) = b(j)
            Next
            table.Write(r, 0, 256)
        Next
        ' A meter entry for each PMT's PID, its PCR PID and the PID after it, then PIDs 0 and 17.
        For Each pid As Integer In s.PMTs.Cast(Of PMT).SelectMany(Function(p) {CInt(p.PID), p.PCR.PID, p.PCR.PID + 1}).Concat({0, 17})
            ' A count of 300 for PIDs below 100 and 3000 for the rest.
            Dim c As Integer = If(pid < 100, 300, 3000)
            ' Count low byte, count high byte, PID bits 0 to 5 shifted left by 2, then 0x80 with
            ' the higher PID bits. For PID 901 with count 3000 the record is 184, 11, 20, 142.
            meter.Write(New Byte() {c And &HFF, (c >> 8) And &HFF, ((pid And &H3F) << 2), &H80 Or ((pid >> 8) << 2) Or ((pid >> 6) And 3)}, 0, 4)
        Next
        ' Four zero bytes close the meter.
        meter.Write(New Byte(3) {}, 0, 4)
        ' Both files are written into the slot's RAM mux folder, replacing any earlier input.
        File.WriteAllBytes(Path.Combine(Dir, "tmp/user_ram/mux/slot" & slot & "/TableIn" & n), table.ToArray)
        File.WriteAllBytes(Path.Combine(Dir, "tmp/user_ram/mux/slot" & slot & "/PidMeter" & n), meter.ToArray)
    End Sub

    ''' <summary>Opens the manager as the program does, as root, with the boards' function panels.</summary>
    Public Function OpenManager() As frmManager
        Common.LoggedUser = New EKSecurity.User With {.Username = "root", .Password = "root"}
        ' EMP gets a newly picked free port, while the frame was started with 0 for EMP.
        Dim gm As New GraphicMainframe(New Site(800), New NetAddress("127.0.0.1"), StandInFrameFixture.FreePort(), 22, FtpPort, 0, TelnetPort, SnmpPort, False, 3, True)
        Dim m As New frmManager(Nothing, gm, False)
        ' Show must return True before the manager is handed over.
        Assert.True(m.Show())
        Return m
    End Function

    Public Function Flash(ByVal slot As Integer) As String()
        ' Returns only the names of the files in the slot's flash mux folder.
        Return Directory.GetFiles(Path.Combine(Dir, "user_flash/mux/slot" & slot)).Select(Function(x) Path.GetFileName(x)).ToArray
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        StandIns.Stop(_Process)
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
    End Sub
End Class

Public Class MuxPanelsTests
    Implements IClassFixture(Of MuxFrameFixture)

    Private ReadOnly F As MuxFrameFixture

    Public Sub New(fixture As MuxFrameFixture)
        F = fixture
    End Sub

    Private Shared Function Field(Of T)(ByVal o As Object, ByVal name As String) As T
        ' A non-public instance field, looked up by its exact name and cast to T.
        Return CType(o.GetType.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o), T)
    End Function

    ''' <summary>Clicks a button whether or not its tab is the one shown.</summary>
    Private Shared Sub Click(ByVal b As Button)
        ' The protected OnClick is called directly because PerformClick raises Click only when the
        ' button can be selected, which a button on a hidden tab cannot.
        GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
    End Sub

    Private Function Slot(ByVal m As frmManager, ByVal n As Integer) As SlotPanel
        ' Skips Nothing entries. First throws if no panel has this location.
        Return m.SlotPanels.First(Function(p) p IsNot Nothing AndAlso p.BoardLocation = n)
    End Function

    ''' <summary>Writes the tables of transport stream 7 (network 318) in the frame's folder: service 1 (PMT 100, video
    ''' PID 110), whose SDT entry holds the given descriptors in their order. Returns the file's path.</summary>
    Private Function WriteOneServiceTables(ByVal name As String, ByVal ParamArray descriptors As Descriptor()) As String
        Dim s As New OutputStream With {.Standard = DTVStandard.DVB}
        s.PAT.TransportStreamId = 7
        Dim p As New PMT With {.PID = 100, .ProgramNumber = 1}
        p.PCR.PID = 110
        p.ProgramDefinitions.Add(New PMT.ProgramDefinition With {.StreamType = &H2, .ElementaryPID = 110})
        s.PMTs.Add(p)
        s.PAT.AssociationTable.Add(1, 100)
        Dim sv As New SDT.ServiceDescriptionCls With {.ServiceId = 1}
        sv.Descriptors.AddRange(descriptors)
        s.SDT.Services.Add(sv)
        s.SDT.TransportStreamId = 7
        s.SDT.OriginalNetworkId = 318
        s.BuildPacketsStream()
        Dim file As String = Path.Combine(F.Dir, name)
        ' Raw 188-byte packets, not the swapped 256-byte records that WriteInput writes.
        IO.File.WriteAllBytes(file, s.Packets.GetBytes)
        Return file
    End Function

    ''' <summary>Drops stream <paramref name="pid"/> of an input's service <paramref name="service"/> on the output service <paramref name="target"/>, as the user drags it.</summary>
    Private Shared Sub DropStream(ByVal mp As MuxPanel, ByVal input As InputStream, ByVal service As UShort, ByVal pid As UShort, ByVal target As PMT)
        ' The drag data carries the input's program definition for that PID together with its
        ' input.
        Dim d As New MyControls.StreamView.StreamView.DragData(input.PMTs.GetByProgramN(service)(0).ProgramDefinitions.GetByPID(pid), input)
        ' ToPMT names the output service that receives the stream.
        d.DataOptions.ToPMT = target
        mp.OutputSW.DoDrop(d)
    End Sub

    ''' <summary>Shows the output's services expanded and selects the row of <paramref name="item"/> in service <paramref name="p"/>, as a click does; returns the row.</summary>
    Private Shared Function ClickOutputRow(ByVal mp As MuxPanel, ByVal p As PMT, ByVal item As Object) As MyControls.TreeListView.TreeListNode
        ' Expanding creates the rows that are searched next.
        mp.OutputSW.ExpandPAT()
        Dim row = mp.OutputSW.Nodes("PAT").Nodes.First(Function(n) n.Tag Is p).Nodes.First(Function(n) n.Tag Is item)
        row.Selected = True
        ' The activate handler runs as it does after a click, which updates the toolbar for the
        ' selected row.
        GetType(MuxPanel).GetMethod("OutputSW_ItemActivate", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mp, {mp.OutputSW, EventArgs.Empty})
        Return row
    End Function

    ''' <summary>Drops ASI 1's service 102 on the output and ASI 2's stream 2011 on it, which has an input of its own; clicks that stream, which enables Remove, then moves the selection as the arrow key does to the row <paramref name="target"/> picks. Returns the service.</summary>
    Private Shared Function SelectByArrowAfterAStreamOfItsOwn(ByVal mp As MuxPanel, ByVal target As Func(Of PMT, Object)) As PMT
        Dim inp = mp.ASI1InputSW.InputStream
        mp.OutputSW.DoDrop(New MyControls.StreamView.StreamView.DragData(inp.PMTs.GetByProgramN(102)(0), inp))
        Dim p As PMT = mp.OutputSW.OutputStream.PMTs.GetByProgramN(102)(0)
        ' Stream 2011 is service 201's audio, taken from ASI 2.
        DropStream(mp, mp.ASI2InputSW.InputStream, 201, 2011, p)
        Dim row = ClickOutputRow(mp, p, p.ProgramDefinitions.GetByPID(2011))
        ' The row is deselected and the target is selected without running the activate handler,
        ' as an arrow key move does.
        row.Selected = False
        row.ParentNode.Nodes.First(Function(n) n.Tag Is target(p)).Selected = True
        Return p
    End Function

    ''' <summary>Once the manager has finished showing, opens the slot's tab and its page of that title, as the user does.</summary>
    Private Function Open(ByVal m As frmManager, ByVal n As Integer, ByVal title As String) As SlotPanel
        ' About one second of message pumping, 20 × 50 ms.
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
        ' Selects the first tab whose title starts with "Slot n".
        m.TabControl.SelectedItem = m.TabControl.Items.First(Function(t) t.Title.StartsWith("Slot " & n))
        Dim sp As SlotPanel = Slot(m, n)
        sp.MyTabControl1.SelectedItem = sp.MyTabControl1.Items.First(Function(t) t.Title = title)
        Application.DoEvents()
        Return sp
    End Function

    ''' <summary>Opens the manager, answering its messages with Yes and OK, and its slot 3 Multiplexing page with the inputs read; runs <paramref name="test"/> on the mux panel, then closes the manager.</summary>
    Private Sub OnMultiplexing(ByVal test As Action(Of MuxPanel))
        Dim t As New DialogAnswerer("Yes", "OK")
        Dim m = F.OpenManager()
        Try
            Dim mp As MuxPanel = Open(m, 3, "Multiplexing").MuxPanel
            ' SetSystem reads the inputs and the output from the board.
            mp.SetSystem()
            test(mp)
        Finally
            m.Close()
            t.Dispose()
        End Try
    End Sub

    ''' <summary>On the slot's multiplexing page, drops the programs of these numbers from the inputs that carry them and clicks Apply.</summary>
    Private Function DropAndApply(ByVal m As frmManager, ByVal n As Integer, ByVal ParamArray programs As UInt16()) As MuxPanel
        Dim mp As MuxPanel = Open(m, n, "Multiplexing").MuxPanel
        mp.SetSystem()
        For Each pn As UInt16 In programs
            ' ASI 1 is searched before ASI 2. First throws when neither input carries the program.
            Dim inp = {mp.ASI1InputSW, mp.ASI2InputSW}.Select(Function(v) v.InputStream).First(Function(x) x.PMTs.GetByProgramN(pn).Count > 0)
            mp.OutputSW.DoDrop(New MyControls.StreamView.StreamView.DragData(inp.PMTs.GetByProgramN(pn)(0), inp))
        Next
        ' Apply is clicked through OnClick, since its tab may be hidden.
        Click(mp.btnApply)
        Return mp
    End Function

    <Fact>
    Public Sub ServicesDroppedOnTheOutputAreAppliedAndReadBack()
        Dim t As New DialogAnswerer("Yes", "OK")
        Dim m = F.OpenManager()
        Try
            ' Apply first asks for the output tables: terrestrial, Italy, network 12300, TS 5, channel 21.
            Dim mp As MuxPanel = DropAndApply(m, 3, 101, 201)
            ' Both of ASI 1's services are still on the input after the drop.
            Assert.Equal(2, mp.ASI1InputSW.InputStream.PMTs.Count)
            ' Service 201 goes out with a private data specifier before its service descriptor.
            mp.OutputSW.OutputStream.SDT.Services.First(Function(s) s.ServiceId = 201).Descriptors.Insert(0, New Descriptor(&H5F))
            ' The DVB output tables panel, opened by Apply.
            Dim tb = Field(Of DvbOutputTables)(mp, "_pnlDvbOutTables")
            Assert.True(tb.Visible)
            tb.SystemType = DvbOutputTables.SystemTypes.Terrestrial
            tb.cmbCountries.SelectedItem = "ITALY"
            tb.nudNetworkIdT.Value = 12300
            tb.cmbNetworkType.SelectedIndex = 0
            tb.nudTransportStreamIdT.Value = 5
            tb.cmbChannelNumber.SelectedIndex = 8
            For Each cb In {tb.cmbModulationT, tb.cmbTxMode, tb.cmbFecHP, tb.cmbGuardInterval, tb.cmbHierarchical, tb.cmbOtherFrequency}
                cb.SelectedIndex = 0
            Next
            ' OK finishes the Apply, after which slot 3's flash holds TableOut and Remap2.
            Click(tb.btnOK)
            Assert.Contains("TableOut", F.Flash(3))
            Assert.Contains("Remap2", F.Flash(3))
        Finally
            m.Close()
            t.Dispose()
        End Try
        ' A new manager reads the output back: the two services, from their inputs.
        t = New DialogAnswerer("Yes", "OK")
        Dim m2 = F.OpenManager()
        Try
            Dim mp2 As MuxPanel = Slot(m2, 3).MuxPanel
            mp2.SetSystem()
            ' Each service is read back with the input it came from.
            Assert.Equal({"101 ASI 1", "201 ASI 2"}, mp2.OutputSW.OutputStream.PMTs.Cast(Of PMT).Select(Function(p) p.ProgramNumber & " " & p.Tag.From).ToArray)
            Assert.Equal({"Service 101 Provider", "Service 201 Provider"}, mp2.OutputSW.OutputStream.PMTs.Cast(Of PMT).Select(Function(p) p.Tag.ServiceName & " " & p.Tag.ProviderName).ToArray)
            ' The network ID entered in the tables panel is read back as well.
            Assert.Equal(12300, CInt(Field(Of DvbOutputTables)(mp2, "_pnlDvbOutTables").NetworkId))
        Finally
            m2.Close()
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SiTablesUploadedAreDownloadedAndSaved()
        Dim t As New DialogAnswerer("Yes", "OK")
        Dim m = F.OpenManager()
        Try
            Dim p As SiTablePanel = Slot(m, 5).SiTablePanel
            ' Download reads slot 5's tables from the board.
            p.Download()
            p.tsbAddProgram.PerformClick()
            p.tsbAddProgram.PerformClick()
            p.chkPAT.Checked = True : p.chkSDT.Checked = True : p.chkNIT.Checked = True
            ' Upload writes the two programs and the checked tables PAT, SDT and NIT.
            p.tsbUpload.PerformClick()
            ' A fresh panel reads the board again.
            Dim back As New SiTablePanel(Slot(m, 5), SlotPanel.BoardType.CDC)
            back.Download()
            Assert.Equal({"Prog. 1", "Prog. 2", "SI Tables"}, back.TabControl1.TabPages.Cast(Of TabPage).Select(Function(x) x.Text).ToArray)
            ' The delivery file carries the chosen country (Italy, 380).
            Assert.Equal({1, &H21, &H7C, 1, &H7C}, File.ReadAllBytes(Path.Combine(F.Dir, "user_flash/mux/slot5/delivery")).Select(Function(b) CInt(b)).ToArray)
            Dim tablesFile As String = Path.Combine(F.Dir, "tables.ts")
            ' A save and open round trip through a file gives the same three pages.
            back.Save(tablesFile)
            Dim opened As New SiTablePanel(Slot(m, 5), SlotPanel.BoardType.CDC)
            opened.Open(tablesFile)
            Assert.Equal(3, opened.TabControl1.TabPages.Count)
            ' A delivery file without the country code still loads the tables.
            File.WriteAllBytes(Path.Combine(F.Dir, "user_flash/mux/slot5/delivery"), New Byte() {1, &H21, &H7C, 1})
            Dim four As New SiTablePanel(Slot(m, 5), SlotPanel.BoardType.CDC)
            four.Download()
            Assert.Equal(3, four.TabControl1.TabPages.Count)
        Finally
            m.Close()
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ServicePidEditedOnTheOutputIsRemappedOnItsInput()
        OnMultiplexing(
            Sub(mp)
                Dim inp = mp.ASI1InputSW.InputStream
                mp.OutputSW.DoDrop(New MyControls.StreamView.StreamView.DragData(inp.PMTs.GetByProgramN(102)(0), inp))
                Dim p As PMT = mp.OutputSW.OutputStream.PMTs.GetByProgramN(102)(0)
                mp.OutputSW.ExpandPAT()
                mp.OutputSW.BeginEditPID(mp.OutputSW.Nodes("PAT").Nodes.First(Function(n) n.Tag Is p))
                ' The PID editor is the first TextBox in the view's controls.
                mp.OutputSW.Controls.OfType(Of TextBox).First.Text = "950"
                ' EndEdit(True) commits the typed value.
                mp.OutputSW.EditedObject.EndEdit(True)
                ' The input's PMT 902 now goes out as 950.
                Assert.Equal(950, CInt(Field(Of Remap())(mp, "Remap")(0)(902).PID))
            End Sub)
    End Sub

    <Fact>
    Public Sub ATableInThatStaysShortIsOfferedRetryOrCancel()
        Dim file As String = Path.Combine(F.Dir, "tmp/user_ram/mux/slot3/TableIn1")
        ' The whole file is kept so it can be laid back afterwards.
        Dim whole As Byte() = IO.File.ReadAllBytes(file)
        Dim t As New DialogAnswerer("Cancel", "Yes", "OK")
        Dim m = F.OpenManager()
        Dim back As Threading.Timer = Nothing
        Try
            Dim mp As MuxPanel = Open(m, 3, "Multiplexing").MuxPanel
            ' 300 bytes, not whole 256-byte records; the file is laid back whole after 3 s, which alone would end an endless read.
            IO.File.WriteAllBytes(file, whole.Take(300).ToArray)
            ' The timer fires once, after 3000 ms, because its period is Infinite.
            back = New Threading.Timer(Sub() IO.File.WriteAllBytes(file, whole), Nothing, 3000, Threading.Timeout.Infinite)
            mp.SetSystem()
            ' The retry-or-cancel message reports the bad header.
            Assert.Contains("Error downloading TableIn1 file : Bad file header", t.Messages)
        Finally
            back?.Dispose()
            ' The file is written again here in case the timer had not fired yet.
            IO.File.WriteAllBytes(file, whole)
            m.Close()
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AStreamOfTheServiceInputIsRemovedAfterOneOfItsOwnWasSelected()
        OnMultiplexing(
            Sub(mp)
                ' The service's own audio stream (1021) came with the service.
                Dim p As PMT = SelectByArrowAfterAStreamOfItsOwn(mp, Function(s) s.ProgramDefinitions.GetByPID(1021))
                ' Remove acts on the row the arrow move selected, not on the clicked stream 2011.
                mp.tsbRemoveElementaryStream.PerformClick()
                Assert.Null(p.ProgramDefinitions.GetByPID(1021))
                ' The stream is also switched off in ASI 1's remap.
                Assert.False(Field(Of Remap())(mp, "Remap")(0)(1021).EnablePacketOut)
            End Sub)
    End Sub

    <Fact>
    Public Sub APcrOfTheServiceInputIsRemovedAfterAStreamOfItsOwnWasSelected()
        ' ASI 1's services carry their PCR on a PID of its own (service 102: 1025).
        F.WriteInput(1, {101, 102}, pcrOffset:=5)
        Try
            OnMultiplexing(
                Sub(mp)
                    ' The PCR came with the service.
                    Dim p As PMT = SelectByArrowAfterAStreamOfItsOwn(mp, Function(s) s.PCR)
                    ' Before removal the PCR goes out.
                    Assert.True(Field(Of Remap())(mp, "Remap")(0)(1025).EnablePacketOut)
                    mp.tsbRemoveElementaryStream.PerformClick()
                    ' Removing the PCR leaves the service with PCR PID 0.
                    Assert.Equal(0, CInt(p.PCR.PID))
                    Assert.False(Field(Of Remap())(mp, "Remap")(0)(1025).EnablePacketOut)
                End Sub)
        Finally
            ' Input 1 is written back with offset 0, the way the other tests of this class expect
            ' it.
            F.WriteInput(1, {101, 102})
        End Try
    End Sub

    <Fact>
    Public Sub AStreamWhosePidWasEditedIsRemovedFromItsSourcePid()
        OnMultiplexing(
            Sub(mp)
                Dim inp = mp.ASI1InputSW.InputStream, inp2 = mp.ASI2InputSW.InputStream
                ' Service 201 may already be on the output, read back from an earlier Apply.
                If mp.OutputSW.OutputStream.PMTs.GetByProgramN(201).Count = 0 Then mp.OutputSW.DoDrop(New MyControls.StreamView.StreamView.DragData(inp2.PMTs.GetByProgramN(201)(0), inp2))
                Dim p As PMT = mp.OutputSW.OutputStream.PMTs.GetByProgramN(201)(0)
                ' ASI 1's audio 1021, from service 102, is dropped into service 201.
                DropStream(mp, inp, 102, 1021, p)
                mp.OutputSW.ExpandPAT()
                Dim es As PMT.ProgramDefinition = p.ProgramDefinitions.GetByPID(1021)
                ' ASI 1's stream 1021 goes out as 1500, then is removed.
                mp.OutputSW.BeginEditPID(mp.OutputSW.Nodes("PAT").Nodes.First(Function(n) n.Tag Is p).Nodes.First(Function(n) n.Tag Is es))
                mp.OutputSW.Controls.OfType(Of TextBox).First.Text = "1500"
                mp.OutputSW.EditedObject.EndEdit(True)
                ' ASI 1's remap sends 1021 out as 1500.
                Assert.Equal(1500, CInt(Field(Of Remap())(mp, "Remap")(0)(1021).PID))
                ClickOutputRow(mp, p, es)
                mp.tsbRemoveElementaryStream.PerformClick()
                Assert.Null(p.ProgramDefinitions.GetByPID(1500))
                Assert.False(Field(Of Remap())(mp, "Remap")(0)(1021).EnablePacketOut)
                ' After removal the entry is switched off and its PID is back at 1021.
                Assert.Equal(1021, CInt(Field(Of Remap())(mp, "Remap")(0)(1021).PID))
            End Sub)
    End Sub

    <Fact>
    Public Sub AServiceWithNoInputAfterAnotherIsRatedByItsOwnStreams()
        OnMultiplexing(
            Sub(mp)
                Dim inp = mp.ASI1InputSW.InputStream
                mp.OutputSW.DoDrop(New MyControls.StreamView.StreamView.DragData(inp.PMTs.GetByProgramN(102)(0), inp))
                ' An empty service, as Create Empty Service makes it (no input), holding a 2 Mb/s stream.
                Dim p As New PMT With {.PID = 960, .ProgramNumber = 5, .Tag = New PMT.PmtTag}
                ' 2000000 b/s is 2 Mb/s.
                p.ProgramDefinitions.Add(New PMT.ProgramDefinition With {.StreamType = &H2, .ElementaryPID = 1500, .Rate = 2000000UI})
                mp.OutputSW.OutputStream.PMTs.Add(p)
                ' RefreshRates is private and is run directly.
                GetType(MuxPanel).GetMethod("RefreshRates", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mp, Nothing)
                ' The rate is shown in Mb/s.
                Assert.Equal(2D, CDec(mp.OutRatesCtrl1.GetItem(p).Rate))
            End Sub)
    End Sub

    <Fact>
    Public Sub AFourthStreamEventIsShownWithItsOwnAssociationTag()
        Dim t As New DialogAnswerer("Yes", "OK")
        Dim m = F.OpenManager()
        Try
            Dim s As New OutputStream With {.Standard = DTVStandard.DVB}
            s.PAT.TransportStreamId = 7
            Dim p As New PMT With {.PID = 100, .ProgramNumber = 1}
            p.PCR.PID = 110
            p.ProgramDefinitions.Add(New PMT.ProgramDefinition With {.StreamType = &H2, .ElementaryPID = 110})
            ' Four stream-event streams with PIDs 121 to 124 and tags 11 to 14.
            For k As Integer = 1 To 4
                Dim d As New PMT.ProgramDefinition With {.StreamType = &HC, .ElementaryPID = CUShort(120 + k)}
                d.Descriptors.Add(New AssociationTagDescriptor(CUShort(10 + k), 0UI, 0UI))
                p.ProgramDefinitions.Add(d)
            Next
            s.PMTs.Add(p)
            s.PAT.AssociationTable.Add(1, 100)
            s.BuildPacketsStream()
            Dim file As String = Path.Combine(F.Dir, "events.ts")
            IO.File.WriteAllBytes(file, s.Packets.GetBytes)
            Dim panel As New SiTablePanel(Slot(m, 5), SlotPanel.BoardType.CDC)
            panel.Open(file)
            ' The panel has three stream-event slots: the fourth stream takes the third, PID and tag together.
            Dim pp = CType(panel.TabControl1.TabPages(0).Controls(0), ProgPanel)
            ' k = 4 gives PID 124 and tag 14.
            Assert.Equal({124, 14}, {CInt(pp.nudStreamEvent3PID.Value), CInt(pp.nudStreamEvent3AssociationTag.Value)})
        Finally
            m.Close()
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AServiceWhoseFirstDescriptorIsOfAnotherTypeOpensWithItsNames()
        Dim t As New DialogAnswerer("Yes", "OK")
        Dim m = F.OpenManager()
        Try
            ' A private data specifier before the service descriptor.
            Dim file As String = WriteOneServiceTables("specifier.ts", New Descriptor(&H5F), New ServiceDescriptor(1, "Provider", "Service 1"))
            Dim panel As New SiTablePanel(Slot(m, 5), SlotPanel.BoardType.CDC)
            panel.Open(file)
            Dim pp = CType(panel.TabControl1.TabPages(0).Controls(0), ProgPanel)
            ' The names are found even though the service descriptor is not the first one.
            Assert.Equal({"Service 1", "Provider"}, {pp.txtServiceName.Text, pp.txtProviderName.Text})
        Finally
            m.Close()
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PstSatelliteTablesWithoutANitOpenWithTheirSdtIds()
        Dim t As New DialogAnswerer("Yes", "OK")
        Dim m = F.OpenManager()
        Try
            ' A PST board's tables, satellite: a PAT and an SDT (network 318, transport stream 7) and no NIT, as the panel saves them with NIT unchecked.
            Dim file As String = WriteOneServiceTables("satellite.ts", New ServiceDescriptor(1, "Provider", "Service 1"))
            ' Slot 6 is opened as a PST board.
            Dim panel As New SiTablePanel(Slot(m, 6), SlotPanel.BoardType.PST)
            ' Satellite is chosen before Open, so the satellite fields receive the IDs.
            panel.rdbSatellite.Checked = True
            panel.Open(file)
            Assert.Equal({318, 7}, {CInt(panel.nudOriginalNetworkIdS.Value), CInt(panel.nudTransportStreamIdS.Value)})
        Finally
            m.Close()
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FilteredPidsAreUploadedAndReadBack()
        Dim t As New DialogAnswerer("Yes", "OK")
        Dim m = F.OpenManager()
        Try
            Dim p = Field(Of DvbPacketFilterPanel)(Slot(m, 5), "_DvbPacketFilterPanel")
            ' Download(True) fills the panel from the board.
            p.Download(True)
            ' Pass All first, then 200 is filtered.
            Click(p.btnPassAll)
            p.nudFilter.Value = 200 : Click(p.btnFilter)
            p.tsbUpload.PerformClick()
            ' Waits 1.5 s for the upload to land.
            Threading.Thread.Sleep(1500)
            Dim back As New DvbPacketFilterPanel(Slot(m, 5), SlotPanel.BoardType.CDC)
            back.Download(False)
            ' The panel reads back the list that was uploaded.
            Assert.Equal({200, 8191}, back.ListFilter.Items.Cast(Of Integer).ToArray)
        Finally
            m.Close()
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FilteringTableFileHoldingAForeignTypeIsRefusedAndTheOwnLoads()
        Dim t As New DialogAnswerer("OK")
        Dim m = F.OpenManager()
        ' GetTempFileName creates both files empty; they are deleted in Finally.
        Dim own As String = Path.GetTempFileName(), foreign As String = Path.GetTempFileName()
        Try
            Dim p As New DvbPacketFilterPanel(Slot(m, 5), SlotPanel.BoardType.CDC)
            ' A fresh panel's table, saved to disk.
            p.Save(own)
            Dim items As New ItemCollection
            ' InnerList is reached by reflection so that a Hashtable can take the first slot where
            ' an item belongs.
            Dim inner = CType(GetType(CollectionBase).GetProperty("InnerList", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(items), ArrayList)
            inner(0) = New Hashtable From {{"name", "value"}}
            Using fs As FileStream = File.Create(foreign)
                ' BinaryFormatter writes the collection, so the file has the panel's own type on
                ' the outside and a foreign one inside.
                Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(fs, items)
            End Using
            p.Open(foreign)
            ' The foreign file is refused with this message.
            Assert.Contains(t.Messages, Function(s) s.StartsWith("The file is not a filtering table"))
            p.Open(own)
            ' The panel's own file loads all 8192 entries.
            Assert.Equal(8192, p.ListFilter.Items.Count)
        Finally
            m.Close()
            t.Dispose()
            File.Delete(own)
            File.Delete(foreign)
        End Try
    End Sub

    <Fact>
    Public Sub TableOutWithTransmittersIsUploadedAndReadBackUnchanged()
        Dim t As New DialogAnswerer("Yes", "OK")
        Dim m = F.OpenManager()
        Try
            Dim gtw = CType(Slot(m, 8).GraphicPanel, GTW2Panel)
            ' The TableOut panel inside the gateway panel, from its private field.
            Dim p = Field(Of TableOutPanel)(gtw, "pnlTableOut")
            p.Show()
            Assert.True(p.IsShown)
            Dim add = GetType(IndividualAddressingPanel).GetMethod("btnAdd_Click", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' Add runs twice, which gives two addressing items.
            add.Invoke(p.IndividualAddressingPanel1, {Nothing, EventArgs.Empty})
            add.Invoke(p.IndividualAddressingPanel1, {Nothing, EventArgs.Empty})
            p.IndividualAddressingPanel1.Items(1).chkPower.Checked = True
            ' Power is turned on for the second item and set to 12.
            p.IndividualAddressingPanel1.Items(1).nudPower.Value = 12
            ' The edits turn Apply on.
            Assert.True(p.btnApply.Enabled)
            Click(p.btnApply)
            ' Waits 1.5 s for the Apply to reach flash.
            Threading.Thread.Sleep(1500)
            Assert.Contains("TableOut", F.Flash(8))
            Dim back As New TableOutPanel(Slot(m, 8))
            ' The new panel is added to the manager and shown, so it reads the board.
            m.Controls.Add(back)
            back.Show()
            ' Both panels give the same addressing data.
            Assert.Equal(p.IndividualAddressingPanel1.GetData, back.IndividualAddressingPanel1.GetData)
        Finally
            m.Close()
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AtscServicesAreAppliedWithTheirVirtualChannelsAndReadBack()
        Dim t As New DialogAnswerer("Yes", "OK")
        Dim m = F.OpenManager()
        Try
            ' Apply first asks for the ATSC output tables: terrestrial, transport stream 9.
            Dim mp As MuxPanel = DropAndApply(m, 4, 401)
            ' Slot 4's input is ATSC, so the output follows it.
            Assert.Equal(DTVStandard.ATSC, mp.OutputSW.Standard)
            Dim tb = Field(Of AtscOutputTables)(mp, "_pnlAtscOutTables")
            Assert.True(tb.Visible)
            tb.SystemType = AtscOutputTables.SystemTypes.Terrestrial
            tb.TransportStreamId = 9
            Click(tb.btnOK)
            Assert.Contains("TableOut", F.Flash(4))
        Finally
            m.Close()
            t.Dispose()
        End Try
        t = New DialogAnswerer("Yes", "OK")
        ' A new manager reads the virtual channel and the table panel's values back.
        Dim m2 = F.OpenManager()
        Try
            Dim mp2 As MuxPanel = Slot(m2, 4).MuxPanel
            mp2.SetSystem()
            ' Single throws unless the table holds exactly one channel.
            Dim ch = mp2.OutputSW.OutputStream.TVCT.Channels.Single
            ' Values from WriteInput: CH401, 401 plus 1000 is 1401, and channel 5.1.
            Assert.Equal({"CH401", "1401", "5.1"}, {ch.ShortName, CStr(ch.SourceId), ch.MajorChannelNumber & "." & ch.MinorChannelNumber})
            Dim tb2 = Field(Of AtscOutputTables)(mp2, "_pnlAtscOutTables")
            Assert.Equal({AtscOutputTables.SystemTypes.Terrestrial, 9}, {tb2.SystemType, CInt(tb2.TransportStreamId)})
        Finally
            m2.Close()
            t.Dispose()
        End Try
    End Sub
End Class
