Imports MyClasses
Imports MyClasses.Mainframe
Imports MyClasses.Mainframe.TextFile
Imports MyControls

''' <summary>
''' SNMP tool of frames reached over EMP: the frame's MIB tree (with MIB and SMI file generation) and
''' its trap service: on/off, destination addresses, and the variables that send a trap, each with
''' a threshold, a group and a number. The trap service is the frame's trap database file, read
''' and written over EMP in the format the MIB compiler panels use.
''' </summary>
Public Class SnmpPanel

    Public Const TrapDataBasePath As String = "/user_flash/SnmpDataBase/SnmpTrapDataBaseFile"
    ''' <summary>Where Apply writes the database; the frame keeps it in flash, as for the MIB compiler.</summary>
    Public Const TrapDataBaseUploadPath As String = "/tmp/user_ram/SnmpDataBase/SnmpTrapDataBaseFile"

    ''' <summary>The frame manager (frmManager) that shows the panel.</summary>
    Private _ParentManager As frmManager
    Private _Frame As MyClasses.Mainframe
    Private _ReadOnly As Boolean = False
    Private _ShowHiddenFields As Boolean = False
    Private _TrapChanged As Boolean = False
    Private SettingFromFile As Boolean = False

    Public Sub New(ByVal parent As frmManager)
        InitializeComponent()
        _ParentManager = parent
        _Frame = parent.ParentMainframe.AssociatedFrame
    End Sub

    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            dgvTraps.ReadOnly = value
            For Each c As Control In New Control() {chkTrapServiceEnable, btnAddIpAddress, btnRemoveIpAddress, btnRemoveTrap}
                c.Enabled = Not value
            Next
            VerifyApplyButton()
        End Set
    End Property

    ''' <summary>Hidden variables join the MIB tree while this is on (the manager's debug mode).</summary>
    Public Property ShowHiddenFields() As Boolean
        Get
            Return _ShowHiddenFields
        End Get
        Set(ByVal value As Boolean)
            If value = _ShowHiddenFields Then Exit Property
            _ShowHiddenFields = value
            MakeMibTree()
        End Set
    End Property

    ''' <summary>True while the trap service differs from what was last read or applied.</summary>
    Public ReadOnly Property TrapChanged() As Boolean
        Get
            Return _TrapChanged
        End Get
    End Property

#Region "MIB Tree"

    ''' <summary>
    ''' One node per board ("mainframe", "slotN") holding one node per variable, in OID order, each
    ''' tagged with a MibNodeInfo; the node names are those NewMIB and NewSMI write.
    ''' </summary>
    Public Sub MakeMibTree()
        trvMIB.Nodes.Clear()
        Dim root As New TreeNode("MIB Tree")
        trvMIB.Nodes.Add(root)
        Dim boards As New List(Of Board) From {_Frame.MainBoard}
        boards.AddRange(_Frame.Slots)
        For Each b As Board In boards
            If b.BoardName Is Nothing Then Continue For
            Dim slotText As String = If(b.Location = Board.BoardLocation.card_Main, "mainframe", "slot" & CInt(b.Location))
            Dim slotNode As New TreeNode(slotText)
            For Each var As Board.MenuVariable In b.Variables.Where(Function(v) (_ShowHiddenFields OrElse Not v.IsHidden) AndAlso Not v.IsS).OrderBy(Function(v) v.SnmpPart)
                Dim varNode As New TreeNode(NewMIB.GetMibVarName(slotText & "\" & var.Name))
                varNode.Tag = New MibNodeInfo With {.SlotOidNode = b.SlotOidNode, .SourceVar = var}
                slotNode.Nodes.Add(varNode)
            Next
            root.Nodes.Add(slotNode)
        Next
        root.Expand()
    End Sub

    Private Sub trvMIB_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvMIB.AfterSelect
        Dim info As MibNodeInfo = TryCast(e.Node.Tag, MibNodeInfo)
        grpDetails.Visible = info IsNot Nothing
        btnAddTrap.Enabled = info IsNot Nothing AndAlso Not _ReadOnly
        If info Is Nothing Then Exit Sub
        txtOID.Text = info.SourceVar.OID
        txtSyntax.Text = If(info.SourceVar.Type = TextFileVariable.TextFileVariableType.Continuous, "INTEGER", "OCTET STRING")
        txtAccess.Text = If(info.SourceVar.IsReadOnly, "read-only", "read-write")
        txtUnit.Text = info.SourceVar.Unit
        txtDescription.Text = NewMIB.GetDescription(info.SourceVar)
    End Sub

    ''' <summary>Writes the tree as a MIB module (.mib) or as SMI (XML, any other extension).</summary>
    Private Sub btnGenerateMib_Click(sender As Object, e As EventArgs) Handles btnGenerateMib.Click
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Try
            If IO.Path.GetExtension(SaveFileDialog1.FileName).ToLower = ".mib" Then
                NewMIB.Create(SaveFileDialog1.FileName, trvMIB.Nodes(0).Nodes)
            Else
                NewSMI.Create(SaveFileDialog1.FileName, trvMIB.Nodes(0).Nodes)
            End If
        Catch ex As Exception
            CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        CMessageBox.Show("MIB file created.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region "Trap Service"

    ''' <summary>
    ''' Reads the trap database: "Enable=yes|no", then per board a "#" line and per variable and
    ''' destination one line of bracketed fields: OID part (node.part), YES/NO, threshold,
    ''' destination, group, number, description. A missing file is an empty configuration.
    ''' </summary>
    Public Sub Download()
        Me.Cursor = Cursors.WaitCursor
        SettingFromFile = True
        dgvTraps.Rows.Clear()
        lstIpAddresses.Items.Clear()
        chkTrapServiceEnable.Checked = False
        Try
            If _Frame.FileExists(TrapDataBasePath) Then
                Dim content As String = System.Text.Encoding.ASCII.GetString(_Frame.DownloadFile(TrapDataBasePath))
                For Each line As String In content.Split(ControlChars.Lf)
                    line = line.TrimEnd(ControlChars.Cr)
                    If line.StartsWith("Enable=") Then
                        chkTrapServiceEnable.Checked = (line.Substring(7).Trim = "yes")
                    ElseIf line.StartsWith("[") Then
                        Dim f As String() = line.Split("]"c).Select(Function(s) s.Trim.TrimStart("["c)).ToArray
                        If f.Length < 7 Then Continue For
                        Dim var As Board.MenuVariable = _Frame.GetVarByOid(VariablesOid & "." & f(0))
                        ' A variable the frame no longer has is dropped.
                        If var Is Nothing Then Continue For
                        If FindTrapRow(f(0)) Is Nothing Then AddTrapRow(var, f(0), f(1) = "YES", f(2), f(4), f(5))
                        If Not lstIpAddresses.Items.Contains(f(3)) Then lstIpAddresses.Items.Add(f(3))
                    End If
                Next
            End If
        Catch ex As Exception
            CMessageBox.Show("Error reading the trap service configuration: " & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        SettingFromFile = False
        _TrapChanged = False
        SetTrapServiceState()
        VerifyApplyButton()
        Me.Cursor = Cursors.Default
    End Sub

    Private Function FindTrapRow(ByVal oidPart As String) As DataGridViewRow
        Return dgvTraps.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) CStr(r.Cells(colOid.Index).Value) = oidPart)
    End Function

    Private Sub AddTrapRow(ByVal var As Board.MenuVariable, ByVal oidPart As String, ByVal enabled As Boolean, ByVal threshold As String, ByVal group As String, ByVal number As String)
        Dim i As Integer = dgvTraps.Rows.Add(oidPart, var.Name, enabled, threshold, group, number)
        dgvTraps.Rows(i).Tag = var
    End Sub

    ''' <summary>Adds the selected MIB variable, enabled, with the first free number of group 1.</summary>
    Private Sub btnAddTrap_Click(sender As Object, e As EventArgs) Handles btnAddTrap.Click
        Dim info As MibNodeInfo = TryCast(trvMIB.SelectedNode?.Tag, MibNodeInfo)
        If info Is Nothing Then Exit Sub
        Dim oidPart As String = info.SlotOidNode & "." & info.SourceVar.SnmpPart
        If FindTrapRow(oidPart) IsNot Nothing Then Exit Sub
        Dim number As Integer = 1
        Do While dgvTraps.Rows.Cast(Of DataGridViewRow).Any(Function(r) CStr(r.Cells(colGroup.Index).Value) = "1" AndAlso CStr(r.Cells(colNumber.Index).Value) = CStr(number))
            number += 1
        Loop
        AddTrapRow(info.SourceVar, oidPart, True, "", "1", CStr(number))
        TrapEdited()
    End Sub

    Private Sub btnRemoveTrap_Click(sender As Object, e As EventArgs) Handles btnRemoveTrap.Click
        For Each r As DataGridViewRow In dgvTraps.SelectedRows
            dgvTraps.Rows.Remove(r)
        Next
        TrapEdited()
    End Sub

    Private Sub btnAddIpAddress_Click(sender As Object, e As EventArgs) Handles btnAddIpAddress.Click
        If dlgNewIpTrapDest.ShowDialog() = DialogResult.Cancel Then Exit Sub
        If lstIpAddresses.Items.Contains(dlgNewIpTrapDest.txtIpAddress.Text) Then
            CMessageBox.Show("Destination IP Address already present in list.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        lstIpAddresses.Items.Add(dlgNewIpTrapDest.txtIpAddress.Text)
        TrapEdited()
    End Sub

    Private Sub btnRemoveIpAddress_Click(sender As Object, e As EventArgs) Handles btnRemoveIpAddress.Click
        If lstIpAddresses.SelectedItem Is Nothing Then Exit Sub
        lstIpAddresses.Items.Remove(lstIpAddresses.SelectedItem)
        TrapEdited()
    End Sub

    Private Sub chkTrapServiceEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkTrapServiceEnable.CheckedChanged
        TrapEdited()
    End Sub

    Private Sub dgvTraps_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTraps.CellValueChanged
        TrapEdited()
    End Sub

    Private Sub dgvTraps_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgvTraps.CurrentCellDirtyStateChanged
        ' A check box cell reports its change only once committed.
        If dgvTraps.IsCurrentCellDirty Then dgvTraps.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub TrapEdited()
        If SettingFromFile Then Exit Sub
        _TrapChanged = True
        VerifyApplyButton()
    End Sub

    ''' <summary>
    ''' Apply needs write rights, a change, destinations and variables both present or both absent,
    ''' and, for every enabled variable, a threshold and a numeric group and number whose pair no
    ''' other enabled variable uses.
    ''' </summary>
    Private Function VerifyApplyButton() As Boolean
        Dim ok As Boolean = (lstIpAddresses.Items.Count = 0) = (dgvTraps.Rows.Count = 0)
        Dim pairs As New List(Of String)
        For Each r As DataGridViewRow In dgvTraps.Rows
            If Not CBool(r.Cells(colEnabled.Index).Value) Then Continue For
            Dim group, number As Integer
            If String.IsNullOrWhiteSpace(CStr(r.Cells(colThreshold.Index).Value)) OrElse
               Not Integer.TryParse(CStr(r.Cells(colGroup.Index).Value), group) OrElse Not Integer.TryParse(CStr(r.Cells(colNumber.Index).Value), number) OrElse
               group < 1 OrElse number < 1 OrElse pairs.Contains(group & "." & number) Then
                ok = False
                Exit For
            End If
            pairs.Add(group & "." & number)
        Next
        btnApply.Enabled = ok AndAlso _TrapChanged AndAlso Not _ReadOnly
        Return ok
    End Function

    ''' <summary>The trap database text: each variable line once per destination address.</summary>
    Private Function GetTrapFileContent() As String
        Dim sb As New System.Text.StringBuilder
        sb.Append("Enable=" & If(chkTrapServiceEnable.Checked, "yes", "no") & vbLf)
        sb.Append("#                TRAP    TRAP THRESHOLD  IP TRAP DEST            TRAP GROUP  TRAP NUMBER  DESCRIPTION" & vbLf)
        For Each b In dgvTraps.Rows.Cast(Of DataGridViewRow).GroupBy(Function(r) CStr(r.Cells(colOid.Index).Value).Split("."c)(0))
            Dim node As Integer = CInt(b.Key)
            Dim board As Board = _Frame.GetBoard(If(node = 1, Board.BoardLocation.card_Main, CType(node - 2, Board.BoardLocation)))
            sb.Append(If(board.Location = MyClasses.Mainframe.Board.BoardLocation.card_Main, "#Main (", "#Slot" & CInt(board.Location) & " (") & board.BoardName & ")" & vbLf)
            For Each ip As String In lstIpAddresses.Items
                For Each r As DataGridViewRow In b
                    sb.Append(("[" & CStr(r.Cells(colOid.Index).Value) & "]").PadRight(17))
                    sb.Append(("[" & If(CBool(r.Cells(colEnabled.Index).Value), "YES", "NO") & "]").PadRight(8))
                    sb.Append(("[" & CStr(r.Cells(colThreshold.Index).Value) & "]").PadRight(16))
                    sb.Append(("[" & ip & "]").PadRight(24))
                    sb.Append(("[" & CStr(r.Cells(colGroup.Index).Value) & "]").PadRight(12))
                    sb.Append(("[" & CStr(r.Cells(colNumber.Index).Value) & "]").PadRight(13))
                    sb.Append("[" & CStr(r.Cells(colVariable.Index).Value) & "]" & vbLf)
                Next
            Next
        Next
        Return sb.ToString
    End Function

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If Not VerifyApplyButton() Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Try
            _Frame.UploadData(System.Text.Encoding.ASCII.GetBytes(GetTrapFileContent()), TrapDataBaseUploadPath, Nothing)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            CMessageBox.Show("Error uploading SnmpTrapDataBaseFile file: " & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        _TrapChanged = False
        SetTrapServiceState()
        VerifyApplyButton()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SetTrapServiceState()
        If chkTrapServiceEnable.Checked Then
            pnlTrapServiceState.Text = "Trap Service Enabled"
            pnlTrapServiceState.BackColor = Color.Yellow
            pnlTrapServiceState.BackColor2 = Color.YellowGreen
        Else
            pnlTrapServiceState.Text = "Trap Service Disabled"
            pnlTrapServiceState.BackColor = Color.Gainsboro
            pnlTrapServiceState.BackColor2 = Color.DarkGray
        End If
    End Sub

#End Region

End Class
