' Shows and edits the configuration of an eight-port Ethernet switch that is held in an
' XmlDocument. SetGuiFromXmlData fills the port controls and the router diagram from that
' document. Edits made on a port or on the router are written back into the same document by
' ApplyChangesByPort and ApplyChangesByRouterPort, and btnApply serializes it and writes it to the
' board through WriteXml. XmlDoc must be set, through SetGuiFromXmlData, before saving, opening,
' applying or editing, because each of those reads it. The preventXmlUpdate and skipRefresh flags
' stop events raised during loading or syncing from writing back. The panel can also be dragged by
' its body and is kept inside its parent when dropped.
Imports System.Xml
Public Class Unm4IpSwitchPanel
    Public Enum Unm4EthSwitchPortCount
        Six
        Eight
    End Enum
    Private parentGP As GraphicPanel
    Private _PortCount As Unm4EthSwitchPortCount = Unm4EthSwitchPortCount.Eight
    ''' <summary>
    ''' The one document that every load, edit, save and apply reads and changes in place;
    ''' SetGuiFromXmlData assigns it.
    ''' </summary>
    Private XmlDoc As XmlDocument
    ''' <summary>
    ''' Set by Unm4IpSwitchPort_SelectionChanged to True whenever any of the eight port controls is
    ''' selected.
    ''' </summary>
    Private SomePortSelected As Boolean = False
    ''' <summary>
    ''' Point.Empty means no drag is in progress. MouseDown sets it, MouseMove moves the panel only
    ''' while it is non-empty, and MouseUp resets it.
    ''' </summary>
    Private MouseDownLoc As Point = Point.Empty
    ''' <summary>
    ''' Holds the open settings panels, at most one per port name, so that SetButtonClick can bring
    ''' an existing panel forward instead of opening a second one.
    ''' </summary>
    Private PortSettingsPanelList As New List(Of Unm4IpSwitchPortSettingsPanel)
    ''' <summary>
    ''' Tells if currently the XML doc is being filled with data, so to prevent event from firing on xml update
    ''' </summary>
    ''' <remarks></remarks>
    Private preventXmlUpdate As Boolean = False
    Private WithEvents VIDsPanel As Unm4VIDsPanel
    ''' <summary>
    ''' Re-entry guard for ApplyChangesByPort, so that writing port.PVID inside that method does not
    ''' run the method again.
    ''' </summary>
    Private skipRefresh As Boolean = False
    Public Sub New(parent As GraphicPanel)

        ' Aggiunge le chiamate richieste dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        parentGP = parent
        ' The VLAN list panel is created hidden and kept above the other controls; sbtVIDs_Click
        ' fills it and shows it.
        VIDsPanel = New Unm4VIDsPanel
        VIDsPanel.Visible = False
        Me.Controls.Add(VIDsPanel)
        VIDsPanel.BringToFront()
        Dim Unm4Port As Unm4IpSwitchPort
        ' Port controls are found by the field names Unm4Port0 to Unm4Port7 through reflection,
        ' and a name with no field gets no handlers. Router port i takes the PortIndex of control
        ' i, so that GetUnm4PortByPortIndex and GetPortByPortIndex resolve the same index to
        ' matching objects.
        For i = 0 To 7
            Unm4Port = GetControlByName("Unm4Port" & i)
            If Unm4Port IsNot Nothing Then
                AddHandler Unm4Port.SelectionChanged, AddressOf Unm4IpSwitchPort_SelectionChanged
                AddHandler Unm4Port.SetButtonClick, AddressOf Unm4IpSwitchPort_SetButtonClick
                AddHandler Unm4Port.ParameterChanged, AddressOf Unm4IpSwitchPort_ParameterChanged
            End If
            Unm4Router1.Ports(i).PortIndex = Unm4Port.PortIndex
        Next

        AddHandler pnlMain.Click, AddressOf AllControls_Click
        ' Every child of pnlMain except the Apply, Close and VIDs buttons clears the port
        ' selection when clicked and also works as a drag handle, so the panel can be moved by its
        ' body while those three buttons keep their own click behavior.
        For Each ctrl As Control In pnlMain.Controls
            If ctrl IsNot btnApply AndAlso ctrl IsNot imbClose AndAlso ctrl IsNot sbtVIDs Then
                AddHandler ctrl.Click, AddressOf AllControls_Click
                AddHandler ctrl.MouseDown, AddressOf pnlMain_MouseDown
                AddHandler ctrl.MouseMove, AddressOf pnlMain_MouseMove
                AddHandler ctrl.MouseUp, AddressOf pnlMain_MouseUp
            End If
        Next

        ToolTip1.SetToolTip(sbtVIDs, "Manage VLANs")

    End Sub

    ''' <summary>
    ''' Rebuilds the GUI from the document. preventXmlUpdate is held True for the whole load, so the
    ''' ParameterChanged and PortChanged events raised by these assignments neither write back to
    ''' the XML nor show Apply. The global VID list is cleared first and rebuilt from this document
    ''' alone.
    ''' </summary>
    Public Sub SetGuiFromXmlData(xmlDoc As XmlDocument)
        Me.XmlDoc = xmlDoc
        preventXmlUpdate = True
        Unm4Router1.VIDs.Clear()
        ' The data element is expected to be the second top-level node of the document, with index
        ' 1, and each of its Port children to carry an Index attribute.
        Dim dataNode As XmlNode = xmlDoc.ChildNodes.Item(1)
        Dim portIndex As Integer, unm4port As Unm4IpSwitchPort, routerPort As Unm4Router.Unm4RouterPort
        For Each portNode As XmlNode In dataNode.ChildNodes
            If portNode.Name = "Port" Then
                ' Attribute text is converted implicitly to Integer, so an Index that is not
                ' numeric throws and stops the load with preventXmlUpdate still True.
                portIndex = portNode.Attributes("Index").Value
                unm4port = GetUnm4PortByPortIndex(portIndex)
                routerPort = Unm4Router1.Ports(portIndex)
                routerPort.AllowedVIDs.Clear()
                If unm4port IsNot Nothing AndAlso routerPort IsNot Nothing Then
                    For Each node As XmlNode In portNode.ChildNodes
                        If node.Name = "VLAN" Then
                            unm4port.PortMode = node.Attributes("mode").Value
                            routerPort.PortMode = node.Attributes("mode").Value
                            Dim VID As Integer = node.Attributes("VID").Value
                            unm4port.PVID = VID
                            ' Only an access port adds its PVID to the global list; a trunk PVID
                            ' enters it only if it also appears as a VID child. Example: an access
                            ' port with VID 10 and a trunk with VID children 20 and 30 give VIDs
                            ' [10,20,30].
                            If node.Attributes("mode").Value = "access" Then
                                If Not Unm4Router1.VIDs.Contains(VID) Then Unm4Router1.VIDs.Add(VID)
                            End If
                            routerPort.PVID = VID
                            For Each VIDnode As XmlNode In node.ChildNodes
                                If VIDnode.Name = "VID" Then
                                    ' Allowed VIDs keep document order. The global list is
                                    ' deduplicated through Contains, so a VID shared by several
                                    ' ports appears in it once.
                                    routerPort.AllowedVIDs.Add(VIDnode.Attributes("id").Value)
                                    If Not Unm4Router1.VIDs.Contains(VIDnode.Attributes("id").Value) Then Unm4Router1.VIDs.Add(VIDnode.Attributes("id").Value)
                                End If
                            Next
                            unm4port.PCP = node.Attributes("PCP").Value
                        ElseIf node.Name = "QoS" Then
                            unm4port.QosType = node.Attributes("Type").Value
                            unm4port.EthertypePriorityList.Clear()
                            For Each EthertypeNode As XmlNode In node.ChildNodes
                                If EthertypeNode.Name = "Ethertype" Then
                                    ' Each Ethertype becomes an id-to-queue pair. Contains
                                    ' compares both key and value, so ids 1/queue 2 and 1/queue 3
                                    ' are both kept.
                                    Dim ethertypePriority As New KeyValuePair(Of Integer, Byte)(EthertypeNode.Attributes("id").Value, EthertypeNode.Attributes("queue").Value)
                                    If Not unm4port.EthertypePriorityList.Contains(ethertypePriority) Then unm4port.EthertypePriorityList.Add(ethertypePriority)
                                End If
                            Next
                        ElseIf node.Name = "FrameLimit" Then
                            unm4port.UnicastFrameLimit = node.Attributes("Unicast").Value
                            unm4port.MulticastFrameLimit = node.Attributes("Multicast").Value
                            unm4port.BroadcastFrameLimit = node.Attributes("Broadcast").Value
                        ElseIf node.Name = "StaticMAC" Then
                            ' Every child of StaticMAC is read by its id attribute, whatever the
                            ' element name.
                            unm4port.StaticMACs.Clear()
                            For Each macNode As XmlNode In node.ChildNodes
                                unm4port.StaticMACs.Add(macNode.Attributes("id").Value)
                            Next
                        End If
                    Next
                End If
            End If
        Next
        preventXmlUpdate = False
        ' Redraws the router diagram with the rebuilt VID list and port settings.
        Unm4Router1.Invalidate()

    End Sub

    Private Sub sbtSave_Click(sender As Object, e As EventArgs) Handles sbtSave.Click
        ' Port edits have already been written into XmlDoc by the Apply* methods, so the saved
        ' file holds the current GUI state.
        Using sfd As New SaveFileDialog
            sfd.Filter = "IP Switch Configuration files|*.isc"
            If sfd.ShowDialog = DialogResult.OK Then
                Try
                    XmlDoc.Save(sfd.FileName)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                End Try
            End If
        End Using

    End Sub

    Private Sub sbtOpen_Click(sender As Object, e As EventArgs) Handles sbtOpen.Click
        Using ofd As New OpenFileDialog
            ofd.Filter = "IP Switch Configuration files|*.isc"
            If ofd.ShowDialog = DialogResult.OK Then
                Try
                    ' Loads into the existing XmlDoc object, so SetGuiFromXmlData must have run
                    ' before. With XmlResolver set to Nothing, no external resource referenced by
                    ' the file is fetched.
                    Using fs As New IO.FileStream(ofd.FileName, IO.FileMode.Open, IO.FileAccess.Read)
                        XmlDoc.XmlResolver = Nothing
                        XmlDoc.Load(fs)
                    End Using
                    SetGuiFromXmlData(XmlDoc)
                    ' Shows Apply because the loaded configuration has not been written to the
                    ' board yet.
                    btnApply.Visible = True
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                End Try
            End If
        End Using
    End Sub
    Private Sub sbtVIDs_Click(sender As Object, e As EventArgs) Handles sbtVIDs.Click
        ' Copies the router list value by value rather than sharing it, so panel edits have no
        ' effect until ApplyButtonClick, which needs the two lists aligned by index.
        VIDsPanel.VIDs.Clear()
        For Each VID In Unm4Router1.VIDs
            VIDsPanel.VIDs.Add(VID)
        Next
        ' Centres the panel horizontally just below the VIDs button; the division result is
        ' converted implicitly to an Integer coordinate.
        VIDsPanel.Location = New Point((Me.Width - VIDsPanel.Width) / 2, sbtVIDs.Bottom + 3)
        VIDsPanel.Visible = True
    End Sub


    ''' <summary>
    ''' VIDsPanel.VIDs is compared with Unm4Router1.VIDs position by position, as sbtVIDs_Click
    ''' copied it. A positive entry renames the old VID at the same index on every PVID and trunk
    ''' list. A zero marks it for removal (from the list and every trunk list), and entries past the
    ''' old count are new VIDs. Example: old [10,20,30] and panel [10,25,0,40] rename 20 to 25, drop
    ''' 30 and append 40, giving [10,25,40].
    ''' </summary>
    Private Sub VIDsPanel_ApplyButtonClick() Handles VIDsPanel.ApplyButtonClick
        ' Snapshot of the old VIDs, so index i still refers to the old value after
        ' Unm4Router1.VIDs(i) has been overwritten by a rename.
        Dim modifiedVIDsList As New List(Of Integer)
        For Each VID In Unm4Router1.VIDs
            modifiedVIDsList.Add(VID)
        Next
        Dim removedVIDsList As New List(Of Integer)
        For i = 0 To VIDsPanel.VIDs.Count - 1
            If i < modifiedVIDsList.Count Then
                If VIDsPanel.VIDs(i) > 0 Then
                    For Each port In Unm4Router1.Ports
                        If port.PVID = modifiedVIDsList(i) Then
                            port.PVID = VIDsPanel.VIDs(i)
                            ' Keeps the port control's PVID in step with the renamed router port.
                            GetUnm4PortByPortIndex(port.PortIndex).PVID = VIDsPanel.VIDs(i)
                        End If
                        If port.PortMode = "trunk" Then
                            Dim ind As Integer = port.AllowedVIDs.IndexOf(modifiedVIDsList(i))
                            If Not ind = -1 Then port.AllowedVIDs(ind) = VIDsPanel.VIDs(i)
                        End If
                    Next
                    Unm4Router1.VIDs(i) = VIDsPanel.VIDs(i)
                Else
                    ' Removal is put off until after the loop, so the indexes of Unm4Router1.VIDs
                    ' stay aligned with the panel list while it runs.
                    removedVIDsList.Add(modifiedVIDsList(i))
                End If
            Else
                Unm4Router1.VIDs.Add(VIDsPanel.VIDs(i))
            End If
        Next
        For Each removedVID In removedVIDsList
            ' Remove drops the first match. The removed VID is taken out of trunk allow lists
            ' only; PVIDs are left as they are.
            Unm4Router1.VIDs.Remove(removedVID)
            For Each port In Unm4Router1.Ports
                If port.PortMode = "trunk" Then port.AllowedVIDs.Remove(removedVID)
            Next
        Next
        'Mando via la conferma soltanto se ho cancellato qualche VID
        For i = VIDsPanel.VIDs.Count - 1 To 0 Step -1
            ' Walks backward so that RemoveAt does not shift entries not yet visited.
            If VIDsPanel.VIDs(i) = 0 Then
                VIDsPanel.VIDs.RemoveAt(i)
            End If
        Next
        ' The Integer Count is read as a Boolean, so any removal at all shows Apply.
        If removedVIDsList.Count Then btnApply.Visible = True
        Unm4Router1.Invalidate()
    End Sub
    Private Sub Unm4IpSwitchPort_SelectionChanged(sender As Unm4IpSwitchPort)
        ' Selection works like radio buttons: selecting one port clears the other seven. The first
        ' selected index, or -1 when none is selected, then goes to the router as
        ' ConnectingPortIndex.
        If sender.Selected Then
            Dim Unm4Port As Unm4IpSwitchPort
            For i = 0 To 7
                Unm4Port = GetControlByName("Unm4Port" & i)
                If Not Unm4Port Is sender Then Unm4Port.Selected = False
            Next
        End If

        Dim indexOfSelectedPort As Integer = -1
        For i = 0 To 7
            If CType(GetControlByName(("Unm4Port" & i)), Unm4IpSwitchPort).Selected Then
                indexOfSelectedPort = i
                Exit For
            End If
        Next
        Unm4Router1.ConnectingPortIndex = indexOfSelectedPort
        SomePortSelected = Not (indexOfSelectedPort = -1)
    End Sub

    Private Sub Unm4IpSwitchPort_SetButtonClick(sender As Unm4IpSwitchPort)
        Dim port As Unm4IpSwitchPortSettingsPanel = Nothing
        For Each p In PortSettingsPanelList
            ' The panel is matched by its title text, which is set to the port name when the panel
            ' is created.
            If p.pnlTop.Text = sender.PortName Then
                port = p
                Exit For
            End If
        Next
        If port Is Nothing Then
            port = New Unm4IpSwitchPortSettingsPanel(sender)
            AddHandler port.CloseButtonClick, AddressOf Unm4IpSwitchPortSettingsPanel_CloseButtonClick
            Dim loc As Point
            ' Substring(8) is the number after "Unm4Port". Odd-numbered controls and the port with
            ' PortIndex 0 put the panel on the right of the port, and the others put it on the
            ' left. The panel is centred vertically on the port's Top. Example: Top 100 and panel
            ' height 300 give Y = -50.
            If CDbl(sender.Name.Substring(8)) Mod 2 <> 0 OrElse sender.PortIndex = 0 Then loc = New Point(sender.Right - sender.lblStaticMacAddresses.Width, sender.Top - (port.Height) / 2) Else loc = New Point(sender.Left + sender.lblStaticMacAddresses.Width - port.Width - 3, sender.Top - (port.Height) / 2)
            ' Keeps the panel inside this control. Example: Y = -50 becomes 6. With control height
            ' 500 and panel height 300, Y = 250 would end at 550, which is past 494, so Y becomes
            ' 194.
            If loc.Y < 2 Then
                loc.Y = 6
            ElseIf loc.Y + port.Height > Me.Height - 6 Then
                loc.Y = Me.Height - 6 - port.Height
            End If
            port.pnlTop.Text = sender.PortName
            port.Location = loc
            Me.Controls.Add(port)
            port.BringToFront()
            PortSettingsPanelList.Add(port)
        Else
            port.Activate()
        End If
    End Sub

    Private Sub Unm4IpSwitchPort_ParameterChanged(sender As Unm4IpSwitchPort)
        ' Edits raised while SetGuiFromXmlData is loading are ignored; any other edit goes into
        ' the XML and shows Apply.
        If preventXmlUpdate = False Then
            ApplyChangesByPort(sender)
            btnApply.Visible = True
        End If
    End Sub

    Private Sub Unm4IpSwitchPortSettingsPanel_CloseButtonClick(sender As Unm4IpSwitchPortSettingsPanel)
        sender.Visible = False
        ' The panel is removed from the list as well, so the next Set click for this port creates
        ' a new panel. Setting sender to Nothing clears only the local parameter.
        PortSettingsPanelList.Remove(sender)
        Me.Controls.Remove(sender)
        sender.Dispose()
        sender = Nothing
        ClearPortSelection()
    End Sub
    Private Sub AllControls_Click(sender As Object, e As EventArgs)
        ClearPortSelection()
    End Sub

    Private Sub pnlMain_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlMain.MouseDown
        If e.Button = MouseButtons.Left Then
            Me.Cursor = Cursors.SizeAll
            Me.BringToFront()
            ' e.Location is relative to whichever control was pressed. That same control receives
            ' the following MouseMove, so the offset stays consistent.
            MouseDownLoc = e.Location
        End If
    End Sub

    Private Sub pnlMain_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlMain.MouseMove
        If Not MouseDownLoc.IsEmpty Then
            ' Moves by the pointer's offset from the press point. Example: a press at (10,10) and
            ' a move to (15,12) shift the panel by (5,2), which puts the pointer back at (10,10)
            ' relative to the control.
            Me.Location += (e.Location - MouseDownLoc)
        End If
    End Sub

    Private Sub pnlMain_MouseUp(sender As Object, e As MouseEventArgs) Handles pnlMain.MouseUp
        MouseDownLoc = Point.Empty
        Me.Cursor = Cursors.Default
        If Me.Top < 0 Then Me.Top = 0
        If Me.Left < 0 Then Me.Left = 0
        ' Clamps when the drag ends. The right edge is checked against the parent's width and the
        ' bottom against the grandparent's height, so the panel needs two levels of parent.
        If Me.Right > Me.Parent.Width Then Me.Left = Me.Parent.Width - Me.Width
        If Me.Bottom > Me.Parent.Parent.Height Then Me.Top = Me.Parent.Parent.Height - Me.Height
    End Sub
    Private Sub ibtnClose_Click(sender As Object, e As EventArgs) Handles imbClose.Click
        Me.Visible = False
        btnApply.Visible = False
        ' Walks backward so the remaining indexes stay valid if closing a panel removes it from
        ' PortSettingsPanelList.
        For i As Integer = PortSettingsPanelList.Count - 1 To 0 Step -1
            PortSettingsPanelList(i).Close()
        Next
    End Sub

    Private Sub Unm4Router1_PortChanged(sender As Unm4Router.Unm4RouterPort) Handles Unm4Router1.PortChanged
        If preventXmlUpdate = False Then
            ' Clears the selection once the port has nothing more to connect: it is an access
            ' port, or a trunk that already allows every VID.
            If sender.PortMode = "access" OrElse sender.AllowedVIDs.Count = Unm4Router1.VIDs.Count Then ClearPortSelection()
            GetUnm4PortByPortIndex(sender.PortIndex).PVID = sender.PVID
            ApplyChangesByRouterPort(sender)
            btnApply.Visible = True
        End If
    End Sub


    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        'Sanity check
        If Not Unm4Router1.IsConfigurationValid Then
            MsgBox("Routing configuration not valid.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' ok(i) matches Unm4Router1.VIDs(i). A VID counts as used if it is the PVID of an access
        ' port's control or is allowed on any trunk. With an empty VID list the array has no
        ' elements and no warning is shown.
        Dim ok(Unm4Router1.VIDs.Count - 1) As Boolean
        Dim index As Integer = 0

        For Each VID In Unm4Router1.VIDs
            For Each port As Unm4Router.Unm4RouterPort In Unm4Router1.Ports
                If port.PortMode = "access" AndAlso GetUnm4PortByPortIndex(port.PortIndex).PVID = VID Then
                    ok(index) = True
                    ' In the access branch Exit For leaves the port loop; in the trunk branch it
                    ' leaves only the inner loop, so the outer scan goes on.
                    Exit For
                ElseIf port.PortMode = "trunk" Then
                    For Each PVID In port.AllowedVIDs
                        If PVID = VID Then
                            ok(index) = True
                            Exit For
                        End If
                    Next
                End If
            Next
            index += 1
        Next
        Dim message As String = ""
        For i = 0 To ok.Length - 1
            If ok(i) = False Then message &= Unm4Router1.VIDs(i) & ", "
        Next
        If message.Length Then
            ' Removes the trailing ", ". Example: VIDs [10,20,30] with only 30 unused give "VID 30
            ' not used."; only Yes continues, while No and Cancel abort.
            message = message.Substring(0, message.Length - 2)
            If MsgBox("VID " & message & " not used." & vbCrLf & "Continue anyway?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Exclamation) <> MsgBoxResult.Yes Then Exit Sub
        End If

        Dim parentFrame = parentGP.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame
        ' Disabled while writing, and re-enabled on every exit path below.
        btnApply.Enabled = False

        Dim data As Byte()
        Using ms As New IO.MemoryStream
            Try
                XmlDoc.Save(ms)
                data = ms.ToArray
            Catch ex As Exception
                MsgBox("Error creating data: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                btnApply.Enabled = True
                parentGP.ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                Exit Sub
            End Try
        End Using

        Try
            ' WriteXml stops remote menu acquisition itself, so each path from here on restarts
            ' it, whether it fails or succeeds.
            WriteXml(data)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            btnApply.Enabled = True
            parentGP.ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
            Exit Sub
        End Try

        btnApply.Enabled = True
        btnApply.Visible = False

        parentGP.ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
    End Sub
    ''' <summary>
    ''' Writes a configuration to the switch's flash: the data, padded with 0xFF to the 8192 bytes
    ''' the panels read back, goes to the slot's temp file, which spiflash writes to the device.
    ''' The temp file is removed afterwards (it also marks a read in progress).
    ''' </summary>
    Public Sub WriteXml(data As Byte())
        ' The size check comes before acquisition is stopped, so an oversized configuration throws
        ' without touching the board.
        If data.Length > 8192 Then Throw New Exception("Configuration too large (" & data.Length & " bytes, at most 8192).")
        Dim frame As MyClasses.Mainframe = parentGP.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame
        Dim slot As Integer = parentGP.ParentSlotPanel.BoardLocation
        Dim remote As String = "/tmp/MesConfig_slot" & slot & ".xml"
        ' The buffer is filled with 255 from the end of the data and the data is then copied over
        ' its start. Example: 5000 bytes of data leave bytes 5000 to 8191 at 255.
        Dim buffer(8191) As Byte
        For i = data.Length To 8191
            buffer(i) = 255
        Next
        Array.Copy(data, buffer, data.Length)
        parentGP.ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
        frame.UploadData(buffer, remote, Nothing)
        Dim response As String
        Try
            ' The device name depends on frame.UseEmp and ends in the slot number followed by
            ' "_7". The Finally deletes the uploaded file even if the command throws.
            response = frame.SendSystemCommand("spiflash -w " & remote & If(frame.UseEmp, " /dev/slot", " /dev/qspi_slot") & slot & "_7", 30000, Nothing)
        Finally
            frame.DeleteFile(remote, True)
        End Try
        ' A response that is empty or only whitespace counts as success; any other response must
        ' contain "Done!".
        If response.Trim.Length > 0 AndAlso Not response.Contains("Done!") Then Throw New Exception("Error writing configuration: " & response.Trim)
    End Sub

    ''' <summary>
    ''' Linear search over the eight port controls; returns Nothing if no control has that
    ''' PortIndex.
    ''' </summary>
    Private Function GetUnm4PortByPortIndex(PortIndex As Integer) As Unm4IpSwitchPort
        Dim unm4port As Unm4IpSwitchPort
        For i = 0 To 7
            unm4port = GetControlByName("Unm4Port" & i)
            If unm4port IsNot Nothing AndAlso unm4port.PortIndex = PortIndex Then Return unm4port
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Writes router-side changes into this port's VLAN element. An access port updates only the
    ''' VID attribute. A trunk has all of its VID children replaced by AllowedVIDs in list order;
    ''' they are removed backward so that removal does not skip siblings.
    ''' </summary>
    Private Sub ApplyChangesByRouterPort(routerPort As Unm4Router.Unm4RouterPort)
        Dim unm4port As Unm4IpSwitchPort = GetUnm4PortByPortIndex(routerPort.PortIndex)
        Dim dataNode As XmlNode = XmlDoc.ChildNodes.Item(1)
        For Each portNode As XmlNode In dataNode.ChildNodes
            If portNode.Name = "Port" Then
                If CInt(portNode.Attributes("Index").Value) = routerPort.PortIndex Then
                    For Each node As XmlNode In portNode.ChildNodes
                        If node.Name = "VLAN" Then
                            If routerPort.PortMode = "access" Then
                                unm4port.PVID = routerPort.PVID
                                node.Attributes("VID").Value = routerPort.PVID
                            Else
                                For i = node.ChildNodes.Count - 1 To 0 Step -1
                                    Dim VIDnode As XmlNode = node.ChildNodes(i)
                                    If VIDnode.Name = "VID" Then node.RemoveChild(VIDnode)
                                Next
                                For Each VID In routerPort.AllowedVIDs
                                    Dim VIDnode As XmlNode = XmlDoc.CreateNode(XmlNodeType.Element, "VID", String.Empty)
                                    Dim VIDattribute As XmlAttribute = XmlDoc.CreateAttribute("id")
                                    VIDattribute.Value = VID
                                    VIDnode.Attributes.Append(VIDattribute)
                                    node.AppendChild(VIDnode)
                                Next
                            End If
                        End If
                    Next
                End If
            End If
        Next


    End Sub
    ''' <summary>
    ''' Pushes a port control's settings to the router port and into its XML elements. For an access
    ''' port the router's PVID wins and is copied back into the control before the XML is written.
    ''' </summary>
    Private Sub ApplyChangesByPort(port As Unm4IpSwitchPort)
        If skipRefresh = False Then
            Dim routerPort As Unm4Router.Unm4RouterPort = Unm4Router1.GetPortByPortIndex(port.PortIndex)
            routerPort.PortMode = port.PortMode
            If port.PortMode = "access" Then
                skipRefresh = True
                port.PVID = routerPort.PVID
                skipRefresh = False
            End If
            Dim dataNode As XmlNode = XmlDoc.ChildNodes.Item(1)
            For Each portNode As XmlNode In dataNode.ChildNodes
                If portNode.Name = "Port" Then
                    If CInt(portNode.Attributes("Index").Value) = port.PortIndex Then
                        For Each node As XmlNode In portNode.ChildNodes
                            If node.Name = "VLAN" Then
                                node.Attributes("mode").Value = port.PortMode
                                node.Attributes("VID").Value = port.PVID
                                If port.PortMode = "access" Then
                                    ' Access ports carry no allow list, so every VID child is
                                    ' dropped.
                                    For i = node.ChildNodes.Count - 1 To 0 Step -1
                                        Dim VIDnode As XmlNode = node.ChildNodes(i)
                                        If VIDnode.Name = "VID" Then node.RemoveChild(VIDnode)
                                    Next
                                End If
                                node.Attributes("PCP").Value = port.PCP
                            ElseIf node.Name = "QoS" Then
                                node.Attributes("Type").Value = port.QosType
                                ' Two passes. The first removes Ethertype entries whose id and
                                ' queue pair is no longer listed. The second appends listed ids
                                ' that are missing, matching by id only. Example: XML holds 5/1
                                ' and the list holds 5/2, so 5/1 is removed and 5/2 appended.
                                For i = node.ChildNodes.Count - 1 To 0 Step -1
                                    Dim EthertypeNode As XmlNode = node.ChildNodes(i)
                                    Dim element As New KeyValuePair(Of Integer, Byte)(EthertypeNode.Attributes("id").Value, EthertypeNode.Attributes("queue").Value)
                                    If EthertypeNode.Name = "Ethertype" Then
                                        If Not port.EthertypePriorityList.Contains(element) Then node.RemoveChild(EthertypeNode)
                                    End If
                                Next
                                For Each element In port.EthertypePriorityList
                                    Dim GoodToGo As Boolean = False
                                    For Each EthertypeNode As XmlNode In node.ChildNodes
                                        If EthertypeNode.Name = "Ethertype" AndAlso element.Key = EthertypeNode.Attributes("id").Value Then
                                            GoodToGo = True
                                            Exit For
                                        End If
                                    Next
                                    If GoodToGo = False Then
                                        Dim newEthertypeNode As XmlNode = XmlDoc.CreateNode(XmlNodeType.Element, "Ethertype", String.Empty)
                                        Dim id As XmlAttribute = XmlDoc.CreateAttribute("id")
                                        id.Value = element.Key
                                        newEthertypeNode.Attributes.Append(id)
                                        Dim queue As XmlAttribute = XmlDoc.CreateAttribute("queue")
                                        queue.Value = element.Value
                                        newEthertypeNode.Attributes.Append(queue)
                                        node.AppendChild(newEthertypeNode)
                                    End If
                                Next
                            ElseIf node.Name = "FrameLimit" Then
                                node.Attributes("Broadcast").Value = port.BroadcastFrameLimit
                                node.Attributes("Multicast").Value = port.MulticastFrameLimit
                                node.Attributes("Unicast").Value = port.UnicastFrameLimit
                            ElseIf node.Name = "StaticMAC" Then
                                ' The same two-pass sync as for QoS: MAC elements whose id is not
                                ' in StaticMACs are removed, then missing MACs are appended,
                                ' compared as strings.
                                For i = node.ChildNodes.Count - 1 To 0 Step -1
                                    Dim macNode As XmlNode = node.ChildNodes(i)
                                    If macNode.Name = "MAC" Then
                                        If Not port.StaticMACs.Contains(macNode.Attributes("id").Value) Then node.RemoveChild(macNode)
                                    End If
                                Next
                                For Each mac In port.StaticMACs
                                    Dim GoodToGo As Boolean = False
                                    For Each macNode As XmlNode In node.ChildNodes
                                        If macNode.Name = "MAC" AndAlso mac = macNode.Attributes("id").Value Then
                                            GoodToGo = True
                                            Exit For
                                        End If
                                    Next
                                    If GoodToGo = False Then
                                        Dim newMacNode As XmlNode = XmlDoc.CreateNode(XmlNodeType.Element, "MAC", String.Empty)
                                        Dim macAttr As XmlAttribute = XmlDoc.CreateAttribute("id")
                                        macAttr.Value = mac
                                        newMacNode.Attributes.Append(macAttr)
                                        node.AppendChild(newMacNode)
                                    End If
                                Next
                            End If
                        Next
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub ClearPortSelection()
        For i = 0 To 7
            ' DirectCast needs all eight fields to exist.
            DirectCast(GetControlByName(("Unm4Port" & i)), Unm4IpSwitchPort).Selected = False
        Next
    End Sub
    Private Function GetControlByName(Name As String) As Control
        ' Looks up the field named "_" plus the given name, ignoring case, and returns its current
        ' value, or Nothing if no such field exists.
        Dim fieldInfo As Reflection.FieldInfo = Me.GetType().GetField("_" & Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
        If fieldInfo Is Nothing Then Return Nothing
        Return fieldInfo.GetValue(Me)
    End Function

    Private Sub Unm4Router1_Click(sender As Object, e As EventArgs) Handles Unm4Router1.Click
        ClearPortSelection()
    End Sub

End Class
