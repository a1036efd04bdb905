' Tests drive the manager's graphic slot panels against a frame process started on free loopback
' ports, whose menu files on disk hold the board variables. PanelsStandIn writes variables into
' both menu copies with SetVar, opens the manager on a single slot with OpenSlot, and reads back
' what a panel wrote with LiveValue. PanelAccess reaches private handlers and designer controls by
' reflection, so a test can act as a click or an edit would. Each test class shares one fixture
' through xUnit's IClassFixture, so variables one test sets stay in place for later tests of the
' class. The T2, bar, map, chart and tilt tests build their controls with no frame at all.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports MyClasses

''' <summary>
''' A frame stand-in on free loopback ports (with "b": STA/10, HCT/4 ... in slots 0-7), whose live menu
''' files get the variables the graphic panels read, and a frame manager opened on it as the program does.
''' </summary>
Public Class PanelsStandIn
    Implements IDisposable

    ''' <summary>
    ''' Each port is picked by FreePort when the fixture is built. The same EMP port is given to the
    ''' frame process, to the liveness check and to the GraphicMainframe that OpenSlot builds, so
    ''' all three meet on it.
    ''' </summary>
    Public ReadOnly FtpPort As Integer = StandInFrameFixture.FreePort(), TelnetPort As Integer = StandInFrameFixture.FreePort(), SnmpPort As Integer = StandInFrameFixture.FreePort(), EmpPort As Integer = StandInFrameFixture.FreePort()
    ''' <summary>
    ''' The GUID in N format (32 hex digits, no hyphens) gives each fixture its own folder, so two
    ''' fixtures never share menu files. Dispose removes the folder.
    ''' </summary>
    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "mivetro-modulator-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly _Process As Process

    Public Sub New(ByVal sample As String)
        ' The frame process serves Dir on the four ports. The sample argument is passed through
        ' unchanged; the subclasses below give "" or "b".
        _Process = StandIns.Start("frame", Dir, FtpPort, TelnetPort, SnmpPort, EmpPort, sample)
        Dim f As New Mainframe("127.0.0.1") With {.EmpPort = EmpPort}
        ' Polls up to 240 times, 500 ms apart (about two minutes), and stops at the first answer
        ' over EMP. The constructor returns whether or not the frame ever answered.
        For i As Integer = 1 To 240
            If f.IsAlive(True) Then Exit For
            Threading.Thread.Sleep(500)
        Next
    End Sub

    ''' <summary>Sets a variable of a slot's menu file (live and saved copy), adding it when missing.</summary>
    Public Sub SetVar(ByVal slot As Integer, ByVal name As String, ByVal type As String, ByVal props As String, ByVal value As String)
        ' Both the RAM copy and the flash copy get the same line, so the live and saved menus
        ' agree after every call.
        For Each d In {"tmp/user_ram/menu/Current", "user_flash/menu/Current"}
            Dim fp As String = Path.Combine(Dir, d, "slot" & slot & ".txt")
            ' A slot with no menu file makes ReadAllLines throw FileNotFoundException.
            Dim lines As List(Of String) = File.ReadAllLines(fp).ToList()
            ' A variable is matched on its third tab field, the name. Only the first matching line
            ' is replaced, and a name not found gives -1, which appends the line.
            Dim i As Integer = lines.FindIndex(Function(l) l.StartsWith("VAR" & vbTab) AndAlso l.Split(vbTab)(2) = name)
            ' Nine tab-separated fields with the value last, for example SetVar(0, "SFN En",
            ' "DISCRETE", "On|Off", "Off") gives VAR, Settings, SFN En, DISCRETE, an empty field,
            ' -1, an empty field, On|Off, Off.
            Dim line As String = String.Join(vbTab, {"VAR", "Settings", name, type, "", "-1", "", props, value})
            If i < 0 Then lines.Add(line) Else lines(i) = line
            ' The file is rewritten with LF endings and a trailing LF, whatever endings it had
            ' before.
            File.WriteAllText(fp, String.Join(vbLf, lines) & vbLf)
        Next
    End Sub

    ''' <summary>
    ''' Reads only the RAM copy, which is the one the panels write through the board. Field 8 is the
    ''' value field that SetVar writes last. First throws InvalidOperationException when no VAR line
    ''' carries the name.
    ''' </summary>
    Public Function LiveValue(ByVal slot As Integer, ByVal name As String) As String
        Return File.ReadAllLines(Path.Combine(Dir, "tmp/user_ram/menu/Current", "slot" & slot & ".txt")).Select(Function(l) l.Split(vbTab)).First(Function(f) f(0) = "VAR" AndAlso f(2) = name)(8)
    End Function

    ''' <summary>
    ''' The frame manager as the program opens it (graphic panels on), with the slot's panels built. The
    ''' other slots' menu files are away while it connects, so only this slot's board gets panels.
    ''' </summary>
    Public Function OpenSlot(ByVal slot As Integer, ByRef manager As frmManager) As SlotPanel
        ' Holds the original paths, so the Finally below can move every renamed file back.
        Dim away As New List(Of String)
        For Each d In {"tmp/user_ram/menu/Current", "user_flash/menu/Current"}
            ' The whole file name is compared, so for slot 1 the file slot10.txt is moved away too
            ' and only slot1.txt stays.
            For Each fl In Directory.GetFiles(Path.Combine(Dir, d), "slot*.txt").Where(Function(x) Path.GetFileName(x) <> "slot" & slot & ".txt")
                File.Move(fl, fl & ".away")
                away.Add(fl)
            Next
        Next
        ' The root user is set before the manager is built, because frmManager is constructed and
        ' shown while this user is logged.
        Common.LoggedUser = New EKSecurity.User With {.Username = "root", .Password = "root"}
        Dim gm As New GraphicMainframe(New Site(800), New NetAddress("127.0.0.1"), EmpPort, 22, FtpPort, 0, TelnetPort, SnmpPort, False, 3, True)
        manager = New frmManager(Nothing, gm, False)
        Try
            ' Show must return True. The menu files are restored whether it succeeds or throws.
            Assert.True(manager.Show())
        Finally
            ' Renaming the files back here puts the full frame on disk again, even when Show
            ' failed.
            away.ForEach(Sub(fl) File.Move(fl & ".away", fl))
        End Try
        ' The slot's tab is selected, as a click on it does.
        For Each t As MyControls.MyTabControl.MyTabPage In manager.TabControl.Items
            ' The title is compared together with a line break, so "Slot 1" does not also match
            ' the tab of "Slot 10".
            If t.Title.StartsWith("Slot " & slot & vbNewLine) Then manager.TabControl.SelectedItem = t
        Next
        ' Pumps the message queue, so the tab selection is handled before the slot panels are
        ' read.
        Application.DoEvents()
        ' SlotPanels can hold Nothing entries, which are skipped. First throws if no panel has
        ' this board location.
        Dim p As SlotPanel = manager.SlotPanels.First(Function(s) s IsNot Nothing AndAlso s.BoardLocation = slot)
        ' Connect(False) builds the panels when selecting the tab did not, so the caller always
        ' gets a connected slot.
        If p.GraphicPanel Is Nothing AndAlso p.PrecorrectorPanel Is Nothing Then p.Connect(False)
        Return p
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The frame process is stopped before its folder is deleted.
        StandIns.Stop(_Process)
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
    End Sub
End Class

Public Class ModulatorFrame
    Inherits PanelsStandIn
    Public Sub New()
        MyBase.New("")
    End Sub
End Class

Public Class StationFrame
    Inherits PanelsStandIn
    Public Sub New()
        MyBase.New("b")
    End Sub
End Class

Public Module PanelAccess
    ''' <summary>Calls a handler of a panel as its control's event would.</summary>
    Public Function Raise(ByVal o As Object, ByVal name As String, ParamArray args() As Object) As Object
        ' The method is looked up by name alone, so a handler name with overloads would throw
        ' AmbiguousMatchException. The arguments are passed as given, and the handler's return
        ' value is returned, as ReadXmlData's document is below.
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(o, args)
    End Function

    ''' <summary>A designer control of a panel (the field behind its WithEvents member).</summary>
    Public Function Ctl(ByVal o As Object, ByVal name As String) As Object
        ' Looks for a field named "_" plus the control name, ignoring case, so callers can write
        ' the control's name in any casing.
        Return o.GetType().GetField("_" & name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(o)
    End Function
End Module

Public Class ModulatorPanelsTests
    Implements IClassFixture(Of ModulatorFrame)

    ''' <summary>
    ''' The one fixture xUnit builds for the whole class; every test here shares its frame and its
    ''' menu files.
    ''' </summary>
    Private ReadOnly F As ModulatorFrame

    Public Sub New(fixture As ModulatorFrame)
        F = fixture
    End Sub

    <Fact>
    Public Sub Dtx2IRouterLinksAnOutputToAnInputAndReleasesIt()
        ' The router's output choices, written as the DISCRETE options of every input variable.
        Dim outs As String = "None|SFP Rx1|SFP Rx2|Int Rx1|Int Rx2|ASW"
        For Each n In {"SFP Tx1", "SFP Tx2", "Int Tx1", "Int Tx2", "ASW In1", "ASW In2", "ASW In3", "Mod LyA In", "Mod LyB In", "Mod LyC In", "Mod BTS In"}
            ' Only ASW In1 starts linked, to SFP Rx1; every other input starts at None.
            F.SetVar(0, n, "DISCRETE", outs, If(n = "ASW In1", "SFP Rx1", "None"))
        Next
        Dim m As frmManager = Nothing
        Dim p As DTX2IPanel = F.OpenSlot(0, m).GraphicPanel
        Try
            ' The panel draws the link it read from the board, SFP Rx1 into ASW In1.
            Assert.Equal("SFP Rx1", CType(Ctl(p, "AswIn1Port"), InputPort).ConnectionFrom)
            ' A click on an output, then on an input, links the two; the input's variable then
            ' holds the output's name.
            Raise(p, "OutputPort_PortClick", Ctl(p, "SfpRx2Port"))
            Raise(p, "InputPort_PortMouseClick", Ctl(p, "SfpTx1Port"))
            Assert.Equal("SFP Rx2", F.LiveValue(0, "SFP Tx1"))
            ' A click on an input that is already linked releases it, which writes None.
            Raise(p, "InputPort_PortMouseClick", Ctl(p, "AswIn1Port"))
            Assert.Equal("None", F.LiveValue(0, "ASW In1"))
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Dtx2T2WithDsp11GetsTheBaseLitePanelWhosePlpChoiceReachesTheBoard()
        ' PLP choices of the base and the lite profile: base 0 out of 0 to 2, lite 1 out of 0 to
        ' 3.
        F.SetVar(1, "BASE Select Id", "DISCRETE", "0|1|2", "0")
        F.SetVar(1, "LITE Select Id", "DISCRETE", "0|1|2|3", "1")
        Dim m As frmManager = Nothing
        Dim p As DTX2T2PanelRev11 = F.OpenSlot(1, m).GraphicPanel
        Try
            Assert.Equal("1", CType(Ctl(p, "cmbLitePlpId"), MyComboBox).SelectedItem)
            ' Only the selection changes here, with no Apply, and the live file still receives
            ' "2", the item at index 2.
            CType(Ctl(p, "cmbBasePlpId"), MyComboBox).SelectedIndex = 2
            Assert.Equal("2", F.LiveValue(1, "BASE Select Id"))
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PrecorrectionWritesReleasedSlidersResetsToFlatAndFollowsTheBoard()
        For i = 1 To 6
            ' K1 to K6 get 0.100 to 0.600. The invariant culture keeps the decimal point whatever
            ' culture the test runs in.
            F.SetVar(3, "K" & i, "CONTINUOUS", "-1;1;0.001;3", (0.1 * i).ToString("0.000", Globalization.CultureInfo.InvariantCulture))
            ' All six P variables start at -0.20 on the two-decimal scale.
            F.SetVar(3, "P" & i, "CONTINUOUS", "-1;1;0.01;2", "-0.20")
        Next
        Dim m As frmManager = Nothing
        Dim sp As SlotPanel = F.OpenSlot(3, m)
        Dim p As PrecorrectorPanel = sp.PrecorrectorPanel
        Try
            ' 0.300 shows as 300 on the slider, one step per thousandth.
            Assert.Equal(300, CType(Ctl(p, "tkbK3"), TrackBar).Value)
            CType(Ctl(p, "tkbK2"), TrackBar).Value = 450
            ' The value is written when the slider is released: 450 becomes "0.450".
            Raise(p, "K_MouseOrKeyUp")
            Assert.Equal("0.450", F.LiveValue(3, "K2"))
            ' Reset brings every P slider back to flat, which P6 shows as "0.00" with two
            ' decimals.
            Raise(p, "btnResetP_Click", Nothing, EventArgs.Empty)
            Assert.Equal("0.00", F.LiveValue(3, "P6"))
            F.SetVar(3, "K1", "CONTINUOUS", "-1;1;0.001;3", "-0.250")
            ' DownloadTextFile reads the board's menu file again and RefreshItems passes it on to
            ' the panel, so a change made on the frame side reaches the slider: -0.250 becomes
            ' -250.
            m.ParentMainframe.AssociatedFrame.Slots.Board(3).DownloadTextFile()
            sp.RefreshItems()
            Assert.Equal(-250, CType(Ctl(p, "tkbK1"), TrackBar).Value)
            ' Reset K with the sliders high and the scale zoomed in.
            For i = 1 To 6
                ' K1 to K6 get 0.520 to 0.620, all close to the top of the range.
                F.SetVar(3, "K" & i, "CONTINUOUS", "-1;1;0.001;3", (0.5 + 0.02 * i).ToString("0.000", Globalization.CultureInfo.InvariantCulture))
            Next
            m.ParentMainframe.AssociatedFrame.Slots.Board(3).DownloadTextFile()
            sp.RefreshItems()
            ' Index 0 of the scale combo box is the zoomed-in scale that the comment above refers
            ' to.
            CType(Ctl(p, "cmbScaleK"), ComboBox).SelectedIndex = 0
            Raise(p, "btnResetK_Click", Nothing, EventArgs.Empty)
            ' After Reset, K6 is back at flat as well: "0.000".
            Assert.Equal("0.000", F.LiveValue(3, "K6"))
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UcmLinkedSlidersStepFromFlatAfterAReset()
        ' This test builds a manager that is never shown, so no slot is connected. The
        ' UcmPrecorrector gets its SlotPanel through a private field set by reflection.
        Dim gm As New GraphicMainframe(New Site(800), New NetAddress("127.0.0.1"), F.EmpPort, 22, F.FtpPort, 0, F.TelnetPort, F.SnmpPort, False, 3, True)
        Dim m As New frmManager(Nothing, gm, False)
        Dim u As New UcmPrecorrector
        Dim all As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        u.GetType().GetField("_ParentSlotPanel", all).SetValue(u, New SlotPanel(m, 3))
        Try
            ' G and P sliders 1 and 2 linked; the first moved, Reset clicked, the first moved again.
            For Each g In {"G", "P"}
                ' Three sliders per group, from -1000 to 1000, each tagged with its index.
                Dim bars() As CustomTrackBar = Enumerable.Range(0, 3).Select(Function(i) New CustomTrackBar With {.Minimum = -1000, .Maximum = 1000, .Tag = i}).ToArray()
                u.GetType().GetField("tkb" & g, all).SetValue(u, bars)
                u.GetType().GetField(g & "changed", all).SetValue(u, New Boolean(2) {})
                u.GetType().GetField("OldValue" & g, all).SetValue(u, New Integer(2) {})
                ' Sliders 0 and 1 are linked; slider 2 is not.
                u.GetType().GetField("manuallyChecked" & g, all).SetValue(u, New Boolean() {True, True, False})
                u.GetType().GetField(g & "VarNames", all).SetValue(u, {g & "1", g & "2", g & "3"})
                For Each b In bars
                    Dim ev As EventInfo = GetType(CustomTrackBar).GetEvent("ValueChanged")
                    ' The handlers are attached by hand, because these sliders never went through
                    ' the designer.
                    ev.AddEventHandler(b, [Delegate].CreateDelegate(ev.EventHandlerType, u, u.GetType().GetMethod("tkb" & g & "_ValueChanged", all)))
                Next
                bars(0).Value = 100
                ' Moving the first linked slider to 100 moves the second one to 100 as well.
                Assert.Equal(100, bars(1).Value)
                ' The DialogAnswerer answers the dialog that Reset raises.
                Using answers As New DialogAnswerer
                    Raise(u, If(g = "G", "btnResetK_Click", "btnResetP_Click"), Nothing, EventArgs.Empty)
                End Using
                Assert.Equal(0, bars(1).Value)
                bars(0).Value = 20
                ' After the reset the linked slider steps from 0: the +20 that slider 0 moved
                ' gives 20, not a value worked out from the old 100.
                Assert.Equal(20, bars(1).Value)
            Next
        Finally
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EncoderInputsMuteAndEnablesAreWrittenToTheBoard()
        ' The input choices, written as the DISCRETE options of each routing variable.
        Dim ins As String = "None|SFP 1 In|SFP 2 In|INT 1 In|INT 2 In|Enc1 Out|Enc2 Out|Mux Out"
        For Each n In {"SFP1", "SFP2", "INT Out", "Mpx Main In"}
            F.SetVar(4, n, "DISCRETE", ins, "None")
        Next
        For Each n In {"1", "2"}
            F.SetVar(4, "Audio " & n & " Lev L", "TEXT", "", "-12.5 dB")
            F.SetVar(4, "Audio " & n & " Lev R", "TEXT", "", "-20.0 dB")
            F.SetVar(4, "Video " & n, "DISCRETE", "Enabled|Disabled", "Enabled")
            F.SetVar(4, "Audio " & n, "DISCRETE", "Enabled|Disabled", "Enabled")
            F.SetVar(4, "Video " & n & " In", "DISCRETE", "SFP3|SFP4|Test HD|Test SD", "SFP3")
            F.SetVar(4, "Audio " & n & " In", "DISCRETE", "SDI|Analog1|Analog2|AES3 " & n & "|Test|Mute", "SDI")
        Next
        Dim m As frmManager = Nothing
        Dim p As ENRPanel = F.OpenSlot(4, m).GraphicPanel
        Try
            ' Checking a radio button writes its input at once: Test HD for Video 1 In.
            CType(Ctl(p, "rdbVideoTestHdEnc1"), RadioButton).Checked = True
            Assert.Equal("Test HD", F.LiveValue(4, "Video 1 In"))
            ' The mute button writes Mute as the audio input.
            Raise(p, "sbnMuteEnc1_Click", Nothing, EventArgs.Empty)
            Assert.Equal("Mute", F.LiveValue(4, "Audio 1 In"))
            ' The enable button toggles Video 1 from Enabled to Disabled.
            Raise(p, "sbnVideo1Enable_Click", Nothing, EventArgs.Empty)
            Assert.Equal("Disabled", F.LiveValue(4, "Video 1"))
            ' A level without its unit still leaves the radios working.
            F.SetVar(4, "Audio 1 Lev L", "TEXT", "", "-12.5")
            m.ParentMainframe.AssociatedFrame.Slots.Board(4).DownloadTextFile()
            ' The timer's tick handler is run by hand before SetSystem reads the board again.
            Raise(p, "tmrCancelDoingSet_Tick", Nothing, EventArgs.Empty)
            ' Record.Exception catches anything SetSystem throws, so the test still reaches the
            ' radio check that follows.
            Record.Exception(Sub() p.SetSystem())
            CType(Ctl(p, "rdbSfp4Enc1"), RadioButton).Checked = True
            ' The radio still writes after the unitless level was read: SFP4.
            Assert.Equal("SFP4", F.LiveValue(4, "Video 1 In"))
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Gps8ShowsSatellitesAndVersionsAndAnOutputClickFixesTheReference()
        F.SetVar(5, "Ref", "DISCRETE", "Auto|GPS|Ext", "Auto")
        F.SetVar(5, "VCXO", "TEXT", "", "12.5")
        For i = 1 To 8
            F.SetVar(5, "State " & i, "STATUS", "", "Ok")
        Next
        ' For Each over a string walks its characters, A to O, and gives 15 satellite variables.
        For Each c In "ABCDEFGHIJKLMNO"
            ' Only satellite C carries data; every other satellite shows "---".
            F.SetVar(5, "Info Sat " & c, "TEXT", "", If(c = "C"c, "9,40,165,33", "---"))
        Next
        Dim m As frmManager = Nothing
        Dim p As GPS8Panel = F.OpenSlot(5, m).GraphicPanel
        Try
            Assert.Equal("10.11", CType(Ctl(p, "lblDSP"), Label).Text)
            ' The label shows the first comma-separated field of C's data, 9.
            Assert.Equal("Sat 9", CType(Ctl(p, "lblSatC"), Label).Text)
            ' A click on the Ext output port fixes the reference source to Ext.
            Raise(p, "OutputPort_PortClick", Ctl(p, "ExtOutputPort"))
            Assert.Equal("Ext", F.LiveValue(5, "Ref"))
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub T2FrameDurationMaxBitrateAndL1PreRecordFollowTheSettings()
        ' The panel is built and never shown, with only the base profile enabled.
        Dim t2 As New T2SettingsPanel With {.BaseEnabled = True, .LiteEnabled = False}
        Dim b As L1PreAndPlpPanel = t2.BaseT2SettingsPanel
        ' Empty L1-pre and PLP data put the panel at its default values.
        b.SetPanel(New Byte() {}, New Byte() {})
        ' Automatic is turned off, so the values chosen below stay as set.
        b.Automatic = False
        CType(Ctl(b, "cmbBandwidth"), ComboBox).SelectedItem = "8 MHz"
        CType(Ctl(b, "cmbFftMode"), ComboBox).SelectedItem = "16k"
        CType(Ctl(b, "cmbGuardInterval"), ComboBox).SelectedItem = "1/16"
        CType(Ctl(b, "nudDataSymbolsPerFrame"), NumericUpDown).Value = 41
        ' (41 + 1) symbols of 16384 * 17/16 samples plus 2048, at 7/64 µs a sample
        Assert.Equal(0.080192, b.T2FrameDuration, 6)
        b(1).PlpEnabled = True
        CType(Ctl(b(1), "cmbFecType"), ComboBox).SelectedItem = "64k"
        CType(Ctl(b(1), "cmbCodeRate"), ComboBox).SelectedItem = "3/4"
        CType(Ctl(b(1), "nudFecBlocks"), NumericUpDown).Value = 10
        ' Works out each PLP's maximum bitrate from its FEC blocks and the frame duration.
        t2.CalculatePlpMaxBitrates()
        ' 48408 information bits a 64k 3/4 FEC block
        Assert.Equal(48408 * 10 / 0.080192 / 1000000, t2(1).MaxBitrate, 6)
        Dim data() As Byte = b.GetData()
        ' GetData leaves the panel unchanged: IsChanged is False right after it.
        Assert.False(b.IsChanged)
        Dim other As New T2SettingsPanel With {.BaseEnabled = True, .LiteEnabled = False}
        ' The first 32 bytes are the L1-pre data and the rest is the PLP data. A second panel
        ' loaded with them gives back the same bytes.
        other.BaseT2SettingsPanel.SetPanel(data.Take(32).ToArray(), data.Skip(32).ToArray())
        Assert.Equal(data, other.BaseT2SettingsPanel.GetData())
        CType(Ctl(b, "nudCellId"), NumericUpDown).Value = 77
        ' Editing one field after GetData marks the panel as changed.
        Assert.True(b.IsChanged)
        ' Shown, the panel follows the bandwidth: the same 41 symbols at 6 MHz take 8/6 as long.
        Raise(b, "T2SettingsPanel_Load", Nothing, EventArgs.Empty)
        CType(Ctl(b, "cmbBandwidth"), ComboBox).SelectedItem = "6 MHz"
        ' 0.080192 × 8 / 6 is about 0.106923 s.
        Assert.Equal(0.080192 * 8 / 6, b.T2FrameDuration, 6)
    End Sub

    <Fact>
    Public Sub T2AutomaticPlpKeepsItsBitrateAcrossAGuardIntervalChange()
        Dim t2 As New T2SettingsPanel With {.BaseEnabled = True, .LiteEnabled = False}
        Dim b As L1PreAndPlpPanel = t2.BaseT2SettingsPanel
        ' The lite panel is set as well, even though lite is disabled.
        t2.LiteT2SettingsPanel.SetPanel(New Byte() {}, New Byte() {})
        b.SetPanel(New Byte() {}, New Byte() {})
        Raise(b, "T2SettingsPanel_Load", Nothing, EventArgs.Empty)
        ' PLP 1 asks for 10 Mb/s.
        CType(Ctl(b(1), "nudBitrate"), NumericUpDown).Value = 10
        ' 1/8 lengthens the frame (41 to 122 symbols): the PLP's FEC blocks follow the new frame.
        CType(Ctl(b, "cmbGuardInterval"), ComboBox).SelectedItem = "1/8"
        ' Zero decimals: after the change the maximum bitrate still rounds to 10.
        Assert.Equal(10.0, t2(1).MaxBitrate, 0)
    End Sub

    <Fact>
    Public Sub T2L1PreIdsAndSubslicesAbove255ReadBack()
        Dim b As L1PreAndPlpPanel = New T2SettingsPanel With {.BaseEnabled = True, .LiteEnabled = False}.BaseT2SettingsPanel
        b.SetPanel(New Byte() {}, New Byte() {})
        ' 4660, 43981 and 65535 are 0x1234, 0xABCD and 0xFFFF, and 1000 is 0x3E8, so both bytes of
        ' each value must survive the round trip.
        CType(Ctl(b, "nudCellId"), NumericUpDown).Value = 4660
        CType(Ctl(b, "nudNetworkId"), NumericUpDown).Value = 43981
        CType(Ctl(b, "nudT2SystemId"), NumericUpDown).Value = 65535
        CType(Ctl(b, "nudSubslicesPerFrame"), NumericUpDown).Value = 1000
        Dim data() As Byte = b.GetData()
        ' The panel's own data is loaded back into the same panel.
        b.SetPanel(data.Take(32).ToArray(), data.Skip(32).ToArray())
        Assert.Equal(4660D, CType(Ctl(b, "nudCellId"), NumericUpDown).Value)
        Assert.Equal(43981D, CType(Ctl(b, "nudNetworkId"), NumericUpDown).Value)
        Assert.Equal(65535D, CType(Ctl(b, "nudT2SystemId"), NumericUpDown).Value)
        Assert.Equal(1000D, CType(Ctl(b, "nudSubslicesPerFrame"), NumericUpDown).Value)
    End Sub

    <Fact>
    Public Sub T2PanelSetWithoutL1PreDataReportsNoChange()
        Dim t2 As New T2SettingsPanel With {.BaseEnabled = True, .LiteEnabled = False}
        t2.BaseT2SettingsPanel.SetPanel(New Byte() {}, New Byte() {})
        ' Empty data sets the defaults without counting them as a change.
        Assert.False(t2.BaseT2SettingsPanel.IsChanged)
    End Sub

    <Fact>
    Public Sub T2PanelSetWithShortPlpDataReportsAChange()
        Dim b As L1PreAndPlpPanel = New T2SettingsPanel With {.BaseEnabled = True, .LiteEnabled = False}.BaseT2SettingsPanel
        b.SetPanel(New Byte() {}, New Byte() {})
        Dim data() As Byte = b.GetData()
        ' The six PLP records without the 64 bytes after them
        b.SetPanel(data.Take(32).ToArray(), data.Skip(32).Take(192).ToArray())
        Assert.True(b.IsChanged)
    End Sub

    <Fact>
    Public Sub LitePlpClearedFrom256QamGetsItsStoredCodeRateBack()
        Dim l As L1PreAndPlpPanel = New T2SettingsPanel With {.BaseEnabled = True, .LiteEnabled = True}.LiteT2SettingsPanel
        l.SetPanel(New Byte() {}, New Byte() {})
        l.Automatic = False
        Dim rate As ComboBox = Ctl(l(1), "cmbCodeRate"), constellation As ComboBox = Ctl(l(1), "cmbConstellation")
        ' The lite PLP's default code rate.
        Assert.Equal("3/4", rate.SelectedItem)
        Using answers As New DialogAnswerer
            rate.SelectedItem = "3/5"
            ' 3/5 is chosen, and then 256QAM.
            constellation.SelectedItem = "256QAM"
            l.CancelPlpChanges()
            ' Clear Changes brings back QPSK and the stored 3/4, not the 3/5 chosen before.
            Assert.Equal("QPSK", constellation.SelectedItem)
            Assert.Equal("3/4", rate.SelectedItem)
            ' The restore shows no message box.
            Assert.Empty(answers.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub T2PlpIdLeftWithoutItsDuplicateIsNoLongerMarked()
        Dim b As L1PreAndPlpPanel = New T2SettingsPanel With {.BaseEnabled = True, .LiteEnabled = False}.BaseT2SettingsPanel
        b.SetPanel(New Byte() {}, New Byte() {})
        ' PLP 2 enabled with PLP 1's ID, then disabled again (clicks on its title)
        Raise(b(2), "pnlTop_MouseClick", Nothing, Nothing)
        CType(Ctl(b(2), "nudID"), NumericUpDown).Value = 1
        ' Two enabled PLPs with ID 1 make the IDs fail the check.
        Assert.False(b.ArePlpIdsOk)
        Raise(b(2), "pnlTop_MouseClick", Nothing, Nothing)
        Assert.True(b.ArePlpIdsOk)
        ' The same pair undone by Clear Changes
        Raise(b(2), "pnlTop_MouseClick", Nothing, Nothing)
        Assert.False(b.ArePlpIdsOk)
        b.CancelPlpChanges()
        ' CancelPlpChanges undoes the enable as well, so the check passes again.
        Assert.True(b.ArePlpIdsOk)
    End Sub

    <Fact>
    Public Sub Dtx2IModulatorSetPanelWritesTheAppliedValue()
        Dim m As frmManager = Nothing
        Dim p As DTX2IPanel = F.OpenSlot(0, m).GraphicPanel
        Try
            ' The Modulator button opens its sub-menu panel, found below by that title.
            Raise(p, "sbtModulator_Click", Nothing, EventArgs.Empty)
            Dim s As SubMenuGraphPanel = p.SubMenuGraphPanels("Modulator")
            ' Each sub-menu item keeps its editor in a field that Ctl finds by the control's type
            ' name, here ComboBox.
            CType(Ctl(s.Items.First(Function(i) i.VarName = "SFN En"), "ComboBox"), ComboBox).SelectedItem = "Off"
            ' Apply writes the edited value to the board.
            Raise(s, "btnApply_Click", Nothing, EventArgs.Empty)
            Assert.Equal("Off", F.LiveValue(0, "SFN En"))
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Dtx2TSfnSetPanelTurnsApplyOffAfterASetAndFollowsTheFrameAgain()
        Dim m As frmManager = Nothing
        ' Slot 2's variables come from the sample, since this test writes none.
        Dim sp As SlotPanel = F.OpenSlot(2, m)
        Dim p As DTX2TPanel = sp.GraphicPanel
        Try
            Raise(p, "sbtSFN_Click", Nothing, EventArgs.Empty)
            Dim s As SubMenuGraphPanel = p.SubMenuGraphPanels("SFN")
            Dim ofs As NumericUpDown = Ctl(s.Items.First(Function(i) i.VarName = "Ofs"), "NumericUpDown")
            ' The value is edited in the sub-menu's numeric box.
            ofs.Value = 77.7D
            Raise(s, "btnApply_Click", Nothing, EventArgs.Empty)
            ' A successful set turns Apply off.
            Assert.False(s.btnApply.Enabled)
            ' The frame changes the value and narrows its range: the panel shows the new value, and a
            ' value the frame refuses leaves Apply on.
            F.SetVar(2, "Ofs", "CONTINUOUS", "-100;100;0.1;1", "88.8")
            ' GetBoard with the slot's location gives the board whose menu file is read again.
            m.ParentMainframe.AssociatedFrame.GetBoard(sp.BoardLocation).DownloadTextFile()
            sp.RefreshItems()
            ' The panel shows the frame's new value, and Apply stays off.
            Assert.Equal(88.8D, ofs.Value)
            Assert.False(s.btnApply.Enabled)
            ' 500 lies outside -100 to 100.
            ofs.Value = 500D
            Raise(s, "btnApply_Click", Nothing, EventArgs.Empty)
            Assert.True(s.btnApply.Enabled)
            ' The frame keeps 88.8.
            Assert.Equal("88.8", F.LiveValue(2, "Ofs"))
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UsedCellsBarFillsOnlyTheUsedShare()
        ' A bar 106 pixels wide at 25 of 100, painted into a bitmap of the same size.
        Using bar As New ProgressBarTextBox With {.Size = New Drawing.Size(106, 20), .MaxValue = 100, .Value = 25}, bm As New Drawing.Bitmap(106, 20), g As Drawing.Graphics = Drawing.Graphics.FromImage(bm)
            ' OnPaint is raised with the bitmap's Graphics, so the painted pixels can be read
            ' back.
            Raise(bar, "OnPaint", New PaintEventArgs(g, bar.ClientRectangle))
            ' x = 10 lies within the used quarter, about the first 26 pixels.
            Assert.Equal(bar.OnRangeSegmentColor.ToArgb(), bm.GetPixel(10, 3).ToArgb())
            ' x = 90 lies beyond the used share.
            Assert.NotEqual(bar.OnRangeSegmentColor.ToArgb(), bm.GetPixel(90, 3).ToArgb())
        End Using
    End Sub
End Class

Public Class StationPanelsTests
    Implements IClassFixture(Of StationFrame)

    ''' <summary>
    ''' The shared fixture, with the "b" board set.
    ''' </summary>
    Private ReadOnly F As StationFrame

    Public Sub New(fixture As StationFrame)
        F = fixture
    End Sub

    <Fact>
    Public Sub Sta10ReadsTheIpSwitchConfigurationFromTheFrameAndResetsStatistics()
        Directory.CreateDirectory(Path.Combine(F.Dir, "dev"))
        ' A one-port configuration placed in the frame's dev folder as slot0_7, the file the read
        ' should find.
        File.WriteAllText(Path.Combine(F.Dir, "dev", "slot0_7"), "<?xml version=""1.0""?><Config><Port Index=""6""><VLAN mode=""access"" VID=""10"" PCP=""0""/></Port></Config>")
        Dim m As frmManager = Nothing
        Dim p As Sta10Panel = F.OpenSlot(0, m).GraphicPanel
        Try
            ' The frame answers over EMP, so the read runs spiflash through EMP's EXEC.
            Assert.True(m.ParentMainframe.AssociatedFrame.IsAlive(True))
            ' The private read returns the parsed XmlDocument.
            Dim x As Xml.XmlDocument = Raise(p, "ReadXmlData")
            Assert.Equal("Config", x.DocumentElement.Name)
            ' No MesConfig copy is left in the frame's tmp folder after the read.
            Assert.False(File.Exists(Path.Combine(F.Dir, "tmp", "MesConfig_slot0.xml")))
            Raise(p, "btnResetStatistics_Click", Nothing, EventArgs.Empty)
            ' Reset Statistics writes Yes to the board.
            Assert.Equal("Yes", F.LiveValue(0, "Reset Stat"))
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Hct4TakesNmeaOverLoopbackMulticastAndPlacesTheRemoteOnTheMap()
        ' The panel's settings live under the app data folder, one folder per frame address and
        ' slot.
        Dim ini As String = Path.Combine(GetAppDataFolder(), "127.0.0.1", "Slot2")
        Directory.CreateDirectory(ini)
        File.WriteAllText(Path.Combine(ini, "HCT.ini"), "Zoom=64" & vbCrLf & "CenterLat=45.3" & vbCrLf & "CenterLon=9.2" & vbCrLf & "NmeaPort=10110" & vbCrLf & "NmeaGroup=239.1.2.3" & vbCrLf & "Nmea=True" & vbCrLf)
        For Each v In {"Mode=GPS", "Local Lat=4515.0000", "Local Lat NS=N", "Local Long=00910.0000", "Local Long WE=E", "Remote Lat=4530.0000", "Remote Lat NS=N", "Remote Long=00930.0000", "Remote Long WE=E", "Slot Rx=Slot 5", "Slot Demod=Slot 6", "Speed Max=6.0"}
            ' Each entry is split on "=": part 0 is the name and part 1 is the value.
            F.SetVar(2, v.Split("="c)(0), "TEXT", "", v.Split("="c)(1))
        Next
        Dim m As frmManager = Nothing
        Dim p As HCT4Panel = F.OpenSlot(2, m).GraphicPanel
        Try
            p.SetSystem()
            Using u As New Net.Sockets.UdpClient()
                ' The loopback interface and a TTL of 0 keep the datagrams on this machine.
                u.Client.SetSocketOption(Net.Sockets.SocketOptionLevel.IP, Net.Sockets.SocketOptionName.MulticastInterface, Net.IPAddress.Loopback.GetAddressBytes())
                u.Client.SetSocketOption(Net.Sockets.SocketOptionLevel.IP, Net.Sockets.SocketOptionName.MulticastTimeToLive, 0)
                ' An NMEA checksum: the XOR of every character between "$" and "*", written as two
                ' hex digits and followed by CR LF.
                Dim cs As Func(Of String, String) = Function(s) "$" & s & "*" & s.Aggregate(0, Function(a, c) a Xor AscW(c)).ToString("X2") & vbCrLf
                Dim msg() As Byte = Text.Encoding.ASCII.GetBytes(cs("PKNID,1,U12") & cs("GPGGA,123519,4520.000,N,00920.000,E,1,08,0.9,545.4,M,46.9,M,,"))
                ' Sends up to 20 times, 100 ms apart, and stops as soon as entry 12 appears in
                ' OtherPoints. DoEvents lets the panel handle what has arrived between tries.
                For i = 1 To 20
                    If p.GisControl.OtherPoints.Item(12) IsNot Nothing Then Exit For
                    u.Send(msg, msg.Length, New Net.IPEndPoint(Net.IPAddress.Parse("239.1.2.3"), 10110))
                    Application.DoEvents()
                    Threading.Thread.Sleep(100)
                Next
            End Using
            Assert.NotNull(p.GisControl.OtherPoints.Item(12))
            ' The pointer is moved to the centre of the map, the place that Place Remote Here then
            ' uses.
            Raise(p.GisControl, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, p.GisControl.Width \ 2, p.GisControl.Height \ 2, 0))
            Raise(p, "tsmiPlaceRemoteHere_Click", Nothing, EventArgs.Empty)
            ' The map centre lies at latitude 45.3, so the degrees part of the written latitude is
            ' 45.
            Assert.StartsWith("45", F.LiveValue(2, "Remote Lat"))
            Assert.Equal("N", F.LiveValue(2, "Remote Lat NS"))
        Finally
            ' ClosingParent runs before the manager closes; the settings folder is removed last.
            p.ClosingParent()
            m.Close()
            Directory.Delete(Path.Combine(GetAppDataFolder(), "127.0.0.1", "Slot2"), True)
        End Try
    End Sub

    <Fact>
    Public Sub AutoPanAndZoomBringsBothUnitsIntoView()
        Using map As New GisControl With {.Size = New Drawing.Size(300, 200), .UseMercatorProjection = True}
            ' Both units use the same 8 by 8 icon.
            Dim icon As New HctPointImage(New Drawing.Bitmap(8, 8), True)
            map.LocPoint = New WayPoint(icon)
            map.RemPoint = New WayPoint(icon)
            ' SetLatLon takes latitude first, while GisPointToPixelCoord takes longitude first.
            map.LocPoint.SetLatLon(45.2, 7.6)
            map.RemPoint.SetLatLon(45.9, 9.1)
            map.PerformAutoPanAndZoom()
            Assert.True(map.ClientRectangle.Contains(map.GisPointToPixelCoord(7.6, 45.2)))
            Assert.True(map.ClientRectangle.Contains(map.GisPointToPixelCoord(9.1, 45.9)))
            ' the local unit stays at the centre
            Dim centre As EGIS.ShapeFileLib.PointD = map.PixelCoordToGisPoint(150, 100)
            Assert.Equal(7.6, centre.X, 2)
            Assert.Equal(45.2, centre.Y, 1)
        End Using
    End Sub

    <Fact>
    Public Sub Hct4ChartShadesFromTheThresholdItIsGiven()
        Using chart As New ChartItem
            chart.LevelThreshold = -60
            ' Entry 1 of the level pane's graphic objects sits at the threshold.
            Assert.Equal(-60, chart.MasterPane.PaneList("Level [dBm]").GraphObjList(1).Location.Y)
        End Using
    End Sub

    <Fact>
    Public Sub Hct4TiltNeedleEndsOnTheAngleItIsGiven()
        Using tilt As New TiltControl
            ' The antenna markers are set before the angle.
            tilt.SetAntennaMarkerSet()
            tilt.Angle = 40
            ' BufferTime \ 50 uses integer division; the buffer tick handler is run that many
            ' times, by hand.
            For i = 1 To tilt.BufferTime \ 50
                Raise(tilt, "tmrBuffer_Tick", Nothing, EventArgs.Empty)
            Next
            ' After the buffered ticks the needle rests on 40.
            Assert.Equal(40, tilt.Angle)
        End Using
    End Sub
End Class
