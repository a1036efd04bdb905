' Shows each board's menu variables as an SNMP MIB tree and edits the mainframe's trap service
' configuration. MakeMibTree builds two trees from the associated frame's boards through
' GetSlotNodeFromBoard: trvMIB, for browsing and for export through NewMIB or NewSMI, and
' trvTrapMib, which leaves out variables whose path contains "Revision" and is the drag source for
' trvTrap. Dragged variables, and variables read from a trap file, enter trvTrap through
' AddTrapNode, each tagged with a TrapNodeInfo whose enable flag, threshold, group and number the
' side controls edit while that node is selected. Trap text comes from Download over FTP or from
' tsbOpen, is parsed by SetTrapTreeFromFile, and is rebuilt by GetTrapFileContentFromGui for
' tsbSave and btnApply. The flags SettingFromFile, NoEvent and AddingTrapNode tell the handlers
' which changes come from the user, and _TrapChanged with VerifyApplyButton decides when Apply and
' Save are enabled.
Imports System.ComponentModel
Imports System.IO
Imports MyClasses.Mainframe
Imports MyClasses.Mainframe.TextFile
Imports MyControls

''' <summary>
''' Tree nodes carry their data in Tag: variable nodes in trvMIB and trvTrapMib hold a MibNodeInfo,
''' variable nodes in trvTrap hold a TrapNodeInfo that points back to its trvTrapMib node, and board
''' nodes carry no Tag. Image indexes follow one scheme throughout: 0 for the MIB root, 1 for a
''' board or collapsed node, 2 for an expanded node, 3 for a variable or a trap with a threshold,
''' and 4 for a trap with no threshold yet.
''' </summary>
Public Class NewMibCompilerPanel
    ''' <summary>
    ''' Initialize a new mib compiler panel
    ''' </summary>
    ''' <param name="parent">
    ''' Parent form.
    ''' </param>
    ''' <remarks></remarks>
    Public Sub New(ByVal parent As frmManager)
        InitializeComponent()
        ' The parent must be stored before MakeMibTree, Download or btnApply_Click run, because
        ' every one of them reaches the frame through
        ' ParentManager.ParentMainframe.AssociatedFrame.
        _ParentManager = parent
        ' The unit label stays empty until a trap variable is selected; trvTrap_AfterSelect then
        ' fills it with the variable's unit.
        lblUnit.Text = ""
        TabStrip1.SelectedItem = TabStrip1.Items(0)
    End Sub
    ''' <summary>
    ''' Parent form.
    ''' </summary>
    ''' <remarks></remarks>
    Private _ParentManager As frmManager
    ''' <summary>
    ''' True if user right mode is read-only.
    ''' </summary>
    ''' <remarks></remarks>
    Private _ReadOnly As Boolean = False
    ''' <summary>
    ''' Get or set whether show read-only variables.
    ''' </summary>
    ''' <value>True if read-only variables will be showed, false otherwise.</value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            ' Read by trvTrapMib_ItemDrag, VerifyApplyButton and tsbRemoveTrapNode_Click:
            ' read-only blocks dragging into the trap tree and keeps Apply and Save disabled.
            ' Setting it does not refresh the buttons; the next VerifyApplyButton call does.
            _ReadOnly = value
        End Set
    End Property
    ''' <summary>
    ''' Get main manager form.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ParentManager() As frmManager
        Get
            Return _ParentManager
        End Get
    End Property
    ''' <summary>
    ''' True if trap service configuration has been changed since last applied/loaded from mainframe.
    ''' </summary>
    ''' <remarks></remarks>
    Private _TrapChanged As Boolean = False
    ''' <summary>
    ''' Get whether trap service configuration has been changed.
    ''' </summary>
    ''' <value></value>
    ''' <returns>True if trap service configuration has been changed, false otherwise.</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property TrapChanged() As Boolean
        Get
            ' VerifyApplyButton enables Apply and Save only while this is True, so an unchanged
            ' configuration cannot be re-sent or saved.
            Return _TrapChanged
        End Get
    End Property

#Region "MIB Compiler"
    ''' <summary>
    ''' Read by GetSlotNodeFromBoard: when True, variables flagged as hidden are also put into both
    ''' trees.
    ''' </summary>
    Private _ShowHiddenFields As Boolean
    Public Property ShowHiddenFields() As Boolean
        Get
            Return _ShowHiddenFields
        End Get
        Set(ByVal Value As Boolean)
            ' Both trees are rebuilt only on an actual change, so assigning the same value again
            ' keeps the current expansion and selection.
            Dim Changed As Boolean = False
            If Value <> _ShowHiddenFields Then
                Changed = True
            End If
            _ShowHiddenFields = Value
            If Changed Then MakeMibTree()
        End Set
    End Property
    ''' <summary>
    ''' Rebuilds trvMIB and trvTrapMib from the frame's boards. It must run again whenever the
    ''' boards or the hidden-field setting change, because AddTrapNode and SetTrapTreeFromFile look
    ''' up trvTrapMib nodes by their keys.
    ''' </summary>
    Public Sub MakeMibTree()
        trvMIB.Nodes.Clear()
        Dim nNode As New TreeNode("MIB Tree", 0, 0)
        trvMIB.Nodes.Add(nNode)
        ' The main board is always added first; slots follow in the frame's slot order.
        nNode.Nodes.Add(GetSlotNodeFromBoard(_ParentManager.ParentMainframe.AssociatedFrame.MainBoard))
        For Each Board As Board In _ParentManager.ParentMainframe.AssociatedFrame.Slots
            ' A slot whose BoardName is Nothing is treated as empty and gets no node.
            If Board.BoardName IsNot Nothing Then nNode.Nodes.Add(GetSlotNodeFromBoard(Board))
        Next
        nNode.Expand()

        ' Any variable whose Path contains one of these strings is kept out of the trap tree, so
        ' it can never be dragged in as a trap.
        Dim TrapFilters() As String = {"Revision"}
        trvTrapMib.Nodes.Clear()
        ' Board nodes sit at the top level here, with no "MIB Tree" root, so a variable's FullPath
        ' ("slot3\Name") equals its Name key; trvTrap keys built from FullPath can therefore be
        ' looked up in this tree too.
        trvTrapMib.Nodes.Add(GetSlotNodeFromBoard(_ParentManager.ParentMainframe.AssociatedFrame.MainBoard, TrapFilters))
        For Each Board As Board In _ParentManager.ParentMainframe.AssociatedFrame.Slots
            If Board.BoardName IsNot Nothing Then trvTrapMib.Nodes.Add(GetSlotNodeFromBoard(Board, TrapFilters))
        Next
    End Sub
    ''' <summary>
    ''' Read the trap service configuration from the mainframe.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Download()
        Me.Cursor = Cursors.WaitCursor
        Dim dlg As New dlgConnecting()
        ' Centres the progress dialog over the manager; for example, Left 100 and Width 800 with a
        ' 300-wide dialog gives 100 + (800 - 300) / 2 = 350.
        dlg.Left = CInt(_ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2)
        dlg.Top = CInt(_ParentManager.Top + (_ParentManager.Height - dlg.Height) / 2)
        dlg.lbl.Text = "Reading Trap Service configuration ..."
        dlg.PictureBox1.Image = My.Resources.download
        dlg.Show(_ParentManager)

        _ParentManager.DisableMenu()
        ' Lets the dialog paint and the menu show as disabled before the blocking work below
        ' starts.
        Application.DoEvents()

        trvTrap.Nodes.Clear()
        ' Pumps messages until the manager's Refreshing flag drops, so the trap download starts
        ' only after that refresh has ended.
        Do
            Application.DoEvents()
        Loop While _ParentManager.Refreshing

        Dim Frame As MyClasses.Mainframe = _ParentManager.ParentMainframe.AssociatedFrame
        Dim Downloaded As Boolean = False
        Do
            ' Starts the transfer into the session's stream; the inner loop below polls it while
            ' keeping the UI responsive.
            Frame.Mfr2Compatibility.FTP.PrimarySession.DownloadStreamAsync("/user_flash/SnmpDataBase/SnmpTrapDataBaseFile")
            ' The wait ends either at 100 percent or as soon as the session reports an exception.
            Do
                Application.DoEvents()
            Loop While Frame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage <> 100 AndAlso Frame.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing

            If Frame.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing Then
                Downloaded = True
                Exit Do
            End If
            ' An error whose message contains "[550]" ends the loop with no prompt and leaves the
            ' trap tree empty; any other error asks Retry or Cancel, and only Retry starts the
            ' download again.
            If Frame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message.Contains("[550]") OrElse CMessageBox.Show("Error downloading SnmpTrapDataBaseFile file: " & Frame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                Exit Do
            End If
        Loop

        If Downloaded Then
            Dim FileText As String = ""
            ' Each byte becomes one character through Chr, so the text keeps one character per
            ' byte of the downloaded file.
            For Each b As Byte In Frame.Mfr2Compatibility.FTP.PrimarySession.StreamAsync
                FileText &= Chr(b)
            Next
            ' Splitting on LF alone can leave an empty last element; SetTrapTreeFromFile skips
            ' empty lines.
            Dim lines As String() = FileText.Split(ControlChars.Lf)
            ' While this flag is True, the threshold, trap-enable and tree handlers leave
            ' _TrapChanged alone, so a fresh download does not count as an edit.
            SettingFromFile = True
            SetTrapTreeFromFile(lines)
            ' AddTrapNode showed each new node's controls before SetTrapTreeFromFile overwrote
            ' that node's fields, so calling AfterSelect again (it reads trvTrap.SelectedNode and
            ' ignores its arguments) shows the file's values for the last node added.
            trvTrap_AfterSelect(Nothing, Nothing)
            SettingFromFile = False
        End If

        Me.Cursor = Cursors.Default
        _ParentManager.EnableMenu()
        dlg.Close()
    End Sub
#Region "MIB Tree"
    Private Sub trvMIB_AfterCollapse(sender As Object, e As TreeViewEventArgs) Handles trvMIB.AfterCollapse
        ' Level 0 is the "MIB Tree" root, which keeps image 0 whether it is open or closed.
        If e.Node.Level > 0 Then
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If
    End Sub
    Private Sub trvMIB_AfterExpand(sender As Object, e As TreeViewEventArgs) Handles trvMIB.AfterExpand
        If e.Node.Level > 0 Then
            e.Node.ImageIndex = 2
            e.Node.SelectedImageIndex = 2
        End If
    End Sub
    Private Sub trvMIB_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvMIB.AfterSelect
        ' The root and the board nodes have no Tag, so selecting them just hides the details
        ' panel.
        If e.Node.Tag Is Nothing Then
            pnlMibNodeDetails.Visible = False
            Exit Sub
        End If

        Dim NodeInfo = DirectCast(e.Node.Tag, MibNodeInfo)
        Dim oid_part As Integer = NodeInfo.SourceVar.OIDPart

        ' An OIDPart of -1 means no explicit part, so the position falls back to Index + 3, the
        ' same rule AddTrapNode uses; Index 7 gives 10.
        If oid_part = -1 Then oid_part = NodeInfo.SourceVar.Index + 3
        ' The OID is the fixed prefix, then the board's SlotOidNode, then the variable's part;
        ' SlotOidNode 5 and part 10 end in "5.10".
        txtOID.Text = "1.3.6.1.4.1.19222.1." & NodeInfo.SlotOidNode & "." & oid_part.ToString

        ' Only Continuous variables are shown as INTEGER; every other type is shown as OCTET
        ' STRING.
        If NodeInfo.SourceVar.Type = TextFileVariable.TextFileVariableType.Continuous Then
            txtSyntax.Text = "INTEGER"
        Else
            txtSyntax.Text = "OCTET STRING"
        End If

        If NodeInfo.SourceVar.IsReadOnly Then
            txtAccess.Text = "read-only"
        Else
            txtAccess.Text = "read-write"
        End If

        txtUnit.Text = NodeInfo.SourceVar.Unit
        If NodeInfo.SourceVar.Type = TextFileVariable.TextFileVariableType.Continuous Then
            ' The scale is 10 raised to the ceiling of -log10(step): step 0.1 gives 10, step 0.25
            ' gives ceiling(0.602) = 1, so 10, step 0.01 gives 100, and steps of 1 or more give 1.
            txtScale.Text = CStr(10 ^ Math.Ceiling(-Math.Log10(NodeInfo.SourceVar.ContinuousProperties.StepValue)))
            lblScale.Visible = True
            txtScale.Visible = True
        Else
            lblScale.Visible = False
            txtScale.Visible = False
        End If

        txtDescription.Text = NewMIB.GetDescription(NodeInfo.SourceVar)
        ' The description box is widened to its measured text plus 10 pixels, but never made
        ' narrower than the unit box.
        Dim TxtWidth As Integer = CInt(txtDescription.CreateGraphics.MeasureString(txtDescription.Text, txtDescription.Font).Width + 10.0F)
        If txtUnit.Width > TxtWidth Then TxtWidth = txtUnit.Width
        txtDescription.Width = TxtWidth
        NodeInfo = Nothing
        pnlMibNodeDetails.Visible = True
    End Sub
    Private Sub btnGenerateMib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateMib.Click
        ' Clearing the name keeps a previous export's file name from being offered again.
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            ' A ".mib" extension selects the MIB writer and any other extension selects the SMI
            ' writer; both receive the board nodes under the "MIB Tree" root.
            If Path.GetExtension(SaveFileDialog1.FileName) = ".mib" Then
                Try
                    NewMIB.Create(SaveFileDialog1.FileName, trvMIB.Nodes(0).Nodes)
                Catch ex As Exception
                    ' On failure the error is shown and the method returns before the success
                    ' message.
                    CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End Try

            Else
                Try
                    NewSMI.Create(SaveFileDialog1.FileName, trvMIB.Nodes(0).Nodes)
                Catch ex As Exception
                    CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End Try
            End If
            CMessageBox.Show("MIB file created.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub tsmiMIB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMIB.Click
        SaveFileDialog1.FileName = ""
        ' This filter stays set on the shared SaveFileDialog1, so later exports from
        ' btnGenerateMib_Click open with it too.
        SaveFileDialog1.Filter = "*.mib|*.mib;*.xml|*.xml"
        If SaveFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Try
                ' The MIB writer is used whatever extension the user picks here.
                NewMIB.Create(SaveFileDialog1.FileName, trvMIB.Nodes(0).Nodes)
            Catch ex As Exception
                CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End Try
            CMessageBox.Show("MIB file created.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub tsmiSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSMI.Click
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.Filter = "*.xml|*.xml"
        If SaveFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Try
                ' The SMI writer is used whatever extension the user picks here.
                NewSMI.Create(SaveFileDialog1.FileName, trvMIB.Nodes(0).Nodes)
            Catch ex As Exception
                CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End Try
            CMessageBox.Show("MIB file created.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region
#End Region
#Region "Trap Service"
    Private Sub chkTrapServiceEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkTrapServiceEnable.CheckedChanged
        ' This handler marks a change even while SettingFromFile is True, so a loaded Enable= line
        ' that flips the checkbox also counts as a change.
        _TrapChanged = True
        VerifyApplyButton(False)
    End Sub
    Private Sub lstIpAddresses_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstIpAddresses.SelectedIndexChanged
        ' Enabling depends only on the list having items, not on whether an item is selected.
        btnRemoveIpAddress.Enabled = (lstIpAddresses.Items.Count <> 0)
    End Sub
    Private Sub btnAddIpAddress_Click(sender As Object, e As EventArgs) Handles btnAddIpAddress.Click
        If dlgNewIpTrapDest.ShowDialog <> DialogResult.Cancel Then
            ' Duplicates are found by exact text, so the same address typed with different spacing
            ' or leading zeros is accepted as a new entry.
            If lstIpAddresses.Items.Contains(dlgNewIpTrapDest.txtIpAddress.Text) Then
                CMessageBox.Show("Destination IP Address already present in list.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            lstIpAddresses.Items.Add(dlgNewIpTrapDest.txtIpAddress.Text)
            If Not SettingFromFile Then _TrapChanged = True
            VerifyApplyButton(False)
        End If
    End Sub
    Private Sub btnRemoveIpAddress_Click(sender As Object, e As EventArgs) Handles btnRemoveIpAddress.Click
        ' Only Yes removes the address; both No and Cancel keep it.
        If MsgBox("Remove " & lstIpAddresses.SelectedItem & " from list?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            lstIpAddresses.Items.Remove(lstIpAddresses.SelectedItem)
            VerifyApplyButton(False)
            If Not SettingFromFile Then _TrapChanged = True
        End If
    End Sub

    Private Sub trvTrapMib_BeforeSelect(sender As Object, e As TreeViewCancelEventArgs) Handles trvTrapMib.BeforeSelect
    End Sub
    Private Sub trvTrapMib_AfterCollapse(sender As Object, e As TreeViewEventArgs) Handles trvTrapMib.AfterCollapse
        e.Node.ImageIndex = 1
        e.Node.SelectedImageIndex = 1
    End Sub
    Private Sub trvTrapMib_AfterExpand(sender As Object, e As TreeViewEventArgs) Handles trvTrapMib.AfterExpand
        e.Node.ImageIndex = 2
        e.Node.SelectedImageIndex = 2
    End Sub
    Private Sub trvTrapMib_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles trvTrapMib.ItemDrag
        ' Dragging a TreeNode object places it under its type's full name, which is the format
        ' trvTrap_DragEnter checks for.
        If Not _ReadOnly Then DoDragDrop(e.Item, DragDropEffects.Copy)
    End Sub

    Private Sub trvTrap_DragEnter(sender As Object, e As DragEventArgs) Handles trvTrap.DragEnter
        ' A drop is refused when trvTrap already has a node keyed by the dragged node's FullPath.
        ' Dragging the whole "mainframe" board is therefore refused once that board node exists,
        ' even if some of its variables are still missing.
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            Dim Node = DirectCast(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
            Dim ExistingNode = trvTrap.Nodes.Find(Node.FullPath, True)
            If ExistingNode.Length = 0 Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub trvTrap_DragDrop(sender As Object, e As DragEventArgs) Handles trvTrap.DragDrop
        ' AddTrapNode handles both a single variable and a whole board, which it adds variable by
        ' variable.
        Dim Node = DirectCast(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
        AddTrapNode(Node)
        VerifyApplyButton(False)

        If Not SettingFromFile Then _TrapChanged = True
    End Sub
    Private Sub trvTrap_AfterCollapse(sender As Object, e As TreeViewEventArgs) Handles trvTrap.AfterCollapse
        e.Node.ImageIndex = 1
        e.Node.SelectedImageIndex = 1
    End Sub
    Private Sub trvTrap_AfterExpand(sender As Object, e As TreeViewEventArgs) Handles trvTrap.AfterExpand
        e.Node.ImageIndex = 2
        e.Node.SelectedImageIndex = 2
    End Sub
    ''' <summary>
    ''' Set while AddTrapNode or RemoveTrapNode change the selection; chkTrapEnable_CheckedChanged
    ''' reads AddingTrapNode to give a newly added node a free trap number.
    ''' </summary>
    Private AddingTrapNode As Boolean
    Private RemovingTrapNode As Boolean
    Private Sub trvTrap_BeforeSelect(sender As Object, e As TreeViewCancelEventArgs) Handles trvTrap.BeforeSelect
        If AddingTrapNode Or RemovingTrapNode Then Exit Sub
    End Sub
    ''' <summary>
    ''' Shows and fills the threshold, enable, group and number controls for the selected trap. It
    ''' is also called directly with Nothing arguments after loads, since it reads
    ''' trvTrap.SelectedNode itself.
    ''' </summary>
    Private Sub trvTrap_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvTrap.AfterSelect
        Dim Node = trvTrap.SelectedNode
        Dim ShowControls As Boolean = True
        ' Only a leaf that carries a TrapNodeInfo shows the controls; board nodes and an empty
        ' selection hide them.
        If Node Is Nothing OrElse Node.Nodes.Count > 0 OrElse Node.Tag Is Nothing Then
            ShowControls = False
        End If
        chkTrapEnable.Visible = ShowControls
        pnlTrap.Visible = ShowControls

        If ShowControls Then
            Dim NodeInfo = DirectCast(Node.Tag, TrapNodeInfo)
            ' The trap node's SourceNode is its trvTrapMib node, whose MibNodeInfo supplies the
            ' variable's type, limits and unit.
            Dim Var = DirectCast(NodeInfo.SourceNode.Tag, MibNodeInfo).SourceVar

            Select Case Var.Type
                Case TextFileVariable.TextFileVariableType.Continuous
                    'Min/max/step value
                    nudThreshold.Minimum = Var.ContinuousProperties.BottomValue
                    nudThreshold.Maximum = Var.ContinuousProperties.UpperValue
                    nudThreshold.Increment = Var.ContinuousProperties.StepValue
                    nudThreshold.DecimalPlaces = Var.ContinuousProperties.DecimalPlaces
                    nudThreshold.Visible = True
                    cmbThreshold.Visible = False
                    txtThreshold.Visible = False
                Case TextFileVariable.TextFileVariableType.Discrete
                    ' A first list entry of "!" marks a discrete variable that takes free text, so
                    ' the text box is shown instead of the combo.
                    If Var.DiscreteProperties.ValuesList(0) <> "!" Then
                        cmbThreshold.Items.Clear()
                        cmbThreshold.Items.AddRange(Var.DiscreteProperties.ValuesList)
                        nudThreshold.Visible = False
                        cmbThreshold.Visible = True
                        txtThreshold.Visible = False
                    Else
                        nudThreshold.Visible = False
                        cmbThreshold.Visible = False
                        txtThreshold.Visible = True
                    End If
                Case Else
                    nudThreshold.Visible = False
                    cmbThreshold.Visible = False
                    txtThreshold.Visible = True
            End Select


            'Apply value
            Dim InternalValue As String = NodeInfo.TrapThreshold
            ' NoEvent stays True while the checkbox is synced, so an existing node keeps its
            ' stored group and number. The handler is called directly because setting Checked to
            ' the value it already has raises no event, and the panel's enabled state and
            ' TrapEnabled still have to follow.
            NoEvent = True
            chkTrapEnable.Checked = (NodeInfo.TrapEnabled = "YES")
            chkTrapEnable_CheckedChanged(Nothing, Nothing)
            NoEvent = False
            Select Case Var.Type
                Case TextFileVariable.TextFileVariableType.Continuous
                    ' A continuous threshold is stored as the shown value times the divisor: with
                    ' step 0.1 the divisor is 10, so a stored "250" is shown as 25.0.
                    Dim StepDivisor As Double = (10 ^ Math.Ceiling(-Math.Log10(Var.ContinuousProperties.StepValue)))
                    Dim Val As Decimal
                    ' Parsing uses the en-US culture so "." is the decimal separator whatever the
                    ' system locale; text that fails to parse leaves Val at 0, which the clamp
                    ' below can then raise to the bottom value.
                    Decimal.TryParse(InternalValue, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), Val)
                    Val = CDec(Val / StepDivisor)
                    If Val < Var.ContinuousProperties.BottomValue Then Val = Var.ContinuousProperties.BottomValue
                    If Val > Var.ContinuousProperties.UpperValue Then Val = Var.ContinuousProperties.UpperValue
                    ' NoEvent is False here, so nudThreshold_ValueChanged runs and rewrites
                    ' TrapThreshold from the clamped value; the stored text is restored a few
                    ' lines below.
                    nudThreshold.Value = Val
                Case TextFileVariable.TextFileVariableType.Discrete
                    If Var.DiscreteProperties.ValuesList(0) <> "!" Then
                        cmbThreshold.Items.Clear()
                        cmbThreshold.Items.AddRange(Var.DiscreteProperties.ValuesList)
                        ' If the stored text is not one of the listed values, nothing gets
                        ' selected and the node keeps its icon until the user picks a value.
                        cmbThreshold.SelectedItem = InternalValue
                    Else
                        txtThreshold.Text = InternalValue
                    End If
                Case Else
                    txtThreshold.Text = InternalValue
            End Select

            lblUnit.Text = Var.Unit
            ' Putting back the text saved at the start undoes any rewrite by the control handlers
            ' triggered above, so merely selecting a node never changes its stored threshold.
            NodeInfo.TrapThreshold = InternalValue

            NoEvent = True
            ' Only positive stored values are pushed into the spinners; with NoEvent set, their
            ' handlers write the value back to the node without running the duplicate check.
            If NodeInfo.TrapGroup > 0 Then nudTrapGroup.Value = NodeInfo.TrapGroup
            If NodeInfo.TrapNumber > 0 Then nudTrapNumber.Value = NodeInfo.TrapNumber
            NoEvent = False
            VerifyTrapGroupAndNumber(False, trvTrap.SelectedNode)
            tsbRemoveTrapNode.Enabled = True

        End If

    End Sub
    Private Sub chkTrapEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkTrapEnable.CheckedChanged
        ' With no selected trap there is nothing to update, so the handler does nothing at all.
        If trvTrap.SelectedNode IsNot Nothing Then
            Dim NodeInfo = DirectCast(trvTrap.SelectedNode.Tag, TrapNodeInfo)
            If chkTrapEnable.Checked Then
                NodeInfo.TrapEnabled = "YES"
                pnlTrap.Enabled = True

                ' A node being added, or checked by the user, takes a free number; a node that
                ' AfterSelect only shows (NoEvent) keeps its stored group and number.
                If AddingTrapNode OrElse Not NoEvent Then SetFreeTrapNumber()

            Else
                ' A disabled trap keeps its threshold, group and number; only the flag changes and
                ' the panel is greyed out.
                NodeInfo.TrapEnabled = "NO"
                pnlTrap.Enabled = False
            End If
            If Not SettingFromFile Then _TrapChanged = True
            VerifyApplyButton(False)
        End If
    End Sub
    Private Sub txtThreshold_TextChanged(sender As Object, e As EventArgs) Handles txtThreshold.TextChanged
        If trvTrap.SelectedNode IsNot Nothing Then
            Dim NodeInfo = DirectCast(trvTrap.SelectedNode.Tag, TrapNodeInfo)
            NodeInfo.TrapThreshold = txtThreshold.Text
            ' An empty threshold shows image 4 and any text shows image 3.
            Dim ImageIndex As Integer = 3
            If String.IsNullOrEmpty(NodeInfo.TrapThreshold) Then ImageIndex = 4

            trvTrap.SelectedNode.ImageIndex = ImageIndex
            trvTrap.SelectedNode.SelectedImageIndex = ImageIndex
            If Not SettingFromFile Then _TrapChanged = True
            VerifyApplyButton(False)
        End If
    End Sub
    Private Sub nudThreshold_ValueChanged(sender As Object, e As EventArgs) Handles nudThreshold.ValueChanged
        ' Skipped while NoEvent is set, which covers the loops in SetFreeTrapNumber and the
        ' syncing done by AfterSelect.
        If (Not NoEvent) AndAlso trvTrap.SelectedNode IsNot Nothing Then
            Dim NodeInfo = DirectCast(trvTrap.SelectedNode.Tag, TrapNodeInfo)
            Dim StepDivisor As Double = (10 ^ Math.Ceiling(-Math.Log10(CType(NodeInfo.SourceNode.Tag, MibNodeInfo).SourceVar.ContinuousProperties.StepValue)))
            ' The spinner value is turned back into stored form: 25.5 with step 0.1 (divisor 10)
            ' is stored as "255", always with an en-US decimal point.
            NodeInfo.TrapThreshold = (Convert.ToDouble(nudThreshold.Value) * StepDivisor).ToString(New Globalization.CultureInfo("En-US"))

            trvTrap.SelectedNode.ImageIndex = 3
            trvTrap.SelectedNode.SelectedImageIndex = 3
            If Not SettingFromFile Then _TrapChanged = True
        End If
    End Sub
    Private Sub cmbThreshold_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbThreshold.SelectedIndexChanged
        If trvTrap.SelectedNode IsNot Nothing Then
            Dim NodeInfo = DirectCast(trvTrap.SelectedNode.Tag, TrapNodeInfo)
            ' When nothing is selected the previous threshold is kept, but the icon drops to 4.
            If cmbThreshold.SelectedItem IsNot Nothing Then NodeInfo.TrapThreshold = CStr(cmbThreshold.SelectedItem)

            Dim ImageIndex As Integer = 3
            If cmbThreshold.SelectedItem Is Nothing Then ImageIndex = 4

            trvTrap.SelectedNode.ImageIndex = ImageIndex
            trvTrap.SelectedNode.SelectedImageIndex = ImageIndex
            If Not SettingFromFile Then _TrapChanged = True
            VerifyApplyButton(False)
        End If
    End Sub
    Private Sub nudTrapGroup_ValueChanged(sender As Object, e As EventArgs) Handles nudTrapGroup.ValueChanged
        If trvTrap.SelectedNode IsNot Nothing Then
            Dim NodeInfo = DirectCast(trvTrap.SelectedNode.Tag, TrapNodeInfo)
            ' The group is written to the node first; only a user change also runs the duplicate
            ' check with a message and records LastGroup.
            NodeInfo.TrapGroup = CInt(nudTrapGroup.Value)
            If Not NoEvent Then
                VerifyTrapGroupAndNumber(True)
                LastGroup = CInt(nudTrapGroup.Value)
            End If
            If Not SettingFromFile Then _TrapChanged = True
            VerifyApplyButton(False)
        End If
    End Sub
    Private LastGroup As Integer
    Private NoEvent As Boolean
    Private Sub nudTrapNumber_ValueChanged(sender As Object, e As EventArgs) Handles nudTrapNumber.ValueChanged
        If trvTrap.SelectedNode IsNot Nothing Then
            Dim NodeInfo = DirectCast(trvTrap.SelectedNode.Tag, TrapNodeInfo)
            ' The number is written first; the duplicate check with a message runs only when
            ' NoEvent is False.
            NodeInfo.TrapNumber = CInt(nudTrapNumber.Value)
            If Not NoEvent Then
                VerifyTrapGroupAndNumber(True)
            End If
            If Not SettingFromFile Then _TrapChanged = True
            VerifyApplyButton(False)
        End If
    End Sub

    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click
        Dim saveFile As New SaveFileDialog()
        saveFile.Filter = "*.tsc|*.tsc"
        If saveFile.ShowDialog() <> DialogResult.Cancel Then
            ' The saved file holds exactly the text btnApply_Click would upload, so it can be
            ' opened again through tsbOpen_Click.
            Dim trapConfig = GetTrapFileContentFromGui()
            Try
                IO.File.WriteAllText(saveFile.FileName(), trapConfig)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub
    Private Sub tsbOpen_Click(sender As Object, e As EventArgs) Handles tsbOpen.Click
        Dim OpenFile As New OpenFileDialog()
        OpenFile.Filter = "*.tsc|*.tsc"
        If OpenFile.ShowDialog() <> DialogResult.Cancel Then
            Dim line_src As String()
            Try
                ' ReadAllLines splits on CR, LF or CRLF, so files written with the LF endings used
                ' by GetTrapFileContentFromGui load cleanly.
                line_src = IO.File.ReadAllLines(OpenFile.FileName)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try

            ' Unlike Download, opening a file first empties the address list as well as the tree,
            ' so the file replaces the whole configuration.
            lstIpAddresses.Items.Clear()
            trvTrap.Nodes.Clear()
            SettingFromFile = True
            SetTrapTreeFromFile(line_src)
            SettingFromFile = False
            ' This refresh runs after SettingFromFile is reset, so the handlers it triggers can
            ' mark the configuration as changed and let Apply become enabled.
            trvTrap_AfterSelect(Nothing, Nothing)
        End If
    End Sub
    Private Sub tsbRemoveTrapNode_Click(sender As Object, e As EventArgs) Handles tsbRemoveTrapNode.Click
        Dim BaseNode As TreeNode = trvTrap.SelectedNode
        Dim msg As String = ""
        ' A leaf is called a field and any node with children a sub-tree.
        If BaseNode.Nodes.Count = 0 Then
            msg = "Remove " & BaseNode.Text & " field?"
        Else
            If BaseNode.Text.StartsWith("Main") OrElse BaseNode.Text.StartsWith("Slot") Then
                msg = "Remove " & BaseNode.Text & " sub-tree?"
            Else
                msg = "Remove " & BaseNode.Text & " sub-tree?"
            End If
        End If
        If CMessageBox.Show(msg, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        RemovingTrapNode = True
        ' RemoveTrapNode also removes ancestors left empty; the flag is set while the tree changes
        ' the selection during removal.
        RemoveTrapNode(trvTrap.SelectedNode)
        RemovingTrapNode = False

        ' After a removal the button stays enabled only if the tree still has a selected node and
        ' the panel is not read-only.
        tsbRemoveTrapNode.Enabled = (trvTrap.SelectedNode IsNot Nothing) And (Not _ReadOnly)
        If Not SettingFromFile Then _TrapChanged = True
        VerifyApplyButton(False)
    End Sub
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Me.Cursor = Cursors.WaitCursor
        ' The panel is a child control, so its screen position comes from PointToScreen rather
        ' than from Left and Top.
        Dim FormLoc As Point = Me.PointToScreen(Point.Empty)
        Dim dlg As New dlgConnecting()
        dlg.Left = CInt(FormLoc.X + (Me.Width - dlg.Width) / 2)
        dlg.Top = CInt(FormLoc.Y + (Me.Height - dlg.Height) / 2)
        dlg.lbl.Text = "Applying changes ..."
        dlg.PictureBox1.Image = My.Resources.upload
        dlg.Show(Me)

        _ParentManager.DisableMenu()
        Application.DoEvents()

        Dim trapConfig = GetTrapFileContentFromGui()
        ' Each character becomes one byte through Asc, matching the one-byte-per-character text
        ' the file format uses.
        Dim hexConfig(trapConfig.Length - 1) As Byte
        For i = 0 To trapConfig.Length - 1
            hexConfig(i) = CByte(Asc(trapConfig(i)))
        Next

        Do

            Try
                ' The file is uploaded to a temporary path first and moved into place over telnet
                ' below.
                _ParentManager.ParentMainframe.AssociatedFrame.UploadData(hexConfig, "/tmp/SnmpTrapDataBaseFile", Nothing)
            Catch ex As Exception
                dlg.Close()
                _ParentManager.EnableMenu()
                If MsgBox("Error uploading SnmpTrapDataBaseFile file: " & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry Then
                    ' Retry restarts the outer loop, which uploads the file again.
                    Continue Do
                Else
                    Exit Sub
                End If

            End Try

            ' A telnet session is opened only when the primary session is not already connected.
            If Not _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                Do
                    Try
                        _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Common.Mfr2SyremexPassword)
                    Catch ex As Exception
                        dlg.Close()
                        _ParentManager.EnableMenu()
                        If MsgBox("Error opening session: " & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry Then
                            ' Inside this inner loop Continue Do retries only the connection; the
                            ' upload is not repeated.
                            Continue Do
                        Else
                            Exit Sub
                        End If
                    End Try
                    ' A successful connect leaves the inner loop and goes on to the move.
                    Exit Do
                Loop
            End If
            Try
                ' The move runs as a single shell command over the session, with 5000 passed as
                ' the Write call's timeout argument.
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("mv /tmp/SnmpTrapDataBaseFile /tmp/user_ram/SnmpDataBase/SnmpTrapDataBaseFile", 5000)
            Catch ex As Exception
                dlg.Close()
                _ParentManager.EnableMenu()
                If MsgBox("Error moving SnmpTrapDataBaseFile file to final destination: " & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry Then
                    ' Retry here restarts the outer loop, so the upload is repeated before the
                    ' move is tried again.
                    Continue Do
                Else
                    ' Cancelling closes the session before returning, since it may have been
                    ' opened just above.
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Exit Sub
                End If
            End Try

            ' Upload and move both succeeded, so the loop ends.
            Exit Do
        Loop
        _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
        ' The state panel shows what was just sent, taken from the service checkbox, with the same
        ' colours SetTrapTreeFromFile uses.
        If chkTrapServiceEnable.Checked Then
            pnlTrapServiceState.Text = "Trap Service Enabled"
            pnlTrapServiceState.BackColor = Color.Yellow
            pnlTrapServiceState.BackColor2 = Color.YellowGreen
        Else
            pnlTrapServiceState.Text = "Trap Service Disabled"
            pnlTrapServiceState.BackColor = Color.Gainsboro
            pnlTrapServiceState.BackColor2 = Color.DarkGray
        End If
        dlg.Close()
        _ParentManager.EnableMenu()
        Me.Cursor = Cursors.Default
        _ParentManager.Activate()
    End Sub
#End Region

    ''' <summary>
    ''' Builds one board's node with a child for each variable that passes the hidden, IsS and path
    ''' filters, sorted by OID position. The TreeNode is returned as Object.
    ''' </summary>
    Private Function GetSlotNodeFromBoard(ByVal Board As Board, Optional ByVal MenuFilters() As String = Nothing) As Object
        'Adding only valid fields to current board
        Dim BoardOids As New List(Of Integer)
        For Each thisVar As Board.MenuVariable In Board.Variables
            ' Hidden variables are kept only when ShowHiddenFields is True; variables with IsS set
            ' are always left out.
            If (Not thisVar.IsHidden Or _ShowHiddenFields) And Not thisVar.IsS Then
                'Check MIB filters
                Dim AddIt As Boolean = True
                If MenuFilters IsNot Nothing Then
                    For Each filter As String In MenuFilters
                        If thisVar.Path.Contains(filter) Then
                            AddIt = False
                            Exit For
                        End If
                    Next
                End If

                If AddIt Then
                    ' The explicit OIDPart is used only when the mainframe's software revision is
                    ' known and at least "1.99" and the part is not -1: revision "2.0" with part
                    ' 12 gives 12, while an unknown revision with Index 9 gives 12 as well,
                    ' through Index + 3.
                    If (Not Board.ParentMainframe.SwRev.IsEmpty) AndAlso Board.ParentMainframe.SwRev.IsGreaterOrEqualsTo("1.99") AndAlso thisVar.OIDPart <> -1 Then
                        BoardOids.Add(thisVar.OIDPart)
                    Else
                        BoardOids.Add(thisVar.Index + 3)
                    End If
                End If
            End If
        Next
        ' Sorting makes the children appear in ascending OID order, the order AddTrapNode later
        ' keeps when it inserts traps.
        BoardOids.Sort()

        'Create node for current board
        Dim slotText As String
        If Board.Location = MyClasses.Mainframe.Board.BoardLocation.card_Main Then
            slotText = "mainframe"
        ElseIf Board.Location = MyClasses.Mainframe.Board.BoardLocation.HighPower Then
            slotText = "hppwu"
        ElseIf Board.Location = MyClasses.Mainframe.Board.BoardLocation.LowPower Then
            slotText = "lppsu"
        Else
            ' Any other location is named by its number, so location 4 gives "slot4";
            ' SetTrapTreeFromFile and GetTrapFileContentFromGui rely on this "slot" prefix.
            slotText = "slot" & CInt(Board.Location).ToString
        End If


        'Add root node to current board
        Dim slotNode As New TreeNode(slotText, 1, 1)

        'Add enabled variables to current board
        For Each iOid In BoardOids

            ' Each collected position is turned back into its variable by OID part.
            Dim thisVar As Board.MenuVariable = Board.Variables.GetItemByOIDPart(iOid)

            Dim VarName As String = NewMIB.GetMibVarName(slotText & "\" & thisVar.Name)
            Dim varNode As New TreeNode(VarName, 3, 3)
            ' The key is "board\name", which AddTrapNode and SetTrapTreeFromFile pass to
            ' Nodes.Find.
            varNode.Name = slotText & "\" & VarName
            Dim NodeInfo As New MibNodeInfo
            ' The board's SlotOidNode is kept with the variable so the OID can be rebuilt from the
            ' node alone.
            NodeInfo.SlotOidNode = Board.SlotOidNode
            NodeInfo.SourceVar = thisVar
            varNode.Tag = NodeInfo
            slotNode.Nodes.Add(varNode)
        Next
        Return slotNode

    End Function

#Region "Trap set"
    Private SettingFromFile As Boolean
    ''' <summary>
    ''' Parses trap-file lines into the trap tree. Each data line holds seven bracketed fields: OID,
    ''' enabled, threshold, destination IP, group, number and description. Lines beginning with "#"
    ''' start a board section and "Enable=" sets the service checkbox. Callers set SettingFromFile
    ''' around the call.
    ''' </summary>
    Private Sub SetTrapTreeFromFile(lines As String())
        Dim CurBoard As String = String.Empty
        Dim Halt As Boolean = False
        Dim SkipBoard As Boolean = False

        Dim SourceFileIpAddresses As New List(Of String)

        For Each line As String In lines
            If line.Length = 0 Then Continue For

            If line.StartsWith("Enable=") Then
                ' Only the exact text "yes" after "=" enables the service; anything else disables
                ' it.
                If line.Split("="c)(1) = "yes" Then
                    chkTrapServiceEnable.Checked = True
                    pnlTrapServiceState.Text = "Trap Service Enabled"
                    pnlTrapServiceState.BackColor = Color.Yellow
                    pnlTrapServiceState.BackColor2 = Color.YellowGreen
                Else
                    chkTrapServiceEnable.Checked = False
                    pnlTrapServiceState.Text = "Trap Service Disabled"
                    pnlTrapServiceState.BackColor = Color.Gainsboro
                    pnlTrapServiceState.BackColor2 = Color.DarkGray
                End If
            ElseIf line.StartsWith("#") Then
                'Board comment
                If line.StartsWith("#Main") OrElse (line.StartsWith("#Slot") And line.Contains("EK-")) Then
                    ' The board name is the text between the first "(" and the first ")": "#Slot3
                    ' (EK-ABC)" gives first = 8 and a length of 6, so "EK-ABC".
                    Dim first As Integer = line.IndexOf("(") + 1
                    Dim last As Integer = line.IndexOf(")") - first
                    ''Get current board from file, to skip variables of different boards
                    CurBoard = line.Substring(first, last)
                End If
                ' Every "#" line, the column header included, clears the halt and the
                ' accepted-mismatch state for the lines that follow.
                Halt = False
                SkipBoard = False
            ElseIf Not Halt Then
                ' Splitting on "]" and trimming whitespace and "[" turns "[5.12]   [YES]" into
                ' "5.12" and "YES"; the text after the last "]" becomes an extra, unused item.
                Dim lineItems() As String = line.Split("]"c)
                For i = 0 To lineItems.Length - 1
                    lineItems(i) = lineItems(i).TrimStart(New Char() {}).Trim("["c)
                Next
                ' The first OID component minus 2 gives the slot: "5.12" means slot 3 and "1.x"
                ' gives -1, which means the main board.
                Dim slotNumber As SByte = CSByte(CDbl(lineItems(0).Split("."c)(0)) - 2)
                ' The second component is the variable's OID part within the board and must fit in
                ' a byte.
                Dim VarOIDPart As Byte = CByte(lineItems(0).Split("."c)(1))
                Dim curBoardStruct As Board
                Dim boardStringName As String
                If slotNumber = -1 Then
                    curBoardStruct = _ParentManager.ParentMainframe.AssociatedFrame.MainBoard
                    boardStringName = "mainframe"
                Else
                    curBoardStruct = _ParentManager.ParentMainframe.AssociatedFrame.Slots(CByte(slotNumber))
                    boardStringName = "slot" & CInt(slotNumber).ToString
                End If

                ' An empty slot is reported once and halts the rest of the section until the next
                ' "#" line.
                If curBoardStruct.BoardName Is Nothing Then
                    Dim boardName As String = "Slot " & CInt(slotNumber).ToString
                    If slotNumber = -1 Then boardName = "Main board"
                    CMessageBox.Show("Unable to retrieve the information about " & boardName & ": the slot is empty.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Halt = True
                    Continue For
                End If

                'The 2 boards are different: warn the user
                If CurBoard IsNot String.Empty And CurBoard <> "Main" Then
                    ' A board that differs from the one named in the file asks the user once: No
                    ' skips the rest of the section, and Yes accepts it without asking again until
                    ' the next "#" line.
                    If curBoardStruct.BoardName <> CurBoard And Not SkipBoard Then
                        Dim boardName As String = "Slot " & CInt(slotNumber).ToString
                        If slotNumber = -1 Then boardName = "Main board"
                        Dim Result = CMessageBox.Show("Unable to retrieve the information about " & boardName & ": the current board (" & curBoardStruct.BoardName & ") is different from board on database file (" & CurBoard & ")." & vbNewLine & "Keep anyway?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                        If Result = DialogResult.No Then
                            Halt = True
                            Continue For
                        Else
                            SkipBoard = True
                        End If
                    End If
                End If

                ' A missing variable or a name that differs from the line's description only skips
                ' this line; the rest of the section still loads.
                Dim variable As Board.MenuVariable = curBoardStruct.Variables.GetItemByOIDPart(VarOIDPart)

                If variable Is Nothing Then
                    Dim boardName As String = "Slot " & CInt(slotNumber).ToString
                    If slotNumber = -1 Then boardName = "Main board"
                    CMessageBox.Show("Unable to retrieve the information about " & boardName & ": field number " & VarOIDPart & " not exists.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Continue For
                End If

                ' The description field must equal the variable name, which is the default
                ' Description that AddTrapNode gives a new trap.
                If variable.Name.Trim <> lineItems(6).Trim Then
                    Dim boardName As String = "Slot " & CInt(slotNumber).ToString
                    CMessageBox.Show("Field number " & VarOIDPart & " is relative to " & variable.Name & "." & vbNewLine & "Database file relate it to " & lineItems(6) & ".", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Continue For

                End If

                Dim VarName As String = NewMIB.GetMibVarName(boardStringName & "\" & variable.Name)
                Dim BoardNode As TreeNode()
                BoardNode = trvTrapMib.Nodes.Find(boardStringName & "\" & VarName, True)
                ' For "Alarm Status" the lookup uses the raw variable name as the key instead of
                ' the converted MIB name.
                If variable.Name = "Alarm Status" Then BoardNode = trvTrapMib.Nodes.Find(boardStringName & "\" & variable.Name, True)

                Dim VarNodeArray As TreeNode() = BoardNode
                Dim VarNodeCount As Integer = VarNodeArray.Length
                If VarNodeCount > 0 Then
                    ' When several nodes match the key, the last one found is used.
                    Dim VarNode As TreeNode = VarNodeArray(VarNodeCount - 1)
                    'We can add to TrapBoard the node in BoardDestination located at path FullPath
                    Dim TrapNode As TreeNode() = trvTrap.Nodes.Find(VarNode.FullPath, True)
                    ' The writer repeats every variable once per destination IP, so only the first
                    ' line for a variable adds a node; later lines for it contribute only their IP
                    ' address.
                    If TrapNode.Length = 0 Then
                        ' AddTrapNode's defaults and its automatic free number are overwritten
                        ' right away by the file's values, which win.
                        Dim addedNode As TreeNode = AddTrapNode(VarNode)
                        Dim nodeInfo = DirectCast(addedNode.Tag, TrapNodeInfo)
                        nodeInfo.TrapEnabled = lineItems(1)
                        nodeInfo.TrapThreshold = lineItems(2)
                        nodeInfo.TrapGroup = CInt(lineItems(4))
                        nodeInfo.TrapNumber = CInt(lineItems(5))
                        nodeInfo.Description = lineItems(6)
                        addedNode.ImageIndex = 3
                        addedNode.SelectedImageIndex = 3
                    End If
                    ' Addresses are gathered without duplicates and appended to the list only
                    ' after every line has been read.
                    If Not SourceFileIpAddresses.Contains(lineItems(3)) Then SourceFileIpAddresses.Add(lineItems(3))
                End If
            End If
        Next
        'If the user reach this code, it means that he agree to add this trap group to the list
        lstIpAddresses.Items.AddRange(SourceFileIpAddresses.ToArray)
    End Sub
#End Region

#Region "Map file"

    ''' <summary>
    ''' Copies a trvTrapMib node into trvTrap: it first creates any missing ancestors, then adds a
    ''' variable with default trap settings, or walks a board's children one by one. It returns the
    ''' new trap node for a variable and Nothing for a board.
    ''' </summary>
    Private Function AddTrapNode(ByVal sourceNode As TreeNode) As TreeNode
        Dim Nodes = sourceNode.FullPath.Split("\"c)

        Dim ParentNodePath As String = ""
        ' For a variable only the ancestors are built, and the variable is added afterwards; for a
        ' board node the board itself is the last path built.
        Dim stopIndex As Integer = (Nodes.Length - 2)

        Dim NodeInfo = DirectCast(sourceNode.Tag, MibNodeInfo)
        If NodeInfo Is Nothing Then stopIndex = Nodes.Length - 1

        ' Each pass builds one more prefix of the path: "slot3" and then, for deeper paths,
        ' "slot3\Name".
        For buildIndex = 0 To stopIndex
            ParentNodePath = ""
            For nodeIndex = 0 To buildIndex
                ParentNodePath &= Nodes(nodeIndex) & "\"
            Next
            ParentNodePath = ParentNodePath.Remove(ParentNodePath.Length - 1)

            If trvTrap.Nodes.Find(ParentNodePath, True).Length = 0 Then
                If Not ParentNodePath.Contains("\") Then
                    ' A top-level path becomes a trvTrap root keyed by its own text, so later Find
                    ' calls and DragEnter can locate it.
                    Dim newNode As New TreeNode(ParentNodePath, 1, 1)
                    newNode.Name = ParentNodePath
                    trvTrap.Nodes.Add(newNode)
                Else
                    Dim basePath As String = ParentNodePath.Substring(0, ParentNodePath.LastIndexOf("\"))
                    trvMIB.Nodes.Find(basePath, True)(0).Nodes.Add(ParentNodePath, Nodes(buildIndex))
                    Dim trapMibNode = trvTrapMib.Nodes.Find(ParentNodePath, True)(0)

                    trvMIB.Nodes.Find(basePath, True)(0).Nodes.Item(trvMIB.Nodes.Find(basePath, True)(0).Nodes.Count - 1).Tag = trapMibNode.Index

                End If
            End If
        Next

        ' A board node has no MibNodeInfo, so each child is added in turn, and each of those
        ' additions selects its new node.
        If NodeInfo Is Nothing Then
            'Se node.tag è nothing si tratta di un node dell'albero della mib. Procedi ricorsivamente per sua prole
            For Each cn As TreeNode In sourceNode.Nodes
                AddTrapNode(cn)
            Next
        Else
            'E'una varibile, effettua l'inserimento nell'albero del progetto mappe
            Dim TargetNode As New TreeNode(sourceNode.Text)
            ' The key is the source FullPath, which is what DragEnter and SetTrapTreeFromFile
            ' search for to avoid adding the same trap twice.
            TargetNode.Name = sourceNode.FullPath
            TargetNode.ImageIndex = 4
            TargetNode.SelectedImageIndex = 4
            Dim trapInfo As New TrapNodeInfo
            With trapInfo
                .SourceNode = sourceNode
                ' The OidPart uses the same fallback as the MIB view: "SlotOidNode.OIDPart", or
                ' Index + 3 when the part is -1.
                If (Not NodeInfo.SourceVar.OIDPart = -1) Then
                    .OidPart = CStr(NodeInfo.SlotOidNode) & "." & CStr(NodeInfo.SourceVar.OIDPart)
                Else
                    .OidPart = CStr(NodeInfo.SlotOidNode) & "." & CStr(NodeInfo.SourceVar.Index + 3)
                End If
                ' New traps start enabled at group 1 and number 1; selecting the node below
                ' replaces these with the group shown in the spinner and the lowest free number.
                .TrapEnabled = "YES"
                .TrapGroup = 1
                .TrapNumber = 1
                .Description = NodeInfo.SourceVar.Name
            End With
            TargetNode.Tag = trapInfo

            ' While this flag is set, the selection made below runs SetFreeTrapNumber through
            ' chkTrapEnable_CheckedChanged.
            AddingTrapNode = True
            ' ParentNodePath still holds the board path from the loop, which is the parent for the
            ' new trap.
            Dim DestinationNode = trvTrap.Nodes.Find(ParentNodePath, True)(0)
            If DestinationNode.Nodes.Count = 0 Then
                DestinationNode.Nodes.Add(TargetNode)
            Else
                ' Traps are kept in source order: with traps from source indexes 2 and 7 present,
                ' a dropped index 5 goes between them; a higher index than all of them is
                ' appended.
                For i As Integer = 0 To DestinationNode.Nodes.Count - 1
                    ' Nodes tagged with an Integer hold no source node, so they take no part in
                    ' the ordering.
                    If TypeOf DestinationNode.Nodes(i).Tag Is Integer Then Continue For
                    If DestinationNode.Nodes(i).Tag.SourceNode.Index > sourceNode.Index Then
                        DestinationNode.Nodes.Insert(i, TargetNode)
                        GoTo ReturnTargetNode
                    End If
                Next
                DestinationNode.Nodes.Add(TargetNode)
            End If
ReturnTargetNode:
            TargetNode.EnsureVisible()
            ' Selecting the new node shows its controls and gives it a free trap number while
            ' AddingTrapNode is still True.
            trvTrap.SelectedNode = TargetNode
            AddingTrapNode = False
            cmbThreshold.Text = ""
            ' Clearing a text box that held text raises txtThreshold_TextChanged, which writes an
            ' empty threshold into the new node; file loads overwrite it afterwards.
            txtThreshold.Clear()
            Return TargetNode
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Removes the node and then any ancestor left with no children: removing the only trap under
    ''' "slot3" also removes "slot3", while a board that has other traps stays.
    ''' </summary>
    Private Sub RemoveTrapNode(ByVal node As TreeNode)
        Dim parentNode As TreeNode = node.Parent
        If parentNode IsNot Nothing AndAlso parentNode.Nodes.Count > 1 Then parentNode = Nothing

        node.Remove()
        If parentNode IsNot Nothing Then RemoveTrapNode(parentNode)

    End Sub
    Private Sub SetFreeTrapNumber()
        ' Picks the lowest number from 1 to 65535 not used by another enabled node in the current
        ' group. If all are used, it stays at 65535. NoEvent keeps the number's handler from
        ' showing the duplicate message for each number tried.
        Dim WasNoEvent As Boolean = NoEvent
        ' NoEvent is saved and restored rather than simply cleared, because the caller may have
        ' set it itself.
        NoEvent = True
        For i = 1 To UShort.MaxValue
            nudTrapNumber.Value = i
            If VerifyTrapGroupAndNumber(False) Then Exit For
        Next
        NoEvent = WasNoEvent
        ' Calling both handlers directly writes the chosen number and the shown group into the
        ' selected node, even if the spinner values did not change.
        nudTrapNumber_ValueChanged(Nothing, Nothing)
        nudTrapGroup_ValueChanged(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Returns False when an enabled trap other than the selected one already uses the group and
    ''' number shown in the spinners. It walks the whole tree when node is Nothing and stops at the
    ''' first clash.
    ''' </summary>
    Private Function VerifyTrapGroupAndNumber(ByVal ShowUI As Boolean, Optional ByVal node As TreeNode = Nothing) As Boolean
        If node Is Nothing Then
            'Go through all nodes (root)
            For Each tNode As TreeNode In trvTrap.Nodes
                If Not VerifyTrapGroupAndNumber(ShowUI, tNode) Then Return False
            Next
        ElseIf node.Nodes.Count > 0 Then
            'Go recursively through all nodes
            For Each tNode As TreeNode In node.Nodes
                If Not VerifyTrapGroupAndNumber(ShowUI, tNode) Then Return False
            Next
        ElseIf node IsNot trvTrap.SelectedNode Then
            'Check for group and number duplicated
            Dim TrapInfo = DirectCast(node.Tag, TrapNodeInfo)
            ' Disabled traps never clash: an enabled trap at group 1 number 2 blocks 1/2, while a
            ' disabled one at 1/2 leaves it free.
            If (TrapInfo.TrapEnabled = "YES" AndAlso TrapInfo.TrapGroup = nudTrapGroup.Value) And TrapInfo.TrapNumber = nudTrapNumber.Value Then
                If ShowUI Then CMessageBox.Show("Trap Group and Number combination already in use.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Decides whether Apply and Save are enabled: thresholds must be set while the trap panel is
    ''' active, the address list and the trap tree must be both empty or both filled, and there must
    ''' be an unapplied change outside read-only mode.
    ''' </summary>
    Private Function VerifyApplyButton(ByVal showUI As Boolean) As Boolean
        Dim RetValue As Boolean = True
        If chkTrapEnable.Checked Then
            If chkTrapEnable.Checked AndAlso pnlTrap.Visible Then
                'Dotted variable MUST have a threshold (and a group and a trap number ...)
                For Each baseNode As TreeNode In trvTrap.Nodes
                    For Each tnode As TreeNode In baseNode.Nodes
                        Dim TrapInfo = DirectCast(tnode.Tag, TrapNodeInfo)
                        If TrapInfo.TrapThreshold Is Nothing Then
                            RetValue = False
                            Exit For
                        End If
                    Next
                Next
            End If
        End If
        ' Destinations without traps, or traps without destinations, cannot be applied.
        If lstIpAddresses.Items.Count <> 0 AndAlso trvTrap.Nodes.Count = 0 Then
            RetValue = False
        End If
        If lstIpAddresses.Items.Count = 0 AndAlso trvTrap.Nodes.Count <> 0 Then
            RetValue = False
        End If

        ' Save always follows Apply, so a configuration that cannot be applied cannot be saved
        ' either.
        btnApply.Enabled = RetValue And (Not _ReadOnly) And _TrapChanged
        tsbSave.Enabled = btnApply.Enabled
        ' An empty tree makes the result False, but only after the buttons have been set, so
        ' clearing both lists can still enable Apply.
        If trvTrap.Nodes.Count = 0 Then
            RetValue = False
        End If

        Return RetValue
    End Function
    ''' <summary>
    ''' Builds the trap file text with LF line endings: an Enable= line, a column header, then for
    ''' each board a "#Main" or "#SlotN" line naming the board, followed by its rows.
    ''' SetTrapTreeFromFile reads this same layout back.
    ''' </summary>
    Private Function GetTrapFileContentFromGui() As String
        Dim trapConfig As String = ""
        trapConfig &= "Enable=" & IIf(chkTrapServiceEnable.Checked, "yes", "no") & vbLf
        trapConfig &= "#                TRAP    TRAP THRESHOLD  IP TRAP DEST            TRAP GROUP  TRAP NUMBER  DESCRIPTION" & vbLf
        For Each bNode As TreeNode In trvTrap.Nodes
            Dim curBord As Integer
            ' Board names come from AddTrapNode's root text; for "slot3", Substring(4) gives 3,
            ' which selects the slot whose name goes on the "#Slot3 (...)" line.
            If bNode.Text = "mainframe" Then
                curBord = -1
                trapConfig &= "#Main (" & _ParentManager.ParentMainframe.AssociatedFrame.MainBoard.BoardName & ")" & vbLf
            Else
                curBord = CInt(bNode.Text.Substring(4))
                trapConfig &= "#Slot" & curBord & " (" & _ParentManager.ParentMainframe.AssociatedFrame.Slots(CByte(curBord)).BoardName & ")" & vbLf
            End If
            ' The IP loop is outside the variable loop, so two addresses and three traps give six
            ' rows, grouped by address.
            For Each IpAddress As String In lstIpAddresses.Items
                For Each oNode As TreeNode In bNode.Nodes
                    Dim nodeInfo As TrapNodeInfo = DirectCast(oNode.Tag, TrapNodeInfo)
                    ' Each bracketed field is padded to a fixed column: OID "5.12" is 4
                    ' characters, so 11 spaces follow "[5.12]"; the other fields pad to 6, 14, 22,
                    ' 10 and 11 in the same way.
                    trapConfig &= "[" & nodeInfo.OidPart & "]" & StrDup(15 - nodeInfo.OidPart.Length, " ")
                    trapConfig &= "[" & nodeInfo.TrapEnabled & "]" & StrDup(6 - nodeInfo.TrapEnabled.Length, " ")
                    trapConfig &= "[" & nodeInfo.TrapThreshold & "]" & StrDup(14 - nodeInfo.TrapThreshold.Length, " ")
                    trapConfig &= "[" & IpAddress & "]" & StrDup(22 - IpAddress.Length, " ")
                    trapConfig &= "[" & nodeInfo.TrapGroup & "]" & StrDup(10 - nodeInfo.TrapGroup.ToString.Length, " ")
                    trapConfig &= "[" & nodeInfo.TrapNumber & "]" & StrDup(11 - nodeInfo.TrapNumber.ToString.Length, " ")
                    trapConfig &= "[" & nodeInfo.Description & "]" & vbLf
                Next
            Next
        Next
        Return trapConfig
    End Function

#End Region

End Class
