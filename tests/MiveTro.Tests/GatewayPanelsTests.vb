' GatewayFrame starts a frame process in its own temporary directory, waits until the frame
' answers over EMP, and deletes the menu files of every slot the test does not keep. SetVariables
' then adds router and settings variables to a kept slot's live menu file before the panel is
' opened. OpenPanel builds the manager form as the program does and returns the slot's graphic
' panel, and Value reads a variable back from the frame's board. Each test drives the panel with
' mouse events and checks what reached the board. The frame sits in a Using and the manager is
' closed in Finally, so the form is gone before Dispose stops the process and deletes the
' directory.
Imports System.IO
Imports System.Windows.Forms
Imports MyClasses

''' <summary>
''' A frame stand-in (EMP on) that holds only the boards of the gateway panels: slots 6-9 (UNM/3, UNM/4,
''' GTW/2, GTW/10) of the sample frame, or with <c>b</c> slots 1 and 7 (SFP/4, SFN). The router variables
''' the panels name after their ports are test data added to the live menu files.
''' </summary>
Public Class GatewayFrame
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run before the constructor body, so all four ports are chosen before the
    ''' process is started with them.
    ''' </summary>
    Public ReadOnly FtpPort As Integer = StandInFrameFixture.FreePort(), TelnetPort As Integer = StandInFrameFixture.FreePort(), SnmpPort As Integer = StandInFrameFixture.FreePort(), EmpPort As Integer = StandInFrameFixture.FreePort()
    ''' <summary>
    ''' The "N" format gives a GUID with no hyphens, so each instance gets its own directory and
    ''' tests never share menu files.
    ''' </summary>
    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "mivetro-gateway-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly _Process As Process

    ''' <summary>
    ''' b adds the "b" argument to the start call, which picks the other board set. keep lists the
    ''' slot numbers whose menu files survive. Any slot from 0 to 9 that is not listed loses them.
    ''' </summary>
    Public Sub New(ByVal b As Boolean, ByVal keep As Integer())
        _Process = StandIns.Start("frame", Dir, FtpPort, TelnetPort, SnmpPort, EmpPort, If(b, "b", ""))
        Dim f As New Mainframe("127.0.0.1") With {.EmpPort = EmpPort, .UseEmp = True}
        ' The loop polls up to 240 times at 500 ms, so it waits at most about two minutes. On a
        ' timeout it simply falls through without failing, and the later steps are what notice a
        ' dead frame.
        For i As Integer = 1 To 240
            If f.IsAlive(True) Then Exit For
            Threading.Thread.Sleep(500)
        Next
        ' Each slot's file is removed from both the user_ram and the user_flash menu trees, so the
        ' slot has no menu in either place. File.Delete does not throw when the file is already
        ' absent.
        For n As Integer = 0 To 9
            If Not keep.Contains(n) Then
                File.Delete(Path.Combine(Dir, "tmp", "user_ram", "menu", "Current", "slot" & n & ".txt"))
                File.Delete(Path.Combine(Dir, "user_flash", "menu", "Current", "slot" & n & ".txt"))
            End If
        Next
    End Sub

    ''' <summary>Adds (or replaces) variables in a slot's live menu file.</summary>
    Public Sub SetVariables(ByVal slot As Integer, ByVal lines As IEnumerable(Of String))
        ' The file is the same user_ram path the constructor leaves in place for kept slots, so
        ' slot must be one of the kept slots.
        Dim file As String = Path.Combine(Dir, "tmp", "user_ram", "menu", "Current", "slot" & slot & ".txt")
        ' The name is the third tab-separated field, which is where Var puts it.
        Dim names = lines.Select(Function(l) l.Split(ControlChars.Tab)(2)).ToList
        ' Existing VAR lines with one of the new names are dropped, and every other line keeps its
        ' order. For example, a VAR line for "SFP Tx1" already in the file is replaced rather than
        ' duplicated.
        Dim kept = IO.File.ReadAllLines(file).Where(Function(l) Not (l.StartsWith("VAR") AndAlso names.Contains(l.Split(ControlChars.Tab)(2))))
        ' The new lines go at the end of the file.
        IO.File.WriteAllLines(file, kept.Concat(lines))
    End Sub

    ''' <summary>
    ''' Builds one nine-field, tab-separated VAR record in the order VAR, path, name, type, empty,
    ''' "-1", empty, props, value. props carries, for example, the pipe-separated choices of a
    ''' DISCRETE variable or the "0;100;0.001;3" text of a CONTINUOUS one.
    ''' </summary>
    Public Shared Function Var(ByVal path As String, ByVal name As String, ByVal type As String, ByVal props As String, ByVal value As String) As String
        Return String.Join(vbTab, {"VAR", path, name, type, "", "-1", "", props, value})
    End Function

    ''' <summary>Opens the frame manager as the program does (graphic panels, not Debug mode) and returns the slot's graphic panel.</summary>
    Public Function OpenPanel(ByVal slot As Integer, ByRef manager As frmManager) As GraphicPanel
        ' LoggedUser is shared state that the manager reads, so it is set before the manager is
        ' built.
        Common.LoggedUser = New EKSecurity.User With {.Username = "root", .Password = "root"}
        Dim gm As New GraphicMainframe(New Site(800), New NetAddress("127.0.0.1"), EmpPort, 22, FtpPort, 0, TelnetPort, SnmpPort, False, 3, True)
        ' The frame object inside the GraphicMainframe must also use EMP, or it would not reach
        ' the process on EmpPort.
        gm.AssociatedFrame.UseEmp = True
        manager = New frmManager(Nothing, gm, False)
        ' Show returns False when the manager cannot come up, and the test stops here in that
        ' case.
        Assert.True(manager.Show())
        ' SlotPanels may hold Nothing entries, so those are skipped. First throws when no panel
        ' has the slot's location.
        Dim sp As SlotPanel = manager.SlotPanels.First(Function(p) p IsNot Nothing AndAlso p.BoardLocation = slot)
        ' The user opens the slot's tab, which shows its panel.
        manager.TabControl.SelectedItem = manager.TabControl.Items.First(Function(t) t.Title.StartsWith("Slot " & slot))
        ' Pumps the message loop so that selecting the tab takes effect before the private field
        ' is read.
        Application.DoEvents()
        ' The panel sits in a private field and comes back as Object. It converts implicitly to
        ' GraphicPanel, and callers assign it to the concrete panel type they expect.
        Return GetType(SlotPanel).GetField("_GraphicPanel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(sp)
    End Function

    Public Function Value(ByVal manager As frmManager, ByVal slot As Integer, ByVal name As String) As String
        ' Reads through the manager's own frame, so it shows what the panel's actions wrote to the
        ' board.
        Return manager.ParentMainframe.AssociatedFrame.GetBoard(slot).Variables(name).Get(False)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The process is stopped first, so it is no longer running when its directory is deleted.
        StandIns.Stop(_Process)
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
    End Sub
End Class

''' <summary>
''' Each test builds its own frame with only the slot it needs, so tests do not see each other's
''' variables.
''' </summary>
Public Class GatewayPanelsTests

    ''' <summary>A user's mouse on a control: the control's own handlers run, as for a real event.</summary>
    Private Shared Sub Mouse(ByVal c As Control, ByVal what As String, ByVal x As Integer, ByVal y As Integer)
        ' Calls the protected handler (OnMouseClick, OnMouseMove, OnMouseUp) by reflection with a
        ' single left-button click at (x, y). That way any override in the control's class runs.
        GetType(Control).GetMethod(what, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>Clicks an output's port, moves onto an input's port and clicks it.</summary>
    Private Shared Sub Route(ByVal o As OutputPort, ByVal i As InputPort)
        ' The output is clicked near its right edge, 5 px inside. With o Nothing only the input is
        ' clicked, which clears its route (see the check that GTW BASE PLP1 becomes "None").
        If o IsNot Nothing Then Mouse(o, "OnMouseClick", o.Width - 5, 5)
        Mouse(i, "OnMouseMove", 5, 5)
        Mouse(i, "OnMouseClick", 5, 5)
    End Sub

    Private Shared Sub Press(ByVal b As SetButton)
        ' Only MouseUp is raised, and the tests show that this alone triggers the set button.
        Mouse(b, "OnMouseUp", 5, 5)
    End Sub

    <Fact>
    Public Sub Gtw2RoutesReleasesAndOpensItsSetPanels()
        ' Only slot 8 keeps its menu, so the GTW/2 board is the only board with menus.
        Using f As New GatewayFrame(False, {8})
            ' Nine choices including None, which matches the nine connectable inputs asserted
            ' below.
            Dim outs As String = "None|SFP Rx1|SFP Rx2|SFP Rx3|SFP Rx4|Int Rx1|Int Rx2|Int Rx3|GTW"
            ' SFP Tx1 starts at None and GTW BASE PLP1 at SFP Rx1, and every other output starts
            ' at None. Each port's DMA VC is "Dis" except Rx1, which is "3".
            f.SetVariables(8, {"SFP Tx1", "GTW BASE PLP1"}.Select(Function(n) GatewayFrame.Var("Router", n, "DISCRETE", outs, If(n = "SFP Tx1", "None", "SFP Rx1"))).
                Concat({"SFP Tx2", "SFP Tx3", "SFP Tx4", "Int Tx1", "Int Tx2", "Int Tx3"}.Concat(Enumerable.Range(2, 5).Select(Function(i) "GTW BASE PLP" & i)).Concat(Enumerable.Range(1, 6).Select(Function(i) "GTW LITE PLP" & i)).Select(Function(n) GatewayFrame.Var("Router", n, "DISCRETE", outs, "None"))).
                Concat({"Rx1", "Rx2", "Rx3", "Rx4", "Tx1", "Tx2", "Tx3", "Tx4", "Int1", "Int2", "Int3"}.Select(Function(n) GatewayFrame.Var(n, n & " DMA VC", "TEXT", "", If(n = "Rx1", "3", "Dis")))))
            Dim m As frmManager = Nothing
            Dim p As GTW2Panel = f.OpenPanel(8, m)
            Try
                ' SetSystem reads the board's variables into the panel, so the checks below see
                ' the values just written.
                p.SetSystem()
                ' The test writes no DSP variable, so this label comes from the slot's own menu
                ' data.
                Assert.Equal("10.21", p.lblDSP.Text)
                ' The Rx1 DMA VC value "3" is shown as "VC3".
                Assert.Equal("VC3", p.Sfp1InputPortInterface.VCText)
                ' The output lists each connectable source once.
                Assert.Equal(9, p.SfpTx1Port.ConnectableInputs.Count)
                ' Dragging SFP Rx2 onto SFP Tx1 writes the output's name as the new value of SFP
                ' Tx1.
                Route(p.SfpRx2Port, p.SfpTx1Port)
                Assert.Equal("SFP Rx2", f.Value(m, 8, "SFP Tx1"))
                ' GTW BASE PLP1 was routed from SFP Rx1. Clicking its port with no output picked
                ' sets it back to None.
                Route(Nothing, p.GtwIn1Port)
                Assert.Equal("None", f.Value(m, 8, "GTW BASE PLP1"))
                ' Each set button opens a sub-menu panel that is stored under its title in
                ' SubMenuGraphPanels.
                Press(p.sbtBasePlp)
                Assert.True(p.SubMenuGraphPanels.Contains("BASE PLP"))
                Press(p.Sfp1InputPortInterface.sbtSet)
                Assert.True(p.SubMenuGraphPanels.Contains("SFP 1 In"))
            Finally
                m.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Unm4ResetsStatisticsAndWritesTheIpSwitchBack()
        ' Only slot 7 keeps its menu.
        Using f As New GatewayFrame(False, {7})
            Dim m As frmManager = Nothing
            Dim p As Unm4Panel = f.OpenPanel(7, m)
            Try
                ' The switch panel is private, so it is read by reflection.
                Dim sw As Unm4IpSwitchPanel = GetType(Unm4Panel).GetField("_EthSwitchPanel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(p)
                ' Gives the switch panel the eight-port configuration from SwitchXml as UTF-8
                ' bytes.
                sw.WriteXml(Text.Encoding.UTF8.GetBytes(SwitchXml))
                ' Checks that the frame holds no such file for slot 7 at this point.
                Assert.False(m.ParentMainframe.AssociatedFrame.FileExists("/tmp/MesConfig_slot7.xml"))
                Press(p.sbtIpSwitch)
                Assert.True(sw.Visible)
                ' Port 7 is the trunk in SwitchXml.
                Assert.Equal("trunk", sw.Unm4Port7.PortMode)
                ' The limit moves from the 100 in SwitchXml to 250.
                sw.Unm4Port3.BroadcastFrameLimit = 250
                ' PerformClick does nothing on a button that cannot be selected, so Apply is made
                ' visible first.
                sw.btnApply.Visible = True
                sw.btnApply.PerformClick()
                sw.Visible = False
                Press(p.sbtIpSwitch)
                ' The value is still 250 after the panel is hidden and pressed open again.
                Assert.Equal(250UI, sw.Unm4Port3.BroadcastFrameLimit)

                p.btnResetStatistics.PerformClick()
                ' The reset button writes "Yes" to the Reset Stat variable.
                Assert.Equal("Yes", f.Value(m, 7, "Reset Stat"))
            Finally
                m.Close()
            End Try
        End Using
    End Sub

    ''' <summary>Eight ports: 0-3 access VID 10, 4-6 access VID 20, 7 a trunk of both.</summary>
    Private Shared ReadOnly Property SwitchXml As String
        Get
            ' Attributes use single quotes, which XmlDocument accepts.
            Dim sb As New Text.StringBuilder("<?xml version='1.0'?>" & vbLf & "<Switch>" & vbLf)
            For i As Integer = 0 To 7
                ' Ports below 4 get access VID 10 and ports 4 to 6 get VID 20, so port 5 is access
                ' VID 20. Port 7 is a trunk with VID 1 that allows 10 and 20.
                sb.Append("<Port Index='" & i & "'>" & If(i = 7, "<VLAN mode='trunk' VID='1' PCP='0'><VID id='10'/><VID id='20'/></VLAN>", "<VLAN mode='access' VID='" & If(i < 4, 10, 20) & "' PCP='0'/>"))
                ' Every port gets the same QoS entry (Ethertype 2048 to queue 1) and frame limits
                ' of unicast 0, multicast 0 and broadcast 100.
                sb.Append("<QoS Type='pcp'><Ethertype id='2048' queue='1'/></QoS><FrameLimit Unicast='0' Multicast='0' Broadcast='100'/><StaticMAC/></Port>" & vbLf)
            Next
            Return sb.Append("</Switch>" & vbLf).ToString
        End Get
    End Property

    <Fact>
    Public Sub IpSwitchEditsSurviveASaveAndOpen()
        ' Only slot 9 keeps its menu.
        Using f As New GatewayFrame(False, {9})
            Dim m As frmManager = Nothing
            Dim p As Gtw10Panel = f.OpenPanel(9, m)
            Try
                Dim sw As New Unm4IpSwitchPanel(p)
                Dim doc As New Xml.XmlDocument
                doc.LoadXml(SwitchXml)
                sw.SetGuiFromXmlData(doc)
                ' The limits are set on the GUI only. Since doc is saved right after with no other
                ' call, the assertions below pass only if these setters write into the loaded
                ' XmlDocument itself.
                sw.Unm4Port2.UnicastFrameLimit = 77
                sw.Unm4Port2.MulticastFrameLimit = 66
                Dim file As String = Path.Combine(f.Dir, "switch.isc")
                doc.Save(file)
                Dim opened As New Xml.XmlDocument
                opened.Load(file)
                Dim again As New Unm4IpSwitchPanel(p)
                again.SetGuiFromXmlData(opened)
                Assert.Equal(77UI, again.Unm4Port2.UnicastFrameLimit)
                Assert.Equal(66UI, again.Unm4Port2.MulticastFrameLimit)
                ' Broadcast was not touched, so it keeps the 100 from SwitchXml.
                Assert.Equal(100UI, again.Unm4Port2.BroadcastFrameLimit)
            Finally
                m.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub IpSwitchShowsOnlyTheEthertypesOfTheConfigurationItReads()
        ' A panel with no parent is enough for loading XML.
        Dim sw As New Unm4IpSwitchPanel(Nothing)
        Dim doc As New Xml.XmlDocument
        doc.LoadXml(SwitchXml)
        sw.SetGuiFromXmlData(doc)
        ' The second load differs only in the Ethertype, 2054 instead of 2048.
        doc.LoadXml(SwitchXml.Replace("2048", "2054"))
        sw.SetGuiFromXmlData(doc)
        ' Port 2 holds only the pair from the second load, so loading rebuilds the list instead of
        ' adding to it.
        Assert.Equal({New KeyValuePair(Of Integer, Byte)(2054, 1)}, sw.Unm4Port2.EthertypePriorityList)
    End Sub

    <Fact>
    Public Sub IpSwitchVidRemovedFromTheListLeavesTheTrunk()
        Dim sw As New Unm4IpSwitchPanel(Nothing)
        Dim doc As New Xml.XmlDocument
        ' The trunk also allows VID 30, which no access port uses.
        doc.LoadXml(SwitchXml.Replace("<VID id='20'/>", "<VID id='20'/><VID id='30'/>"))
        sw.SetGuiFromXmlData(doc)
        Press(sw.sbtVIDs)
        Dim vids As Unm4VIDsPanel = GetType(Unm4IpSwitchPanel).GetField("_VIDsPanel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(sw)
        ' Index 2 is the third entry in the VID list.
        vids.lsbVIDs.SelectedIndex = 2
        vids.btnRemove.PerformClick()
        vids.btnApply.PerformClick()
        ' Reads the same XmlDocument that was loaded, so applying the VID list must have removed
        ' the VID from the document's trunk port.
        Dim trunk = doc.SelectNodes("/Switch/Port[@Index='7']/VLAN/VID").Cast(Of Xml.XmlNode).Select(Function(n) n.Attributes("id").Value)
        Assert.Equal({"10", "20"}, trunk.ToArray)
    End Sub

    <Fact>
    Public Sub Gtw2DrawsNoLineForASourceThatNamesNoOutput()
        Using f As New GatewayFrame(False, {8})
            ' ASW is a valid choice of the variable, and the test checks the case where it matches
            ' none of the panel's output ports.
            f.SetVariables(8, {GatewayFrame.Var("Router", "GTW BASE PLP1", "DISCRETE", "None|SFP Rx1|ASW", "ASW")})
            Dim m As frmManager = Nothing
            Dim p As GTW2Panel = f.OpenPanel(8, m)
            Try
                p.SetSystem()
                ' The test passes when drawing the connections finishes without throwing.
                Raise(p, "DrawRouterConnections")
            Finally
                m.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PlpRateLabelFillsOnlyTheShareOfItsMaximum()
        ' The bitmap matches the label's 106 x 20 size, so the pixel coordinates map straight onto
        ' the label.
        Using l As New ValueStateLabel With {.Size = New Drawing.Size(106, 20)}, bm As New Drawing.Bitmap(106, 20), g As Drawing.Graphics = Drawing.Graphics.FromImage(bm)
            ' 25 of a maximum of 100 is a quarter, about 26 of the 106 pixels. So x 10 falls
            ' inside the fill and x 90 outside it.
            l.SetState("25", 100)
            Raise(l, "OnPaintBackground", New PaintEventArgs(g, l.ClientRectangle))
            ' Colours are compared as ARGB integers, because Color equality also compares whether
            ' a colour is named.
            Dim green As Integer = Drawing.Color.FromArgb(55, 217, 60).ToArgb()
            Assert.Equal(green, bm.GetPixel(10, 3).ToArgb())
            Assert.NotEqual(green, bm.GetPixel(90, 3).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub Unm3SetsMeasurementRoutesAVcAndItsFilter()
        ' Only slot 6, the UNM/3 board, keeps its menu.
        Using f As New GatewayFrame(False, {6})
            Dim bb As String = "Off|ASI 1 in|ASI 2 in|INT 1 in|INT 2 in|GbE|Dem Out|MPA"
            ' Router inputs start Off, IF Out is "Mod" and Dem In is "IF2". Every "<source> to"
            ' multiplexer variable is Off, and Meas En is "Dis".
            f.SetVariables(6, {"Mod In", "DMA in", "GbE in", "INT 1 Out", "ASI 2 Out", "ASI 1 Out"}.Select(Function(n) GatewayFrame.Var("Settings/Router", n, "DISCRETE", bb, "Off")).
                Concat({GatewayFrame.Var("Settings/Router", "IF Out", "DISCRETE", "Off|int|CW|IF2|Mod", "Mod"), GatewayFrame.Var("Settings/Router", "Dem In", "DISCRETE", "Off|int|IF2|IFLL", "IF2")}).
                Concat({"ASI 1", "ASI 2", "INT 1", "INT 2", "GbE"}.Select(Function(n) GatewayFrame.Var("Settings/MPX Params", n & " to", "DISCRETE", "Off|VC1|VC2|VC3|VC4|VC5|VC6|VC7|VC8", "Off"))).
                Concat({GatewayFrame.Var("Statistics", "Meas En", "DISCRETE", "En|Dis", "Dis")}))
            Dim m As frmManager = Nothing
            Dim p As UNM3Panel = f.OpenPanel(6, m)
            Try
                p.SetSystem()
                ' Meas En is "Dis", so the Disable button starts checked.
                Assert.True(p.rdbDisable.Checked)
                ' Checking Enable writes "En" straight to the board without an Apply.
                p.rdbEnable.Checked = True
                Assert.Equal("En", f.Value(m, 6, "Meas En"))
                ' A VC input of the multiplexer is fed through the source's "<source> to" variable.
                Route(p.IntIn1RouterPort, p.MpxVc5RouterPort)
                Assert.Equal("VC5", f.Value(m, 6, "INT 1 to"))
                Assert.Equal("INT 1 in", p.MpxVc5RouterPort.ConnectionFrom)
                ' Routing the modulator IF onto the demodulator writes the choice "IFLL", not the
                ' output's name.
                Route(p.ModIfRouterPort, p.DemIfRouterPort)
                Assert.Equal("IFLL", f.Value(m, 6, "Dem In"))
                ' The image button's OnClick is called by reflection, and it adds a
                ' VcFilterSetPanel to the panel's controls. Single throws unless exactly one is
                ' present.
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p.AsiIn1PortInterface.imbSetVcFilter, {EventArgs.Empty})
                Dim vcf As VcFilterSetPanel = p.Controls.OfType(Of VcFilterSetPanel).Single
                vcf.chkVC1.Checked = False
                vcf.btnApply.PerformClick()
                ' With VC1 unchecked, the variable holds the digits of the VCs still passed, 2 to
                ' 8.
                Assert.Equal("2345678", f.Value(m, 6, "ASI 1 VC Pass"))
            Finally
                m.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SfpRoutesIntoTheMultiplexerAndShowsTheDmaVcAgainAfterDis()
        ' b selects the other board set. Only slot 1, the SFP board, keeps its menu.
        Using f As New GatewayFrame(True, {1})
            Dim outs As String = "None|SFP Rx1|SFP Rx2|SFP Rx3|SFP Rx4|Int Rx1|Int Rx2|Int Rx3|ASW|MPA|DMA|PCL"
            ' Every router input starts at None, and DMA VC is "2", so the DMA VC panel should
            ' start visible.
            f.SetVariables(1, {"SFP Tx1", "SFP Tx2", "SFP Tx3", "SFP Tx4", "Int Tx1", "Int Tx2", "Int Tx3", "Int Tx4", "ASW In1", "ASW In2", "ASW In3", "MPA In1", "MPA In2", "MPA In3", "MPA In4", "MPA In5", "MPA In6", "DMA In", "PCL In"}.
                Select(Function(n) GatewayFrame.Var("Settings/Router", n, "DISCRETE", outs, "None")).
                Concat({GatewayFrame.Var("Settings", "In5 VC", "TEXT", "", "1"), GatewayFrame.Var("Settings", "In6 VC", "TEXT", "", "1"), GatewayFrame.Var("Settings", "DMA VC", "TEXT", "", "2"), GatewayFrame.Var("Info", "DSP", "TEXT", "", "10.30")}))
            Dim m As frmManager = Nothing
            Dim p As SfpPanel = f.OpenPanel(1, m)
            Try
                p.SetSystem()
                Route(p.SfpRx2Port, p.MpaIn2Port)
                Assert.Equal("SFP Rx2", f.Value(m, 1, "MPA In2"))
                ' With no output clicked, the input's route goes back to None.
                Route(Nothing, p.MpaIn2Port)
                Assert.Equal("None", f.Value(m, 1, "MPA In2"))
                Dim board As Mainframe.Board = m.ParentMainframe.AssociatedFrame.GetBoard(1)
                Assert.True(p.pnlDmaInVC.Visible)
                board.Variables("DMA VC").Set("Dis", True)
                ' SetSystem is called after each Set so the panel re-reads DMA VC before the
                ' visibility check.
                p.SetSystem()
                Assert.False(p.pnlDmaInVC.Visible)
                board.Variables("DMA VC").Set("2", True)
                p.SetSystem()
                Assert.True(p.pnlDmaInVC.Visible)
            Finally
                m.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SfnMipTabAddsATransmitterAndWritesItToTheBoard()
        ' The other board set again. Slot 7 is the SFN board.
        Using f As New GatewayFrame(True, {7})
            Dim m As frmManager = Nothing
            ' The returned graphic panel is not needed here, because the MIP tab lives in the slot
            ' panel itself.
            f.OpenPanel(7, m)
            Try
                Dim sp As SlotPanel = m.SlotPanels.First(Function(s) s IsNot Nothing AndAlso s.BoardLocation = 7)
                ' Selecting the MIP tab makes the slot panel's MIP panel load its transmitters,
                ' which TxsLoaded confirms.
                sp.MyTabControl1.SelectedItem = sp.MyTabControl1.Items.First(Function(t) t.Title = "MIP")
                Dim mip As SfnPanel = GetType(SlotPanel).GetField("_SfnPanel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(sp)
                Assert.True(mip.TxsLoaded)
                ' Adding one transmitter yields exactly one SfpTxItem, so Single finds it.
                mip.btnAdd.PerformClick()
                mip.pnlItems.Controls.Cast(Of SfpTxItem).Single.nudTimeOffset.Value = 10
                mip.btnApply.PerformClick()
                ' TX 1: time offset 100 x 100 ns, frequency offset 0, power 0.
                Assert.Equal(New Byte() {0, 1, 13, 0, 2, 0, 100, 1, 3, 0, 0, 0, 2, 2, 0, 0}, m.ParentMainframe.AssociatedFrame.DownloadFile("/user_flash/mux/slot7/MIP"))
            Finally
                m.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Unm3MpxAppliesTheBandwidthOfTheSourceRoutedToItsVc()
        Using f As New GatewayFrame(False, {6})
            ' ASI 1 BW runs from 0 to 100 and starts at 10.000.
            f.SetVariables(6, {GatewayFrame.Var("Settings/MPX Params", "ASI 1 BW", "CONTINUOUS", "0;100;0.001;3", "10.000")})
            Dim m As frmManager = Nothing
            Dim p As UNM3Panel = f.OpenPanel(6, m)
            ' The answerer is created before Try and disposed in Finally, so it is in place for
            ' every step of the test.
            Dim t As New DialogAnswerer("OK")
            Try
                p.SetSystem()
                ' Routing ASI 1 to VC1 is what puts ASI 1 BW into the MPX sub-menu, right after
                ' Data PID.
                Route(p.AsiIn1RouterPort, p.MpxVc1RouterPort)
                Press(p.sbtMPX)
                Dim sp As SubMenuGraphPanel = p.SubMenuGraphPanels("MPX")
                Assert.Equal({"Data PID", "ASI 1 BW"}, sp.Items.Select(Function(i) i.VarName).ToArray)
                ' 12.5 lies within the variable's 0 to 100 range.
                sp.Items(1).NumericUpDown.Value = 12.5D
                sp.btnApply.PerformClick()
                ' Parsed with the invariant culture so that the decimal point is read the same on
                ' any machine.
                Assert.Equal(12.5, Double.Parse(f.Value(m, 6, "ASI 1 BW"), Globalization.CultureInfo.InvariantCulture))
            Finally
                m.Close()
                t.Dispose()
            End Try
        End Using
    End Sub
End Class
