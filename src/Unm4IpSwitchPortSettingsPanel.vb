' A Windows Forms panel that edits the settings of one switch port: port mode and PVID, the QoS
' scheme with either a PCP value or an Ethertype/priority table, a list of static MAC addresses,
' and broadcast, multicast and unicast frame limits. The constructor copies the port's current
' values into the controls, and the event handlers keep the dependent controls shown or enabled as
' the user edits. btnApply_Click checks every field first and writes to the port only after all
' checks pass, so a rejected edit leaves the port untouched. Static MACs are held on the port
' without separators but shown here as colon-separated pairs, and a frame limit of zero means that
' limit is off. The panel can be dragged by its top strip, flashes its border on Activate, and
' asks its owner to close it through the CloseButtonClick event.
Imports System.Text.RegularExpressions

Public Class Unm4IpSwitchPortSettingsPanel
    ''' <summary>
    ''' Six hex pairs joined by ':' or '-', anchored at both ends, so "00:1A:2b:3C:4d:5E" matches.
    ''' Each separator is matched on its own, so a mix such as "00-1A:2b:3C:4d:5E" also passes.
    ''' </summary>
    Dim pattern As String = "^([0-9A-Fa-f]{2}[:-]){5}([0-9A-Fa-f]{2})$"
    ''' <summary>
    ''' Holds the last regex result for CellEndEdit and btnApply_Click; only its Success flag is
    ''' read.
    ''' </summary>
    Dim mc As Match
    ''' <summary>
    ''' The port this panel reads from in the constructor and writes to in btnApply_Click.
    ''' </summary>
    Dim parentPort As Unm4IpSwitchPort

    Friend Sub New(parentPort As Unm4IpSwitchPort)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.parentPort = parentPort

        ' "access" selects index 0 and any other value selects index 1, which the handlers treat
        ' as "Access" and "Trunk". Setting SelectedIndex raises SelectedIndexChanged, so the PVID
        ' and PCP visibility is set up here as well.
        cmbPortMode.SelectedIndex = IIf(parentPort.PortMode = "access", 0, 1)
        ntbPVID.Text = parentPort.PVID

        ' The index order pcp, dscp, ethertype must match the Select Case in btnApply_Click. An
        ' unrecognised QosType leaves the combo at its designer setting.
        Select Case parentPort.QosType
            Case "pcp"
                cmbQosScheme.SelectedIndex = 0
            Case "dscp"
                cmbQosScheme.SelectedIndex = 1
            Case "ethertype"
                cmbQosScheme.SelectedIndex = 2
        End Select

        ntbPcp.Text = parentPort.PCP

        dgvEthertypePriority.Rows.Clear()
        For Each pair As KeyValuePair(Of Integer, Byte) In parentPort.EthertypePriorityList
            dgvEthertypePriority.Rows.Add(New Object() {pair.Key, pair.Value})
        Next

        dgvStaticMacAddresses.Rows.Clear()
        ' Stored MACs have no separators. Each insert shifts the string right by one, hence the
        ' stride of 3: "001122334455" becomes "00:1122334455" at index 2, then "00:11:22334455" at
        ' index 5, and ends as "00:11:22:33:44:55" at index 14.
        For Each MAC As String In parentPort.StaticMACs
            Dim buffer As String = MAC
            For i = 1 To 5
                buffer = buffer.Insert(2 + (i - 1) * 3, ":")
            Next
            dgvStaticMacAddresses.Rows.Add(New Object() {buffer})
        Next
        ' Disables Add when the port already has four addresses.
        CheckAddStaticMacButtonEnable()

        ' A stored limit of zero means the limit is off, so the box is checked only for non-zero
        ' values. These assignments raise CheckedChanged, which enables or disables the matching
        ' count field.
        chkBroadcast.Checked = IIf(parentPort.BroadcastFrameLimit = 0, False, True)
        chkMulticast.Checked = IIf(parentPort.MulticastFrameLimit = 0, False, True)
        chkUnicast.Checked = IIf(parentPort.UnicastFrameLimit = 0, False, True)

        ' When the limit is off, the count field shows its MaxValue as a starting value.
        ' btnApply_Click still writes 0 for an unchecked box.
        If chkBroadcast.Checked Then
            ntbBdcFrameCount.Text = parentPort.BroadcastFrameLimit
        Else
            ntbBdcFrameCount.Text = ntbBdcFrameCount.MaxValue
        End If

        If chkMulticast.Checked Then
            ntbMtcFrameCount.Text = parentPort.MulticastFrameLimit
        Else
            ntbMtcFrameCount.Text = ntbMtcFrameCount.MaxValue
        End If

        If chkUnicast.Checked Then
            ntbUncFrameCount.Text = parentPort.UnicastFrameLimit
        Else
            ntbUncFrameCount.Text = ntbUncFrameCount.MaxValue
        End If

    End Sub

    ''' <summary>
    ''' Brings the panel to the front, then flashes the four border strips between khaki and the
    ''' dark system colours twice, pausing with Wait(200) between steps. The strips are left in the
    ''' dark colours at the end.
    ''' </summary>
    Public Sub Activate()
        Me.BringToFront()

        pnlTop.BackColor = Color.Khaki
        pnlTop.BorderColor = Color.Khaki
        pnlLeft.BackColor = Color.Khaki
        pnlLeft.BorderColor = Color.Khaki
        pnlBottom.BackColor = Color.Khaki
        pnlBottom.BorderColor = Color.Khaki
        pnlRight.BackColor = Color.Khaki
        pnlRight.BorderColor = Color.Khaki

        pnlTop.Invalidate()
        pnlLeft.Invalidate()
        pnlBottom.Invalidate()
        pnlRight.Invalidate()

        Wait(200)

        pnlTop.BackColor = SystemColors.ControlDark
        pnlTop.BorderColor = SystemColors.ControlDarkDark
        pnlLeft.BackColor = SystemColors.ControlDarkDark
        pnlLeft.BorderColor = SystemColors.ControlDarkDark
        pnlBottom.BackColor = SystemColors.ControlDarkDark
        pnlBottom.BorderColor = SystemColors.ControlDarkDark
        pnlRight.BackColor = SystemColors.ControlDarkDark
        pnlRight.BorderColor = SystemColors.ControlDarkDark

        pnlTop.Invalidate()
        pnlLeft.Invalidate()
        pnlBottom.Invalidate()
        pnlRight.Invalidate()

        Wait(200)

        pnlTop.BackColor = Color.Khaki
        pnlTop.BorderColor = Color.Khaki
        pnlLeft.BackColor = Color.Khaki
        pnlLeft.BorderColor = Color.Khaki
        pnlBottom.BackColor = Color.Khaki
        pnlBottom.BorderColor = Color.Khaki
        pnlRight.BackColor = Color.Khaki
        pnlRight.BorderColor = Color.Khaki

        pnlTop.Invalidate()
        pnlLeft.Invalidate()
        pnlBottom.Invalidate()
        pnlRight.Invalidate()

        Wait(200)

        pnlTop.BackColor = SystemColors.ControlDarkDark
        pnlTop.BorderColor = SystemColors.ControlDarkDark
        pnlLeft.BackColor = SystemColors.ControlDarkDark
        pnlLeft.BorderColor = SystemColors.ControlDarkDark
        pnlBottom.BackColor = SystemColors.ControlDarkDark
        pnlBottom.BorderColor = SystemColors.ControlDarkDark
        pnlRight.BackColor = SystemColors.ControlDarkDark
        pnlRight.BorderColor = SystemColors.ControlDarkDark

        pnlTop.Invalidate()
        pnlLeft.Invalidate()
        pnlBottom.Invalidate()
        pnlRight.Invalidate()

        ' Handles pending messages, including the queued repaints, before the close image is
        ' repainted on top of the restored border.
        Application.DoEvents()
        imbClose.Invalidate()
    End Sub

    ''' <summary>
    ''' Raises the same event as the close image. The owner decides what closing means.
    ''' </summary>
    Public Sub Close()
        RaiseEvent CloseButtonClick(Me)
    End Sub

    ''' <summary>
    ''' PVID is shown only in Trunk mode. PCP is shown only for the PCP scheme in Access mode, so
    ''' both combo handlers recompute it whenever either combo changes.
    ''' </summary>
    Private Sub cmbPortMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPortMode.SelectedIndexChanged
        lblPVID.Visible = cmbPortMode.SelectedItem = "Trunk"
        ntbPVID.Visible = lblPVID.Visible
        lblPcp.Visible = cmbQosScheme.SelectedIndex = 0 AndAlso cmbPortMode.SelectedItem = "Access"
        ntbPcp.Visible = lblPcp.Visible

    End Sub

    ''' <summary>
    ''' Index 2 is the Ethertype scheme, which is the only one that shows the pair table and its
    ''' buttons.
    ''' </summary>
    Private Sub cmbQosScheme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbQosScheme.SelectedIndexChanged
        lblPcp.Visible = cmbQosScheme.SelectedIndex = 0 AndAlso cmbPortMode.SelectedItem = "Access"
        ntbPcp.Visible = lblPcp.Visible
        dgvEthertypePriority.Visible = cmbQosScheme.SelectedIndex = 2
        btnAddEthertypePriorityPair.Visible = dgvEthertypePriority.Visible
        btnRemoveEthertypePriorityPair.Visible = dgvEthertypePriority.Visible
    End Sub

    Private Sub dgvEthertypePriority_SelectionChanged(sender As Object, e As EventArgs) Handles dgvEthertypePriority.SelectionChanged
        ' The remove handler reads SelectedCells(0), so the button stays disabled while nothing is
        ' selected.
        btnRemoveEthertypePriorityPair.Enabled = Not dgvEthertypePriority.SelectedCells.Count = 0
    End Sub

    Private Sub dgvEthertypePriority_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvEthertypePriority.EditingControlShowing
        ' DataGridView reuses its editing control, so the handler is removed before it is added to
        ' keep it from firing twice per key.
        RemoveHandler e.Control.KeyPress, AddressOf EthertypePriorityEditingControl_KeyPress
        AddHandler e.Control.KeyPress, AddressOf EthertypePriorityEditingControl_KeyPress
    End Sub

    Private Sub EthertypePriorityEditingControl_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Only digits and backspace (code 8) reach the cell. Both the Ethertype and priority
        ' columns use this filter.
        If Not e.KeyChar Like "[0-9]" And Not Asc(e.KeyChar) = 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnAddEthertypePriorityPair_Click(sender As Object, e As EventArgs) Handles btnAddEthertypePriorityPair.Click
        ' Finds the smallest positive Ethertype not yet in the table, scanning all rows for each
        ' candidate. With rows 1, 2 and 4, the scan stops at i = 3 and a row (3, 0) is added.
        Dim i As Integer = 1
        Do
            Dim found As Boolean = False
            For Each row As DataGridViewRow In dgvEthertypePriority.Rows
                If row.Cells(0).Value = i Then
                    found = True
                    Exit For
                End If
            Next
            If found Then
                i += 1
            Else
                Exit Do
            End If
        Loop While i < 65536
        dgvEthertypePriority.Rows.Add(New Object() {i, 0})
    End Sub

    Private Sub btnRemoveEthertypePriorityPair_Click(sender As Object, e As EventArgs) Handles btnRemoveEthertypePriorityPair.Click
        ' Asks for confirmation, naming the Ethertype of the first selected cell's row, and
        ' removes only that row.
        If MsgBox("Remove Ethertype " & dgvEthertypePriority.Rows(dgvEthertypePriority.SelectedCells(0).RowIndex).Cells(0).Value & " from list?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            dgvEthertypePriority.Rows.RemoveAt(dgvEthertypePriority.SelectedCells(0).RowIndex)
        End If
    End Sub

    Private Sub dgvStaticMacAddresses_SelectionChanged(sender As Object, e As EventArgs) Handles dgvStaticMacAddresses.SelectionChanged
        btnRemoveStaticMacAddress.Enabled = Not dgvStaticMacAddresses.SelectedCells.Count = 0
    End Sub

    Private Sub dgvStaticMacAddresses_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvStaticMacAddresses.EditingControlShowing
        RemoveHandler e.Control.KeyPress, AddressOf StaticMacAddressesEditingControl_KeyPress
        AddHandler e.Control.KeyPress, AddressOf StaticMacAddressesEditingControl_KeyPress
    End Sub

    Private Sub StaticMacAddressesEditingControl_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Lets digits, lowercase a-f, ':' and backspace through. Any other key is changed to the
        ' null character instead of being marked as handled.
        If Not e.KeyChar Like "[0-9]" And Not e.KeyChar Like "[a-f]" And Not e.KeyChar Like ":" And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Checks the edited address against pattern. If the address does not match, the editor is
    ''' reopened on the same cell. If it matches, the other rows are compared as exact strings, and
    ''' a duplicate is only reported here; the value stays and btnApply_Click rejects it later.
    ''' </summary>
    Private Sub dgvStaticMacAddresses_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvStaticMacAddresses.CellEndEdit
        Dim buffer As String = dgvStaticMacAddresses.SelectedCells(0).Value

        mc = Regex.Match(buffer, pattern)
        If Not mc.Success Then
            MsgBox("Value is not valid.", MsgBoxStyle.Exclamation)
            dgvStaticMacAddresses.CurrentCell = dgvStaticMacAddresses.SelectedCells(0)
            dgvStaticMacAddresses.BeginEdit(True)
        Else
            Dim r As Integer = dgvStaticMacAddresses.SelectedCells(0).RowIndex
            For i = 0 To dgvStaticMacAddresses.RowCount - 1
                If i <> r Then
                    If dgvStaticMacAddresses.Rows(i).Cells(0).Value = buffer Then
                        MsgBox("Static MAC Address " & buffer & " already presents in list.", MsgBoxStyle.Exclamation)
                        Return
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub btnAddStaticMacAddress_Click(sender As Object, e As EventArgs) Handles btnAddStaticMacAddress.Click
        ' Adds a placeholder row, refreshes the four-row limit, and puts the new cell straight
        ' into edit mode.
        dgvStaticMacAddresses.Rows.Add(New Object() {"00:00:00:00:00:00"})
        CheckAddStaticMacButtonEnable()
        dgvStaticMacAddresses.CurrentCell = dgvStaticMacAddresses.Rows(dgvStaticMacAddresses.RowCount - 1).Cells(0)
        dgvStaticMacAddresses.BeginEdit(True)
    End Sub

    Private Sub btnRemoveStaticMacAddress_Click(sender As Object, e As EventArgs) Handles btnRemoveStaticMacAddress.Click
        ' Removes the row of the first selected cell without asking first, and then re-enables Add
        ' once fewer than four rows remain.
        dgvStaticMacAddresses.Rows.RemoveAt(dgvStaticMacAddresses.SelectedCells(0).RowIndex)
        CheckAddStaticMacButtonEnable()
    End Sub

    Private Sub chkBroadcast_CheckedChanged(sender As Object, e As EventArgs) Handles chkBroadcast.CheckedChanged
        ' Each checkbox enables its own count label and field. The count field is only validated
        ' and saved while its box is checked.
        lblBdcFrameCount.Enabled = chkBroadcast.Checked
        ntbBdcFrameCount.Enabled = chkBroadcast.Checked
    End Sub

    Private Sub chkMulticast_CheckedChanged(sender As Object, e As EventArgs) Handles chkMulticast.CheckedChanged
        lblMtcFrameCount.Enabled = chkMulticast.Checked
        ntbMtcFrameCount.Enabled = chkMulticast.Checked
    End Sub

    Private Sub chkUnicast_CheckedChanged(sender As Object, e As EventArgs) Handles chkUnicast.CheckedChanged
        lblUncFrameCount.Enabled = chkUnicast.Checked
        ntbUncFrameCount.Enabled = chkUnicast.Checked
    End Sub

    ''' <summary>
    ''' Drag state: bMouseDown is set by a left press on the top strip, and MouseLoc is the grab
    ''' point in that strip's coordinates.
    ''' </summary>
    Private bMouseDown As Boolean
    Private MouseLoc As Point
    Private Sub pnlTop_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlTop.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Cursor = Cursors.SizeAll
            Me.BringToFront()
            bMouseDown = True
            MouseLoc = e.Location
        End If
    End Sub

    Private Sub pnlTop_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlTop.MouseMove
        If bMouseDown Then
            ' The strip moves with the panel, so the offset from the grab point is the distance
            ' still to move. For example, with a grab at (10,5), a move event at (13,5) shifts the
            ' panel 3 pixels right, and the next event again measures from (10,5).
            Me.Location += e.Location - MouseLoc
        End If
    End Sub

    Private Sub pnlTop_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlTop.MouseUp
        bMouseDown = False
        Me.Cursor = Cursors.Default

        ' On release, the panel is pulled back inside its parent. The right and bottom checks run
        ' last, so for a panel larger than its parent the far edge wins and Left or Top can end up
        ' negative.
        If Me.Top < 0 Then
            Me.Top = 0
        End If
        If Me.Left < 0 Then
            Me.Left = 0
        End If
        If Me.Right > Parent.Width Then
            Me.Left = Parent.Width - Me.Width
        End If
        If Me.Bottom > Parent.Height Then
            Me.Top = Parent.Height - Me.Height
        End If
    End Sub

    ''' <summary>
    ''' Each click disposes of any earlier tip, then shows a new one at once at the right edge of
    ''' the help icon. MouseLeave hides and disposes of it, but the field keeps the disposed
    ''' instance until the next click replaces it.
    ''' </summary>
    Private ToolTip As ToolTip
    Private Sub imbFrameCountHelp_Click(sender As Object, e As EventArgs) Handles imbFrameCountHelp.Click
        If ToolTip IsNot Nothing Then
            ToolTip.Dispose()
        End If
        ToolTip = New ToolTip()
        ToolTip.InitialDelay = 0
        ToolTip.Show("Frame Count value is the maximum number of frames allowed" & vbCrLf & "in the time window depending on physical speed:" & vbCrLf & "100 ms for 10 Mbps" & vbCrLf & "10 ms for 100 Mbps" & vbCrLf & "1 ms for 1000 Mbps", imbFrameCountHelp, New Point(imbFrameCountHelp.Width, 0))
    End Sub

    Private Sub imbFrameCountHelp_MouseLeave(sender As Object, e As EventArgs) Handles imbFrameCountHelp.MouseLeave
        If ToolTip IsNot Nothing Then
            ToolTip.Hide(imbFrameCountHelp)
            ToolTip.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Validation runs in order: PVID (Trunk only), then PCP or the Ethertype rows, MAC format, MAC
    ''' duplicates, and each checked frame count. The first failure shows a message and exits before
    ''' anything is written to the port.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If cmbPortMode.SelectedItem = "Trunk" Then
            If Not ntbPVID.IsTextValid Then
                MsgBox("Enter a valid PVID.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        If cmbQosScheme.SelectedIndex = 0 Then
            If Not ntbPcp.IsTextValid Then
                MsgBox("Enter a valid PCP value.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        ElseIf cmbQosScheme.SelectedIndex = 2 Then
            If dgvEthertypePriority.Rows.Count = 0 Then
                MsgBox("Enter at least one Ethertype / Priority pair value.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            For Each r As DataGridViewRow In dgvEthertypePriority.Rows
                Dim priority As Byte
                ' The priority must parse as a Byte, 0 to 255. An empty cell converts to an empty
                ' string and fails.
                If Not Byte.TryParse(Convert.ToString(r.Cells(1).Value), priority) Then
                    MsgBox("Enter a valid priority value for Ethertype " & Convert.ToString(r.Cells(0).Value) & ".", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Next
        End If

        For Each r As DataGridViewRow In dgvStaticMacAddresses.Rows
            mc = Regex.Match(r.Cells(0).Value, pattern)
            If Not mc.Success Then
                MsgBox("MAC Address " & r.Cells(0).Value & " is not valid.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Next

        ' Compares every pair of rows once, using the text as shown. Addresses that differ only in
        ' letter case or separator are not treated as duplicates.
        For i = 0 To dgvStaticMacAddresses.RowCount - 2
            For j = i + 1 To dgvStaticMacAddresses.RowCount - 1
                If dgvStaticMacAddresses.Rows(i).Cells(0).Value = dgvStaticMacAddresses.Rows(j).Cells(0).Value Then
                    MsgBox("Static MAC Address " & dgvStaticMacAddresses.Rows(i).Cells(0).Value & " is duplicated.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Next
        Next

        If chkBroadcast.Checked Then
            If Not ntbBdcFrameCount.IsTextValid Then
                MsgBox("Enter a valid Broadcast Frame Count value.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        If chkMulticast.Checked Then
            If Not ntbMtcFrameCount.IsTextValid Then
                MsgBox("Enter a valid Multicast Frame Count value.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        If chkUnicast.Checked Then
            If Not ntbUncFrameCount.IsTextValid Then
                MsgBox("Enter a valid Unicast Frame Count value.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        ' Writing starts here. PVID is saved whenever its text is valid, including in Access mode.
        parentPort.PortMode = IIf(cmbPortMode.SelectedIndex = 0, "access", "trunk")
        If ntbPVID.IsTextValid Then
            parentPort.PVID = CInt(ntbPVID.Text)
        End If

        Select Case cmbQosScheme.SelectedIndex
            Case 0
                parentPort.QosType = "pcp"
            Case 1
                parentPort.QosType = "dscp"
            Case 2
                parentPort.QosType = "ethertype"
        End Select

        If cmbQosScheme.SelectedIndex = 0 Then
            parentPort.PCP = ntbPcp.Text
        ElseIf cmbQosScheme.SelectedIndex = 2 Then
            ' Walks backwards so RemoveAt does not shift entries still to be visited. A stored
            ' pair is dropped only when no grid row has its Ethertype and priority.
            For i = parentPort.EthertypePriorityList.Count - 1 To 0 Step -1
                ' found starts as True and is cleared when a grid row holds the same Ethertype and
                ' priority, so True means the stored pair is removed.
                Dim found As Boolean = True
                For Each r As DataGridViewRow In dgvEthertypePriority.Rows
                    If r.Cells(0).Value = parentPort.EthertypePriorityList(i).Key AndAlso r.Cells(1).Value = parentPort.EthertypePriorityList(i).Value Then
                        found = False
                        Exit For
                    End If
                Next
                If found Then
                    parentPort.EthertypePriorityList.RemoveAt(i)
                End If
            Next

            ' Adds the grid pairs not already stored. Together with the loop above, this makes the
            ' list match the grid while surviving pairs keep their order. The cell values are
            ' converted to Integer and Byte when each pair is built.
            For Each r As DataGridViewRow In dgvEthertypePriority.Rows
                Dim buffer As New KeyValuePair(Of Integer, Byte)(r.Cells(0).Value, r.Cells(1).Value)
                If Not parentPort.EthertypePriorityList.Contains(buffer) Then
                    parentPort.EthertypePriorityList.Add(buffer)
                End If
            Next
        End If

        ' Same sync for static MACs, comparing each grid value with its colons removed against the
        ' stored form, so "00:11:22:33:44:55" matches "001122334455". Only colons are removed.
        For i = parentPort.StaticMACs.Count - 1 To 0 Step -1
            Dim found As Boolean = True
            For Each r As DataGridViewRow In dgvStaticMacAddresses.Rows
                If r.Cells(0).Value.Replace(":", "") = parentPort.StaticMACs(i) Then
                    found = False
                    Exit For
                End If
            Next
            If found Then
                parentPort.StaticMACs.RemoveAt(i)
            End If
        Next

        For Each row As DataGridViewRow In dgvStaticMacAddresses.Rows
            Dim buffer As String = row.Cells(0).Value.Replace(":", "")
            If Not parentPort.StaticMACs.Contains(buffer) Then
                parentPort.StaticMACs.Add(buffer)
            End If
        Next

        ' A checked box writes its count, and an unchecked box writes 0, which the constructor
        ' reads back as off.
        If chkBroadcast.Checked Then
            parentPort.BroadcastFrameLimit = CUInt(ntbBdcFrameCount.Text)
        Else
            parentPort.BroadcastFrameLimit = 0
        End If

        If chkMulticast.Checked Then
            parentPort.MulticastFrameLimit = CUInt(ntbMtcFrameCount.Text)
        Else
            parentPort.MulticastFrameLimit = 0
        End If

        If chkUnicast.Checked Then
            parentPort.UnicastFrameLimit = CUInt(ntbUncFrameCount.Text)
        Else
            parentPort.UnicastFrameLimit = 0
        End If

    End Sub

    Private Sub imbClose_Click(sender As Object, e As EventArgs) Handles imbClose.Click
        RaiseEvent CloseButtonClick(Me)
    End Sub

    ''' <summary>
    ''' Add is enabled only while there are fewer than four rows: three rows leave it enabled, four
    ''' disable it.
    ''' </summary>
    Private Sub CheckAddStaticMacButtonEnable()
        btnAddStaticMacAddress.Enabled = dgvStaticMacAddresses.RowCount < 4
    End Sub

    ''' <summary>
    ''' Raised by Close and by the close image. It passes this panel so the owner can tell which
    ''' panel asked to close.
    ''' </summary>
    Public Event CloseButtonClick(sender As Unm4IpSwitchPortSettingsPanel)

End Class
