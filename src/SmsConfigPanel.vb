' Edits a frame's SMS alarm settings and the list of variables whose alarms are sent, and writes
' both back to the device. Download reads smsd.conf over FTP into the text controls, builds
' trvMenu from the frame's boards and, for user-selected alarms, rebuilds trvMIB from a downloaded
' trap database through SetMibTreeFromFile. Each trvMIB leaf carries a MibNodeTag whose VirtualRow
' the settings handlers edit in place and CreateSnmpVirtualSlotDataBaseFile writes out.
' btnApply_Click needs the lines Download read: it rewrites, uploads and MD5-checks smsd.conf,
' then uploads the database and may reboot.
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports System.Security.Cryptography
Imports MyClasses.Mainframe
Imports MyClasses.Mainframe.TextFile
Imports MyClasses.Mainframe.Board
Imports MiveTro.Common
Imports MyControls

Public Class SmsConfigPanel

    ''' <summary>
    ''' Owning manager window, which supplies the frame, its FTP and Telnet sessions, menu enabling
    ''' and the position for the progress dialogs; it is Nothing until the constructor has finished
    ''' InitializeComponent.
    ''' </summary>
    Private _ParentManager As frmManager
    ''' <summary>
    ''' Lines of smsd.conf as read by Download; btnApply_Click rewrites the known keys in place and
    ''' uploads them, and VerifyApplyButton keeps Apply disabled while this is Nothing.
    ''' </summary>
    Private lines() As String
    ''' <summary>
    ''' Set to True by bgwWaitBooting_RunWorkerCompleted once the background polling loop has ended.
    ''' </summary>
    Private bWaitBooting As Boolean
    ''' <summary>
    ''' Name suffix of the database file; btnOpen_Click sets it to the opened file's name and
    ''' btnApply_Click sets it to "SMS" before uploading.
    ''' </summary>
    Private MibName As String
    ''' <summary>
    ''' While True, trvMIB_BeforeSelect skips validation so AddMibNode can select the node it has
    ''' just added.
    ''' </summary>
    Private bAddingMibNode As Boolean
    ''' <summary>
    ''' Same role during RemoveMibNode, when removing the selected node makes the tree choose
    ''' another selection.
    ''' </summary>
    Private bRemovingMibNode As Boolean
    ''' <summary>
    ''' Suppresses nudThreshold_ValueChanged while cmbFormat_SelectedIndexChanged changes the range
    ''' and precision of nudThreshold, so those adjustments do not overwrite the row's stored
    ''' threshold.
    ''' </summary>
    Private NoEvent As Boolean
    ''' <summary>
    ''' Next trap number AddMibNode hands out; SetMibTreeFromFile resets it to 1 and raises it past
    ''' every number it reads.
    ''' </summary>
    Private FirstFreeTrapNumber As Integer = 1
    ''' <summary>
    ''' True only when Download got through every step; a cancelled prompt or a missing database
    ''' jumps past the assignment.
    ''' </summary>
    Private _ConfigLoaded As Boolean
    ''' <summary>
    ''' True while Download copies smsd.conf values into the controls, so their change handlers do
    ''' not mark a reboot or a change.
    ''' </summary>
    Private Internal As Boolean
    ''' <summary>
    ''' Set by user edits to smsd.conf fields, the enable box or the alarm mode; btnApply_Click
    ''' reboots the frame and clears it.
    ''' </summary>
    Private RebootRequired As Boolean

    ''' <summary>
    ''' Tag of every trvMIB leaf created by AddMibNode: the menu variable it came from and the row
    ''' that the settings controls edit and the database writer outputs.
    ''' </summary>
    Public Class MibNodeTag
        Public SourceVar As MenuVariable
        Public Row As VirtualRow
    End Class

    ''' <summary>
    ''' Raised by any edit of the settings or the trap tree and cleared only at the end of a
    ''' completed Apply; Download does not reset it.
    ''' </summary>
    Private _ConfigChanged As Boolean = False
    Private _ReadOnly As Boolean = False

    Public Sub New(ByVal parent As frmManager)
        InitializeComponent()
        ' The parent is stored after InitializeComponent, so change handlers fired during control
        ' setup see ParentManager as Nothing and leave RebootRequired and _ConfigChanged
        ' untouched.
        _ParentManager = parent
    End Sub

    ''' <summary>
    ''' Locks or unlocks the editing controls. Dragging from trvMenu is blocked separately by
    ''' trvMenu_ItemDrag, and VerifyApplyButton, trvMIB_AfterSelect and btnRemove_Click reapply the
    ''' flag whenever they set btnApply or btnRemove.
    ''' </summary>
    Public Property [ReadOnly] As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(value As Boolean)
            _ReadOnly = value
            chkEnabled.Enabled = Not value
            txtPhoneNumber.ReadOnly = value
            txtTitle.ReadOnly = value
            txtSMSC.ReadOnly = value
            NumericUpDown1.ReadOnly = value
            rdbAllAlarms.Enabled = Not value
            rdbUserAlarms.Enabled = Not value
            pnlSettings.Enabled = Not value
            btnRemove.Enabled = Not value
            btnApply.Enabled = Not value
        End Set
    End Property

    Public ReadOnly Property ParentManager As frmManager
        Get
            Return _ParentManager
        End Get
    End Property

    Public ReadOnly Property ConfigLoaded As Boolean
        Get
            Return _ConfigLoaded
        End Get
    End Property

    Public ReadOnly Property ConfigChanged As Boolean
        Get
            Return _ConfigChanged
        End Get
    End Property

    ''' <summary>
    ''' Loads the current configuration from the frame and rebuilds both trees; it must run before
    ''' Apply. Every FTP failure offers Retry, and Cancel jumps to skip, which leaves ConfigLoaded
    ''' False but still re-enables the menu, closes the dialog and refreshes the buttons.
    ''' </summary>
    Public Sub Download()

        'Showing dialog
        Dim dlg As New dlgConnecting
        ' Centres the dialog over the manager window; the Double result of the division is
        ' converted to Integer on assignment.
        dlg.Left = _ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2
        dlg.Top = _ParentManager.Top + (_ParentManager.Height - dlg.Height) / 2
        dlg.lbl.Text = "Retrieving menu tree ..."
        dlg.PictureBox1.Image = My.Resources.download
        dlg.Show(_ParentManager)
        _ParentManager.DisableMenu()
        ' Lets the dialog paint before the long work below, which all runs on the UI thread.
        Application.DoEvents()

        'Setting cmbScale items
        cmbScale.Items.Clear()
        ' The seventeen scales are consecutive powers of ten, so index i holds 10^(i-8) and index
        ' 8 is 1; elsewhere a scale is turned back into an index as 8 plus its log10, e.g. 0.001
        ' gives index 5.
        cmbScale.Items.Add(0.00000001)
        cmbScale.Items.Add(0.0000001)
        cmbScale.Items.Add(0.000001)
        cmbScale.Items.Add(0.00001)
        cmbScale.Items.Add(0.0001)
        cmbScale.Items.Add(0.001)
        cmbScale.Items.Add(0.01)
        cmbScale.Items.Add(0.1)
        cmbScale.Items.Add(1)
        cmbScale.Items.Add(10)
        cmbScale.Items.Add(100)
        cmbScale.Items.Add(1000)
        cmbScale.Items.Add(10000)
        cmbScale.Items.Add(100000)
        cmbScale.Items.Add(1000000)
        cmbScale.Items.Add(10000000)
        cmbScale.Items.Add(100000000)
        ' Scale 1 is the default selection.
        cmbScale.SelectedIndex = 8

        'Cleaning the menu tree
        trvMenu.Nodes.Clear()
        ' Both trees are cleared, so a repeated Download drops any unsaved trap rows.
        trvMIB.Nodes.Clear()

        'Adding Main board to tree
        AddBoardToTree(_ParentManager.ParentMainframe.AssociatedFrame.MainBoard, -1)

        'Adding other boards to tree
        For x As Byte = 0 To _ParentManager.ParentMainframe.AssociatedFrame.Slots.Count - 1
            ' Slots without a BoardName count as empty and get no node; the slot index x becomes
            ' the number in the title, e.g. "Slot3 - " followed by the board name.
            If _ParentManager.ParentMainframe.AssociatedFrame.Slots(x).BoardName IsNot Nothing Then
                AddBoardToTree(_ParentManager.ParentMainframe.AssociatedFrame.Slots(x), x)
            End If
        Next

        'Reading the file
        dlg.lbl.Text = "Reading configuration file ..."
        Application.DoEvents()
        ' Pumps messages until the manager's Refreshing flag clears, so no FTP transfer starts
        ' before that.
        While _ParentManager.Refreshing
            Application.DoEvents()
        End While
' Retry jumps back here to repeat the download; Cancel leaves without parsing anything and lines
' stays as it was.
retry2:
        Try
            _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadFile("/usr/etc/smsd.conf", GetAppDataFolder() & "\smsd.conf", True)
        Catch ex As Exception
            If CMessageBox.Show("Error while downloading smsd.conf file: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then
                GoTo retry2
            Else
                GoTo skip
            End If
        End Try
        ' lines keeps every line, including ones not recognised below, so Apply can write the file
        ' back unchanged apart from the keys it handles.
        lines = IO.File.ReadAllLines(GetAppDataFolder() & "\smsd.conf")

        Internal = True
        For Each line In lines
            ' Keys are matched by prefix, and the value is the text after the first "=" (up to any
            ' second one), trimmed, so each recognised line must contain "=". "yes" selects all
            ' alarms, "trap" user-selected alarms, and anything else disables SMS with all alarms
            ' selected.
            If line.StartsWith("enabled") Then
                Dim value As String = line.Split("=")(1).Trim
                If value = "yes" Then
                    chkEnabled.Checked = True
                    rdbAllAlarms.Checked = True
                ElseIf value = "trap" Then
                    chkEnabled.Checked = True
                    rdbUserAlarms.Checked = True
                Else
                    chkEnabled.Checked = False
                    rdbAllAlarms.Checked = True
                End If
            ElseIf line.StartsWith("smsc") Then
                Dim sx As String = line.Split("=")(1).Trim
                ' Values longer than eight characters get a leading "+" for display;
                ' btnApply_Click strips a leading "+" before writing, so "123456789" shows as
                ' "+123456789" and is stored back as "123456789".
                If sx.Length > 8 Then
                    sx = "+" & sx
                End If
                txtSMSC.Text = sx
            ElseIf line.StartsWith("number") Then
                txtPhoneNumber.Text = line.Split("=")(1).Trim
            ElseIf line.StartsWith("sms-interval") Then
                ' The text is converted implicitly to the control's Decimal value.
                NumericUpDown1.Value = line.Split("=")(1).Trim
            ElseIf line.StartsWith("sms-title") Then
                txtTitle.Text = line.Split("=")(1).Trim
            End If
        Next
        ' From here on the change handlers treat control changes as user edits again.
        Internal = False

        'If UserAlarms are enabled must be read the database file
        If rdbUserAlarms.Checked Then

            'Reading the file
            dlg.lbl.Text = "Reading database file ..."
            Application.DoEvents()
            ' The trap database is read only for user-selected alarms; with all alarms or SMS
            ' disabled the MIB tree stays empty.
            Dim fileList As MyClasses.CommunicationProtocols.FtpClient.FtpListItem()
retry:
            Try
                ' Retry requests the listing again; Cancel ends Download with ConfigLoaded still
                ' False.
                fileList = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.GetList("/user_flash/SnmpDataBase", True)
            Catch ex As Exception
                If CMessageBox.Show("Error while requesting SnmpDataBase file list: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    GoTo retry
                Else
                    GoTo skip
                End If
            End Try
            Dim vsfFileName As String
            For Each item In fileList
                ' Its own database (_SMS) first, else the first one there is.
                If item.Name = "SnmpVirtualSlotDataBase_SMS" OrElse (vsfFileName Is Nothing AndAlso item.Name.StartsWith("SnmpVirtualSlotDataBase_")) Then vsfFileName = item.Name
            Next
            ' No matching database on the device leaves the MIB tree empty and ConfigLoaded False.
            If vsfFileName Is Nothing Then GoTo skip
retry1:
            Try
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadFile("/user_flash/SnmpDataBase/" & vsfFileName, GetAppDataFolder() & "\" & vsfFileName, True)
            Catch ex As Exception
                ' An error message containing "[550]" ends Download silently, without the Retry
                ' prompt.
                If ex.Message.Contains("[550]") Then
                    GoTo skip
                End If
                If CMessageBox.Show("Error while downloading " & vsfFileName & " file: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    GoTo retry1
                Else
                    GoTo skip
                End If
            End Try
            ' The database is stored locally under its device name before being parsed.
            SetMibTreeFromFile(IO.File.ReadAllLines(GetAppDataFolder() & "\" & vsfFileName))

            ' Refreshes the settings panel for the node now selected; AddMibNode selects each leaf
            ' it adds, so this is the last row read.
            trvMIB_AfterSelect(Nothing, Nothing)
        End If

        _ConfigLoaded = True

skip:

        _ParentManager.EnableMenu()
        dlg.Close()

        ' Recomputes Apply and Save without messages now that lines and trvMIB are filled.
        VerifyApplyButton(False)

    End Sub

    ''' <summary>
    ''' Only clears the loaded flag; trees, lines and control values are left as they are.
    ''' </summary>
    Public Sub Clear()

        _ConfigLoaded = False

    End Sub

    ''' <summary>
    ''' Adds one board to trvMenu; slot is -1 for the main board, else the slot index. Every node
    ''' key is the backslash path from the board title down, e.g. "Slot3 - X\A\B\Var" for a variable
    ''' with Path "A\B" and Name "Var", so each key equals the node's FullPath and later lookups use
    ''' Nodes.Find on that path.
    ''' </summary>
    Private Sub AddBoardToTree(ByVal board As MyClasses.Mainframe.Board, ByVal slot As SByte)

        'Adding Board node
        Dim BoardMainNodeName As String
        If slot = -1 Then
            BoardMainNodeName = "Main - " & board.BoardName
        Else
            BoardMainNodeName = "Slot" & slot & " - " & board.BoardName
        End If
        trvMenu.Nodes.Add(BoardMainNodeName, BoardMainNodeName)

        'Adding items
        For Each x1 As MenuVariable In board.Variables
            ' Visible variables go under their Path; of the others only the main board's "Alarm
            ' Status" is shown, directly under the board node.
            If Not x1.IsS AndAlso Not x1.IsHidden Then
                'Create hierarchy if not present
                Dim hierarchy() As String = x1.Path.Split("\")
                ' Walks the path prefixes from the shortest and creates each missing level under
                ' the previous one, so the parent lookup always finds a node: for "A\B" it ensures
                ' "Title\A" and then "Title\A\B".
                For x2 As Integer = 0 To hierarchy.Length - 1
                    Dim TextHierarchy As String = BoardMainNodeName
                    For x3 As Integer = 0 To x2
                        TextHierarchy = TextHierarchy & "\" & hierarchy(x3)
                    Next
                    If trvMenu.Nodes.Find(TextHierarchy, True).Length = 0 Then
                        Dim parentPath As String = TextHierarchy.Substring(0, TextHierarchy.LastIndexOf("\"))
                        trvMenu.Nodes.Find(parentPath, True)(0).Nodes.Add(TextHierarchy, hierarchy(x2))
                    End If
                Next
                'Adding whole item path
                Dim node As New TreeNode(x1.Name)
                ' The leaf key follows the same pattern, with the variable itself as Tag;
                ' SetMibTreeFromFile finds nodes by this key.
                node.Name = BoardMainNodeName & "\" & x1.Path & "\" & x1.Name
                node.Tag = x1
                trvMenu.Nodes.Find(BoardMainNodeName & "\" & x1.Path, True)(0).Nodes.Add(node)
            Else
                ' trvMenu.Nodes(0) is the main board node, because Download adds it before any
                ' slot.
                If slot = -1 AndAlso x1.Name = "Alarm Status" Then
                    Dim node As New TreeNode(x1.Name)
                    node.Name = BoardMainNodeName & "\" & x1.Name
                    node.Tag = x1
                    trvMenu.Nodes(0).Nodes.Add(node)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds trvMIB from database lines. Lines starting with "#" are headers; the others hold
    ''' bracketed fields in the column order written by
    ''' ProcessMibNodeForSnmpVirtualSlotDataBaseFile: OID, format, true and false condition, scale,
    ''' offset, trap, threshold, destination, group, number and description. Lines that do not fit
    ''' the current frame raise a message box and are skipped. trvMIB is not cleared here; both
    ''' callers clear it beforehand.
    ''' </summary>
    Private Sub SetMibTreeFromFile(ByVal lines() As String)

        'Setting FirstFreeTrapNumber
        FirstFreeTrapNumber = 1

        'Setting MibTree from file
        Dim ActualBoard As String = String.Empty
        Dim bSkipBoard As Boolean = False
        For Each line In lines
            If line.Length > 0 Then
                ' Empty lines are ignored.
                If line.StartsWith("#") Then
                    'New board
                    If line.StartsWith("#Main") OrElse (line.StartsWith("#Slot") And line.Contains(" - EK-")) Then
                        ' For a line like "#Main - X" or "#Slot2 - EK-..." ActualBoard becomes the
                        ' text two characters after the first "-"; other header lines, such as the
                        ' column header written at the top of the file, leave it unchanged.
                        ActualBoard = line.Substring(line.IndexOf("-") + 2)
                    End If
                    ' Each header ends any skipping started by an empty or mismatched board.
                    bSkipBoard = False
                ElseIf Not bSkipBoard Then
                    'Trap enabled
                    Dim lineData() As String = line.Split("]")
                    ' Splitting on "]" and trimming leading blanks and "[" turns "[1.5]
                    ' [INTEGER]" into "1.5" and "INTEGER", so the padding between columns does not
                    ' matter.
                    For x As Integer = 0 To lineData.Length - 1
                        lineData(x) = lineData(x).TrimStart.Trim("[")
                    Next
                    ' The OID's first part minus 2 is the slot and its second part the item, the
                    ' reverse of AddMibNode: "1.5" is the main board's item 5, "3.7" is slot 1's
                    ' item 7. The strings convert implicitly to numbers.
                    Dim SlotNumber As SByte = lineData(0).Split(".")(0) - 2
                    Dim ItemNumber As Byte = lineData(0).Split(".")(1)
                    Dim CurrentBoard As MyClasses.Mainframe.Board
                    Dim BoardTitle As String
                    If SlotNumber = -1 Then
                        CurrentBoard = ParentManager.ParentMainframe.AssociatedFrame.MainBoard
                        BoardTitle = "Main - " & CurrentBoard.BoardName
                    Else
                        CurrentBoard = ParentManager.ParentMainframe.AssociatedFrame.Slots(SlotNumber)
                        BoardTitle = "Slot" & SlotNumber & " - " & CurrentBoard.BoardName
                    End If
                    ' An empty slot, or a board whose name differs from the last header's, sets
                    ' bSkipBoard, which skips every following line until the next header.
                    If CurrentBoard.BoardName Is Nothing Then
                        'Slot is empty
                        Dim message As String
                        If SlotNumber = -1 Then
                            message = "Main board"
                        Else
                            message = "Slot " & SlotNumber
                        End If
                        MsgBox("Unable to retrieve the information about " & message & ": the slot is empty.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                        bSkipBoard = True
                        Continue For
                    ElseIf ActualBoard IsNot String.Empty And Not ActualBoard = "Main" And Not CurrentBoard.BoardName = ActualBoard Then
                        'Different board
                        Dim message As String
                        If SlotNumber = -1 Then
                            message = "Main board"
                        Else
                            message = "Slot " & SlotNumber
                        End If
                        MsgBox("Unable to retrieve the information about " & message & ": the current board is different from board on database file.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                        bSkipBoard = True
                        Continue For
                    End If
                    ' A missing field, or one whose trimmed name differs from the description
                    ' column, skips only this line.
                    Dim var As MenuVariable = CurrentBoard.Variables.GetItemByOIDPart(ItemNumber)
                    If var Is Nothing Then
                        'Field not exists
                        Dim message As String
                        If SlotNumber = -1 Then
                            message = "Main board"
                        Else
                            message = "Slot " & SlotNumber
                        End If
                        MsgBox("Unable to retrieve the information about " & message & ": field number " & ItemNumber & " not exists.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                        Continue For
                    ElseIf var.Name.Trim <> lineData(11).Trim Then
                        'Different field
                        Dim message As String
                        If SlotNumber = -1 Then
                            message = "Main board"
                        Else
                            message = "Slot " & SlotNumber
                        End If
                        MsgBox("Field number " & ItemNumber & " is relative to " & var.Name & "." & vbCrLf &
                               "Database file relate it to " & lineData(11) & ".", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                        Continue For
                    End If
                    ' Finds the trvMenu node by the key AddBoardToTree gave it; "Alarm Status"
                    ' sits directly under the board node, so its key has no Path part.
                    Dim varNodes() As TreeNode = trvMenu.Nodes.Find(BoardTitle & "\" & var.Path & "\" & var.Name, True)
                    If var.Name = "Alarm Status" Then
                        varNodes = trvMenu.Nodes.Find(BoardTitle & "\" & var.Name, True)
                    End If
                    Dim n As TreeNode = varNodes(0)
                    ' A line whose node path is already in trvMIB only adds another destination to
                    ' the existing row, matching the writer's one line per destination.
                    Dim mbNodes() As TreeNode = trvMIB.Nodes.Find(n.FullPath, True)
                    If mbNodes.Length = 0 Then
                        ' AddMibNode fills the row with defaults and the frame's address as
                        ' destination; clearing IpTrapDest and overwriting every field leaves only
                        ' the file's values.
                        Dim Row As VirtualRow = AddMibNode(n).Tag.Row
                        Row.IpTrapDest.Clear()
                        Dim sForm As String = lineData(1)
                        ' The file spells the format "OCTECT_STRING"; the UI and rows use "OCTET
                        ' STRING", and the writer converts it back.
                        If sForm = "OCTECT_STRING" Then
                            sForm = "OCTET STRING"
                        End If
                        Row.Format = sForm
                        Row.TrueCondition = lineData(2)
                        Row.FalseCondition = lineData(3)
                        ' en-US parsing keeps "0.01" meaning one hundredth whatever the PC's
                        ' regional settings.
                        Row.Scale = Convert.ToDecimal(lineData(4), New CultureInfo("En-US"))
                        Row.Offset = Convert.ToDecimal(lineData(5), New CultureInfo("En-US"))
                        Row.Trap = lineData(6)
                        Row.TrapThreshold = lineData(7)
                        Row.IpTrapDest.Add(lineData(8))
                        Row.TrapGroup = CInt(lineData(9))
                        Row.TrapNumber = CInt(lineData(10))
                        ' This raises FirstFreeTrapNumber past the highest trap number read from
                        ' the file, so a node added later takes a number not in use.
                        If Row.TrapNumber >= FirstFreeTrapNumber Then
                            FirstFreeTrapNumber = Row.TrapNumber + 1
                        End If
                        Row.Description = lineData(11)
                    Else
                        DirectCast(mbNodes(0).Tag.Row, VirtualRow).IpTrapDest.Add(lineData(8))
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Copies a trvMenu node into trvMIB under the same path and returns the new leaf. For a folder
    ''' node it recurses into the children and returns Nothing, so dragging a sub-menu adds every
    ''' variable below it. Adding a leaf selects it, which runs trvMIB_AfterSelect and
    ''' cmbFormat_SelectedIndexChanged before the format-specific defaults at the end are applied.
    ''' </summary>
    Private Function AddMibNode(ByVal sourceNode As TreeNode) As TreeNode

        Dim SlotNumber As SByte
        Dim board As MyClasses.Mainframe.Board
        ' The slot number is the single character after "Slot" in the path, e.g. "Slot3 - X\..."
        ' gives 3.
        If sourceNode.FullPath.StartsWith("Main") Then
            SlotNumber = -1
            board = ParentManager.ParentMainframe.AssociatedFrame.MainBoard
        Else
            SlotNumber = sourceNode.FullPath.Substring(4, 1)
            board = ParentManager.ParentMainframe.AssociatedFrame.Slots(SlotNumber)
        End If

        'Create hierarchy if not present
        Dim hierarchy() As String = sourceNode.FullPath.Split("\")
        Dim TextHierarchy As String = ""
        ' Builds each ancestor path, leaving out the last element, and adds any missing level, the
        ' first one at the root. For "Slot3 - X\A\Var" it ensures "Slot3 - X" and "Slot3 - X\A",
        ' leaving TextHierarchy at the parent of the new leaf.
        For x As Integer = 0 To hierarchy.Length - 2
            TextHierarchy = ""
            For x1 As Integer = 0 To x
                TextHierarchy = TextHierarchy & hierarchy(x1) & "\"
            Next
            ' Drops the trailing "\" added by the inner loop.
            TextHierarchy = TextHierarchy.Remove(TextHierarchy.Length - 1)
            If trvMIB.Nodes.Find(TextHierarchy, True).Length = 0 Then
                If Not TextHierarchy.Contains("\") Then
                    trvMIB.Nodes.Add(TextHierarchy, TextHierarchy)
                Else
                    Dim parentPath As String = TextHierarchy.Substring(0, TextHierarchy.LastIndexOf("\"))
                    trvMIB.Nodes.Find(parentPath, True)(0).Nodes.Add(TextHierarchy, hierarchy(x))
                End If
            End If
        Next

        'Adding whole item path
        Dim v As MenuVariable = board.Variables(sourceNode.Text)
        ' A node text that is not a variable of this board marks a folder.
        If v Is Nothing Then
            For Each node As TreeNode In sourceNode.Nodes
                AddMibNode(node)
            Next
        Else
            Dim node As New TreeNode(sourceNode.Text)
            node.Name = sourceNode.FullPath

            'Setting Row informations
            Dim row As New VirtualRow
            Dim ItemNumber As Integer
            ' The item number is the variable's OIDPart, or its Index plus 3 when OIDPart is -1.
            ' The OID is the slot plus 2, then the item, so item 5 of the main board becomes "1.5"
            ' and of slot 0 "2.5"; "+" binds tighter than "&", so the addition happens first.
            If board.Variables(sourceNode.Text).OIDPart <> -1 Then
                ItemNumber = board.Variables(sourceNode.Text).OIDPart
            Else
                ItemNumber = board.Variables(sourceNode.Text).Index + 3
            End If
            Dim OID As String = SlotNumber + 2 & "." & ItemNumber
            row.OID = OID
            ' Continuous variables default to INTEGER with the current value as threshold, others
            ' to OCTET STRING with "NULL"; every new row starts with trap YES, group 1, the next
            ' free trap number and the frame's address as its only destination.
            If v.Type = MyClasses.Mainframe.TextFile.TextFileVariable.TextFileVariableType.Continuous Then
                row.Format = "INTEGER"
                row.TrapThreshold = v.CurrentValue
            Else
                row.Format = "OCTET STRING"
                row.TrapThreshold = "NULL"
            End If
            row.TrueCondition = "NULL"
            row.FalseCondition = "NULL"
            row.Scale = 1
            row.Offset = 0
            row.Trap = "YES"
            row.TrapGroup = 1
            row.TrapNumber = FirstFreeTrapNumber
            FirstFreeTrapNumber += 1
            row.Description = sourceNode.Text
            row.IpTrapDest.Add(ParentManager.ParentMainframe.AssociatedFrame.IpAddress)

            'Setting Tag informations
            Dim tag As New MibNodeTag
            tag.SourceVar = v
            tag.Row = row
            node.Tag = tag

            ' Selecting the new node fires BeforeSelect, whose validation is skipped while the
            ' flag is set, and AfterSelect, which loads this row into the controls.
            bAddingMibNode = True
            trvMIB.Nodes.Find(TextHierarchy, True)(0).Nodes.Add(node)
            node.EnsureVisible()
            trvMIB.SelectedNode = node
            bAddingMibNode = False

            '5a configurazione
            If cmbFormat.SelectedItem = "OCTET STRING" Then
                ' For OCTET STRING, a discrete variable whose first listed value is not "!" starts
                ' with no threshold selected; any other starts with an empty text threshold and
                ' "NULL".
                If board.Variables(sourceNode.Text).Type = TextFileVariable.TextFileVariableType.Discrete AndAlso board.Variables(sourceNode.Text).DiscreteProperties.ValuesList(0) <> "!" Then
                    '5b configurazione
                    cmbThreshold.SelectedIndex = -1
                Else
                    '5c configurazione
                    txtThreshold.Clear()
                    tag.Row.TrapThreshold = "NULL"
                End If
            ElseIf cmbFormat.SelectedItem = "INTEGER" Then
                'Set ThresholdNumericUpDown
                Dim Value As Decimal
                ' The current value is clamped into the variable's range before it is shown.
                Decimal.TryParse(board.Variables(sourceNode.Text).CurrentValue, NumberStyles.Float, New CultureInfo("En-US"), Value)
                If Value < board.Variables(sourceNode.Text).ContinuousProperties.BottomValue Then
                    Value = board.Variables(sourceNode.Text).ContinuousProperties.BottomValue
                End If
                If Value > board.Variables(sourceNode.Text).ContinuousProperties.UpperValue Then
                    Value = board.Variables(sourceNode.Text).ContinuousProperties.UpperValue
                End If
                nudThreshold.Value = Value
                ' The clamped value itself is stored as threshold; the scale combo is then set
                ' from the step as log10(step / 0.00000001), e.g. a step of 0.01 gives index 6,
                ' whose item is 0.01, and the step becomes the row's scale.
                tag.Row.TrapThreshold = nudThreshold.Value.ToString(New CultureInfo("En-US"))
                'Detecting correct scale
                cmbScale.SelectedIndex = Math.Log10(board.Variables(sourceNode.Text).ContinuousProperties.StepValue / cmbScale.Items(0))
                tag.Row.Scale = board.Variables(sourceNode.Text).ContinuousProperties.StepValue
                nudOffset.Value = 0
                tag.Row.Offset = 0
            ElseIf cmbFormat.SelectedItem = "BOOLEAN" Then
                ' BOOLEAN rows start with empty conditions and no threshold text.
                txtTrueCond.Clear()
                tag.Row.TrueCondition = ""
                tag.Row.FalseCondition = ""
                cmbThreshold.Text = ""
            End If

            Return node
        End If

    End Function

    ''' <summary>
    ''' Removes a node and then each ancestor left without children, so no empty folders remain:
    ''' removing the only leaf of "Slot3 - X\A" also removes "A" and "Slot3 - X".
    ''' </summary>
    Private Sub RemoveMibNode(ByVal node As TreeNode)

        Dim parentNode As TreeNode = node.Parent

        ' A parent that still has other children stays, which ends the recursion.
        If parentNode IsNot Nothing AndAlso parentNode.Nodes.Count > 1 Then
            parentNode = Nothing
        End If

        node.Remove()

        If parentNode IsNot Nothing Then
            RemoveMibNode(parentNode)
        End If

    End Sub

    ''' <summary>
    ''' Writes trvMIB to the local working file that Apply uploads and Save copies; the old file is
    ''' deleted first because AppendText would otherwise add to its content.
    ''' </summary>
    Private Sub CreateSnmpVirtualSlotDataBaseFile()

        'If the file exists already must be deleted
        If File.Exists(GetAppDataFolder() & "\SnmpVirtualSlotDataBase_MC") Then
            File.Delete(GetAppDataFolder() & "\SnmpVirtualSlotDataBase_MC")
        End If

        Dim sw As StreamWriter = File.AppendText(GetAppDataFolder() & "\SnmpVirtualSlotDataBase_MC")
        ' The column header line starts with "#", so SetMibTreeFromFile takes no data from it; all
        ' lines end in a bare line feed.
        sw.Write("#NEW OID 1.3.6.1.4.1.19222.1.9. FORMAT          TRUE(1) COND    FALSE(0) COND   SCALE           OFFSET          TRAP    TRAP THRESHOLD  IP TRAP DEST      TRAP GROUP  TRAP NUMBER  DESCRIPTION" & vbLf)
        ' Depth-first from each root, so each "#" board line comes before its rows.
        For Each node As TreeNode In trvMIB.Nodes
            ProcessMibNodeForSnmpVirtualSlotDataBaseFile(sw, node)
        Next

        sw.Flush()
        sw.Close()

    End Sub

    ''' <summary>
    ''' Writes one node and then, recursively, its children. Top-level nodes become "#" header
    ''' lines, nodes with a tag become one line per trap destination, and folder nodes write nothing
    ''' themselves.
    ''' </summary>
    Private Sub ProcessMibNodeForSnmpVirtualSlotDataBaseFile(ByVal sw As StreamWriter, ByVal node As TreeNode)

        If node.Level = 0 Then
            'ComboString
            sw.Write("#" & node.Text & vbLf)
        ElseIf node.Tag IsNot Nothing Then
            'Row
            Dim row As VirtualRow = node.Tag.Row
            ' en-US formatting gives "." decimal separators, matching how SetMibTreeFromFile
            ' parses them back.
            Dim scale As String = row.Scale.ToString(New CultureInfo("En-US"))
            Dim offset As String = row.Offset.ToString(New CultureInfo("En-US"))
            Dim TrapThreshold As String = row.TrapThreshold
            ' With trap "NO", group and number are written as 0, and INTEGER rows also get
            ' threshold 0.
            If row.Format = "INTEGER" AndAlso row.Trap = "NO" Then
                TrapThreshold = "0"
            End If
            Dim TrapGroup As String = row.TrapGroup
            Dim TrapNumber As String = row.TrapNumber
            If row.Trap = "NO" Then
                TrapGroup = "0"
                TrapNumber = "0"
            End If
            Dim write As String = ""
            Dim Form As String = row.Format
            If Form = "OCTET STRING" Then
                Form = "OCTECT_STRING"
            End If
            ' Each field is bracketed and padded with spaces to a fixed width counted without the
            ' brackets: OID 30; format, conditions, scale, offset and threshold 14; trap 6;
            ' destination 16; group 10; number 11. OID "1.5" is followed by 27 spaces. A row with
            ' no destination still gets one line, with an empty "[]".
            If row.IpTrapDest.Count = 0 Then
                write = "[" & row.OID & "]" & StrDup(30 - row.OID.Length, " ") & "[" & Form & "]" & StrDup(14 - Form.Length, " ") & "[" & row.TrueCondition & "]" & StrDup(14 - row.TrueCondition.Length, " ") & "[" & row.FalseCondition & "]" & StrDup(14 - row.FalseCondition.Length, " ") & "[" & scale & "]" & StrDup(14 - scale.Length, " ") & "[" & offset & "]" & StrDup(14 - offset.Length, " ") & "[" & row.Trap & "]" & StrDup(6 - row.Trap.Length, " ") & "[" & TrapThreshold & "]" & StrDup(14 - TrapThreshold.Length, " ") & "[]" & StrDup(16, " ") & "[" & TrapGroup & "]" & StrDup(10 - TrapGroup.Length, " ") & "[" & TrapNumber & "]" & StrDup(11 - TrapNumber.Length, " ") & "[" & row.Description & "]"
                sw.Write(write & vbLf)
            Else
                For Each trapDest In row.IpTrapDest
                    write = "[" & row.OID & "]" & StrDup(30 - row.OID.Length, " ") & "[" & Form & "]" & StrDup(14 - Form.Length, " ") & "[" & row.TrueCondition & "]" & StrDup(14 - row.TrueCondition.Length, " ") & "[" & row.FalseCondition & "]" & StrDup(14 - row.FalseCondition.Length, " ") & "[" & scale & "]" & StrDup(14 - scale.Length, " ") & "[" & offset & "]" & StrDup(14 - offset.Length, " ") & "[" & row.Trap & "]" & StrDup(6 - row.Trap.Length, " ") & "[" & TrapThreshold & "]" & StrDup(14 - TrapThreshold.Length, " ") & "[" & trapDest & "]" & StrDup(16 - trapDest.Length, " ") & "[" & TrapGroup & "]" & StrDup(10 - TrapGroup.Length, " ") & "[" & TrapNumber & "]" & StrDup(11 - TrapNumber.Length, " ") & "[" & row.Description & "]"
                    sw.Write(write & vbLf)
                Next
            End If
        End If

        If node.Nodes.Count > 0 Then
            For Each node1 As TreeNode In node.Nodes
                ProcessMibNodeForSnmpVirtualSlotDataBaseFile(sw, node1)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Checks the selected trap row and the overall mode, then sets btnApply and btnSave and
    ''' returns the result. With showUI the first failing row rule shows a message, focuses its
    ''' control and jumps to skip; without it every rule is checked silently. Row rules apply only
    ''' with user-selected alarms and look only at the controls of the selected row.
    ''' </summary>
    Private Function VerifyApplyButton(ByVal showUI As Boolean) As Boolean

        Dim result As Boolean = True

        'Verifing every rule
        If rdbUserAlarms.Checked Then

            ' zpnlFormatOptions shows the same index as cmbFormat, so on this page a true
            ' condition is required.
            If zpnlFormatOptions.SelectedIndex = 2 Then
                If txtTrueCond.Text.Length = 0 Then
                    result = False
                    If showUI Then
                        MsgBox("Digit a valid value for True Condition field.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                        txtTrueCond.Select()
                        GoTo skip
                    End If
                End If
            End If

            ' txtThreshold is visible only for free-text string rows, and its text must then not
            ' be empty.
            If cmbFormat.SelectedIndex = 0 Then
                If txtThreshold.Visible AndAlso txtThreshold.Text.Length = 0 Then
                    result = False
                    If showUI Then
                        txtThreshold.Select()
                        MsgBox("Digit a valid value for Threshold field.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                        GoTo skip
                    End If
                End If
            End If

            If cmbFormat.SelectedIndex = 2 Then
                If cmbThreshold.SelectedIndex = -1 Then
                    result = False
                    If showUI Then
                        cmbThreshold.Select()
                        MsgBox("Select a valid value for Threshold field.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

        End If

skip:

        ' User-selected alarms with an empty trap tree can never be applied or saved.
        If rdbUserAlarms.Checked Then
            If trvMIB.Nodes.Count = 0 Then
                result = False
            End If
        End If

        ' All alarms, or SMS disabled, overrides every earlier result, since no trap rows are used
        ' then.
        If rdbAllAlarms.Checked Then
            result = True
        End If

        If Not chkEnabled.Checked Then
            result = True
        End If

        ' Apply also respects ReadOnly and needs the downloaded smsd.conf; Save depends only on
        ' validity.
        btnApply.Enabled = result And Not _ReadOnly And lines IsNot Nothing
        btnSave.Enabled = result

        Return result

    End Function

    ''' <summary>
    ''' Panel1 follows the box; only user edits, not Download or construction, mark a reboot and a
    ''' change.
    ''' </summary>
    Private Sub chkEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabled.CheckedChanged
        Panel1.Enabled = chkEnabled.Checked
        VerifyApplyButton(False)
        If Not Internal AndAlso ParentManager IsNot Nothing Then
            RebootRequired = True
            _ConfigChanged = True
        End If
    End Sub

    ''' <summary>
    ''' TableLayoutPanel1 is usable only with user-selected alarms.
    ''' </summary>
    Private Sub rdbAllAlarms_CheckedChanged(sender As Object, e As EventArgs) Handles rdbAllAlarms.CheckedChanged
        TableLayoutPanel1.Enabled = rdbUserAlarms.Checked
        VerifyApplyButton(False)
        If Not Internal AndAlso ParentManager IsNot Nothing Then
            RebootRequired = True
            _ConfigChanged = True
        End If
    End Sub

    Private Sub txtPhoneNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPhoneNumber.KeyPress

        ' Only digits, backspace (8) and "+" (43) reach the text; other typed characters are
        ' swallowed.
        If Not CStr(e.KeyChar) Like "[0-9]" AndAlso Asc(e.KeyChar) <> 8 AndAlso Asc(e.KeyChar) <> 43 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtPhoneNumber_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPhoneNumber.KeyUp

        If Text.Length > 0 Then
            If e.KeyData = Keys.Left Or e.KeyData = Keys.Right Then
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same typing filter as txtPhoneNumber.
    ''' </summary>
    Private Sub txtSMSC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSMSC.KeyPress

        If Not CStr(e.KeyChar) Like "[0-9]" AndAlso Asc(e.KeyChar) <> 8 AndAlso Asc(e.KeyChar) <> 43 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtSMSC_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSMSC.KeyUp

        If Text.Length > 0 Then
            If e.KeyData = Keys.Left Or e.KeyData = Keys.Right Then
            End If
        End If

    End Sub

#Region "MIB creation"

    ''' <summary>
    ''' While trap rows exist, moving the trvMenu selection first validates the selected row with
    ''' messages, and a failure cancels the move.
    ''' </summary>
    Private Sub trvMenu_BeforeSelect(sender As Object, e As TreeViewCancelEventArgs) Handles trvMenu.BeforeSelect

        If trvMIB.Nodes.Count = 0 Then
            'Nothing to do
        ElseIf VerifyApplyButton(True) = False Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Dragging starts a copy only when the panel is editable; the node travels as a TreeNode
    ''' object.
    ''' </summary>
    Private Sub trvMenu_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles trvMenu.ItemDrag
        If Not _ReadOnly Then
            DoDragDrop(e.Item, DragDropEffects.Copy)
        End If
    End Sub

    Private Sub trvMIB_DragEnter(sender As Object, e As DragEventArgs) Handles trvMIB.DragEnter

        ' A node is accepted only if its full path is not already a key in trvMIB, which stops a
        ' field being added twice.
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            Dim node As TreeNode = DirectCast(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
            If trvMIB.Nodes.Find(node.FullPath, True).Length = 0 Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub trvMIB_DragDrop(sender As Object, e As DragEventArgs) Handles trvMIB.DragDrop

        Dim node As TreeNode = DirectCast(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
        ' Adds the dropped field or sub-menu; this marks a change but not a reboot.
        AddMibNode(node)
        VerifyApplyButton(False)
        _ConfigChanged = True

    End Sub

    Private Sub trvMIB_BeforeSelect(sender As Object, e As TreeViewCancelEventArgs) Handles trvMIB.BeforeSelect
        ' User selection changes in trvMIB are refused while the current row fails validation;
        ' changes made during add and remove pass.
        If bAddingMibNode = False AndAlso bRemovingMibNode = False AndAlso VerifyApplyButton(True) = False Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected row into the settings controls; only a leaf with a tag shows pnlSettings.
    ''' Row values are copied to locals first because cmbFormat_SelectedIndexChanged and the control
    ''' handlers it triggers overwrite the row's conditions, scale and threshold; the saved values
    ''' are written back afterwards.
    ''' </summary>
    Private Sub trvMIB_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvMIB.AfterSelect
        ' Folders can be removed too, so Remove is enabled for any selection unless read-only.
        btnRemove.Enabled = Not _ReadOnly

        Dim node As TreeNode = trvMIB.SelectedNode
        Dim bEnabled As Boolean = True
        If node Is Nothing OrElse node.Nodes.Count > 0 OrElse node.Tag Is Nothing Then
            bEnabled = False
        End If

        pnlSettings.Visible = bEnabled

        If bEnabled Then
            Dim row As VirtualRow = node.Tag.Row
            Dim scale As Decimal = row.Scale
            Dim tcond As String = row.TrueCondition
            Dim fcond As String = row.FalseCondition
            Dim thresh As String = row.TrapThreshold
            cmbFormat.SelectedItem = row.Format
            cmbFormat_SelectedIndexChanged(Nothing, Nothing)
            If Not tcond = "NULL" Then
                txtTrueCond.Text = tcond
            End If
            row.TrueCondition = tcond
            row.FalseCondition = fcond
            If row.Format = "INTEGER" Then
                ' The scale index is log10(scale / 0.00000001), e.g. scale 0.1 gives 7.
                cmbScale.SelectedIndex = Math.Log10(scale / cmbScale.Items(0))
                nudOffset.Value = row.Offset
            End If

            ' txtThreshold shows the stored text as is; the combo variant below selects the item
            ' equal to the stored threshold, or none when it is absent.
            If txtThreshold.Visible = True Then
                'OCTET_STRING
                txtThreshold.Text = row.TrapThreshold
            ElseIf nudThreshold.Visible = True Then
                ' INTEGER thresholds are stored divided by the scale, so the shown value is stored
                ' value times scale; for continuous variables it is first clamped to the range.
                ' Range 0 to 100, scale 0.1, stored "2000" clamps to 1000 and shows 100.
                Dim val As Decimal
                Decimal.TryParse(thresh, NumberStyles.Float, New CultureInfo("En-US"), val)
                Dim var As MenuVariable = node.Tag.SourceVar
                If var.Type = TextFileVariable.TextFileVariableType.Continuous Then
                    If val < var.ContinuousProperties.BottomValue / row.Scale Then
                        val = var.ContinuousProperties.BottomValue / row.Scale
                    End If
                    If val > var.ContinuousProperties.UpperValue / row.Scale Then
                        val = var.ContinuousProperties.UpperValue / row.Scale
                    End If
                    nudThreshold.Value = val * row.Scale
                Else
                    nudThreshold.Value = val * row.Scale
                End If
            Else
                'DISCRETE OR BOOLEAN
                cmbThreshold.SelectedIndex = cmbThreshold.Items.IndexOf(thresh)
            End If

            Dim SourceVar As MenuVariable = node.Tag.SourceVar
            lblUnit.Text = SourceVar.Unit

            ' Restores the threshold that the control events above may have replaced.
            row.TrapThreshold = thresh
        End If

    End Sub

    ''' <summary>
    ''' Asks before removing the selected leaf or sub-tree; the flag lets the tree pick a new
    ''' selection without validation messages.
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        Dim node As TreeNode = trvMIB.SelectedNode
        If node Is Nothing Then
            Exit Sub
        End If
        Dim message As String = ""
        If node.Nodes.Count = 0 Then
            message = "Remove " & node.Text & " field?"
        Else
            If node.Text.StartsWith("Main") OrElse node.Text.StartsWith("Slot") Then
                message = "Remove "
            Else
                message = "Remove " & node.Text & " sub-menu?"
            End If
        End If
        If MsgBox(message, MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.OkOnly) = MsgBoxResult.No Then
            Exit Sub
        End If
        bRemovingMibNode = True
        RemoveMibNode(trvMIB.SelectedNode)
        bRemovingMibNode = False

        ' Remove stays enabled only if the tree still has a selection.
        btnRemove.Enabled = trvMIB.SelectedNode IsNot Nothing And Not _ReadOnly
        VerifyApplyButton(False)
        _ConfigChanged = True
    End Sub

    ''' <summary>
    ''' Switches the option page to the new format, rebuilds the threshold controls for the selected
    ''' row's variable and resets the row's conditions, scale and offset to what the format allows,
    ''' then stores the format. trvMIB_AfterSelect also calls it directly with no sender.
    ''' </summary>
    Private Sub cmbFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFormat.SelectedIndexChanged
        zpnlFormatOptions.SelectedIndex = cmbFormat.SelectedIndex
        If trvMIB.SelectedNode IsNot Nothing Then
            Dim tag As MibNodeTag = trvMIB.SelectedNode.Tag
            Dim var As MenuVariable = tag.SourceVar
            txtTrueCond.Clear()
            cmbThreshold.Items.Clear()
            If cmbFormat.SelectedItem = "OCTET STRING" Then
                'Discrete or string
                If var.Type = MyClasses.Mainframe.TextFile.TextFileVariable.TextFileVariableType.Discrete AndAlso var.DiscreteProperties.ValuesList(0) <> "!" Then
                    'Discrete
                    txtThreshold.Visible = False
                    ' A discrete variable whose first listed value is not "!" picks its threshold
                    ' from its value list, with the first entry preselected.
                    nudThreshold.Visible = False
                    cmbThreshold.Visible = True
                    cmbThreshold.Items.AddRange(var.DiscreteProperties.ValuesList)
                    cmbThreshold.SelectedIndex = 0
                Else
                    'String
                    txtThreshold.Visible = True
                    nudThreshold.Visible = False
                    cmbThreshold.Visible = False
                End If
                ' OCTET STRING rows carry no conditions, scale 1 and offset 0.
                tag.Row.TrueCondition = "NULL"
                tag.Row.FalseCondition = "NULL"
                tag.Row.Scale = 1
                tag.Row.Offset = 0
            ElseIf cmbFormat.SelectedItem = "INTEGER" Then
                txtThreshold.Visible = False
                nudThreshold.Visible = True
                cmbThreshold.Visible = False
                ' NoEvent keeps the range changes below from rewriting the row's threshold through
                ' nudThreshold_ValueChanged.
                NoEvent = True
                If tag.SourceVar.Type = TextFileVariable.TextFileVariableType.Continuous Then
                    nudThreshold.Minimum = var.ContinuousProperties.BottomValue
                    nudThreshold.Maximum = var.ContinuousProperties.UpperValue
                    nudThreshold.Increment = var.ContinuousProperties.StepValue
                    nudThreshold.DecimalPlaces = var.ContinuousProperties.DecimalPlaces
                Else
                    ' Non-continuous variables get an unbounded range with steps of 1.
                    nudThreshold.Minimum = Decimal.MinValue
                    nudThreshold.Maximum = Decimal.MaxValue
                    nudThreshold.Increment = 1
                    ' The decimal places equal the absolute log10 of the chosen scale, so a
                    ' scale of 0.01 or of 100 gives 2 places.
                    nudThreshold.DecimalPlaces = Math.Abs(Math.Log10(cmbScale.SelectedItem))
                End If
                NoEvent = False
                ' A discrete variable with a non-zero numeric current value gets its scale from
                ' the digits after ".": "12.345" gives 10^-3 = 0.001 and combo index 8 + (-3) = 5;
                ' scales below 0.00000001 are raised to it. A zero or unparsable value keeps the
                ' combo's scale.
                If var.Type = TextFileVariable.TextFileVariableType.Discrete Then
                    Dim value As Decimal
                    Decimal.TryParse(var.CurrentValue.Trim, NumberStyles.Float, New CultureInfo("En-US"), value)
                    If value <> 0 Then
                        If var.CurrentValue.Contains(".") Then
                            tag.Row.Scale = 10 ^ (-var.CurrentValue.Split(".")(1).Length)
                            If tag.Row.Scale < 0.00000001 Then
                                tag.Row.Scale = 0.00000001
                            End If
                        Else
                            tag.Row.Scale = 1
                        End If
                        cmbScale.SelectedIndex = 8 + Math.Log10(tag.Row.Scale)
                    Else
                        tag.Row.Scale = cmbScale.SelectedItem
                    End If
                Else
                    ' Other variables take the combo's scale when one is selected.
                    If cmbScale.SelectedItem IsNot Nothing Then
                        tag.Row.Scale = cmbScale.SelectedItem
                    End If
                End If
                tag.Row.TrueCondition = "NULL"
                tag.Row.FalseCondition = "NULL"
            ElseIf cmbFormat.SelectedItem = "BOOLEAN" Then
                txtThreshold.Visible = False
                nudThreshold.Visible = False
                cmbThreshold.Visible = True
                tag.Row.Scale = 1
                tag.Row.Offset = 0
                ' Two blank placeholders; txtTrueCond_TextChanged writes the true condition into
                ' the first.
                cmbThreshold.Items.AddRange({"", ""})
                cmbThreshold.SelectedIndex = -1
            End If

            ' Reached only with a selected node, so every format switch, including the call from
            ' trvMIB_AfterSelect, marks a change.
            tag.Row.Format = cmbFormat.SelectedItem

            _ConfigChanged = True
        End If

    End Sub

    ''' <summary>
    ''' Keeps the first threshold entry equal to the true condition text, then stores the condition
    ''' in the selected row; cmbThreshold must hold at least one item.
    ''' </summary>
    Private Sub txtTrueCond_TextChanged(sender As Object, e As EventArgs) Handles txtTrueCond.TextChanged
        cmbThreshold.Items(0) = txtTrueCond.Text
        If trvMIB.SelectedNode IsNot Nothing Then
            DirectCast(trvMIB.SelectedNode.Tag, MibNodeTag).Row.TrueCondition = txtTrueCond.Text

            VerifyApplyButton(False)

            _ConfigChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the scale in the row and, for non-continuous variables, gives nudThreshold matching
    ''' decimal places, e.g. 3 for scale 0.001. The final call to nudThreshold_ValueChanged
    ''' recomputes the stored threshold as the shown value divided by the new scale.
    ''' </summary>
    Private Sub cmbScale_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbScale.SelectedIndexChanged
        If trvMIB.SelectedNode IsNot Nothing Then
            DirectCast(trvMIB.SelectedNode.Tag, MibNodeTag).Row.Scale = cmbScale.SelectedItem

            'If variable is not Continuous must recalculate increment of nudThreshold
            If trvMIB.SelectedNode.Tag.SourceVar.Type <> MyClasses.Mainframe.Board.VariableType.Continuous Then
                'To prevent an error caused by a bug the minimum, maximum, increment and decimal places properties of nudThreshold must be set before the value
                nudThreshold.Minimum = Decimal.MinValue
                nudThreshold.Maximum = Decimal.MaxValue
                nudThreshold.Increment = 1
                ' With nothing selected, index 8 (scale 1) is used so the logarithm has a value.
                If cmbScale.SelectedIndex = -1 Then
                    cmbScale.SelectedIndex = 8
                End If
                nudThreshold.DecimalPlaces = Math.Abs(Math.Log10(cmbScale.SelectedItem))
            End If

            nudThreshold_ValueChanged(nudThreshold, Nothing)

            _ConfigChanged = True
        End If
    End Sub

    ''' <summary>
    ''' The offset is stored as entered, not divided by the scale.
    ''' </summary>
    Private Sub nudOffset_ValueChanged(sender As Object, e As EventArgs) Handles nudOffset.ValueChanged
        If trvMIB.SelectedNode IsNot Nothing Then
            DirectCast(trvMIB.SelectedNode.Tag, MibNodeTag).Row.Offset = nudOffset.Value

            _ConfigChanged = True
        End If
    End Sub

    ''' <summary>
    ''' The text threshold is stored exactly as typed.
    ''' </summary>
    Private Sub txtThreshold_TextChanged(sender As Object, e As EventArgs) Handles txtThreshold.TextChanged
        If trvMIB.SelectedNode IsNot Nothing Then
            DirectCast(trvMIB.SelectedNode.Tag, MibNodeTag).Row.TrapThreshold = txtThreshold.Text

            VerifyApplyButton(False)

            _ConfigChanged = True

        End If
    End Sub

    ''' <summary>
    ''' Stores the shown value divided by the scale in en-US format, so 2.5 at scale 0.01 is stored
    ''' as "250"; skipped while NoEvent is set.
    ''' </summary>
    Private Sub nudThreshold_ValueChanged(sender As Object, e As EventArgs) Handles nudThreshold.ValueChanged
        If Not NoEvent AndAlso trvMIB.SelectedNode IsNot Nothing Then
            Dim row As VirtualRow = DirectCast(trvMIB.SelectedNode.Tag, MibNodeTag).Row
            row.TrapThreshold = (nudThreshold.Value / row.Scale).ToString(New CultureInfo("En-US"))
            _ConfigChanged = True
        End If
    End Sub

    ''' <summary>
    ''' A cleared selection leaves the stored threshold unchanged.
    ''' </summary>
    Private Sub cmbThreshold_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbThreshold.SelectedIndexChanged
        If trvMIB.SelectedNode IsNot Nothing Then
            Dim row As VirtualRow = DirectCast(trvMIB.SelectedNode.Tag, MibNodeTag).Row
            If cmbThreshold.SelectedItem IsNot Nothing Then
                row.TrapThreshold = cmbThreshold.SelectedItem
            End If

            VerifyApplyButton(False)

            _ConfigChanged = True
        End If
    End Sub

#End Region

#Region "Apply"

    ''' <summary>
    ''' Writes the settings to the device in order: smsd.conf to /tmp over FTP, a Telnet copy into
    ''' /usr/etc, an MD5 comparison, removal of the temporary copy, then for user-selected alarms
    ''' the trap database, and finally a reboot if smsd.conf settings changed. It depends on lines
    ''' from Download. Failures offer Retry, and Cancel closes the dialog and re-enables the menu.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        'Showing dialog
        Dim dlg As New dlgStatus
        dlg.Left = _ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2
        dlg.Top = _ParentManager.Top + (_ParentManager.Height - dlg.Height) / 2
        dlg.pct.Visible = True
        dlg.pBar.Visible = True
        dlg.pBar.Value = 0
        dlg.pct.Image = My.Resources.upload
        dlg.lbl.Text = "Applying configuration ..."
        dlg.Show(_ParentManager)
        _ParentManager.DisableMenu()
        Application.DoEvents()

        'Updating in memory file
        Dim enabled As String
        ' Inverse of Download's mapping: all alarms "yes", user-selected alarms "trap", disabled
        ' "no".
        If chkEnabled.Checked Then
            If rdbAllAlarms.Checked Then
                enabled = "yes"
            Else
                enabled = "trap"
            End If
        Else
            enabled = "no"
        End If

        Dim smsc As String = txtSMSC.Text
        ' Removes the "+" Download adds for display.
        If smsc.StartsWith("+") Then
            smsc = smsc.Substring(1)
        End If

        ' Only keys already present are rewritten; a key missing from the downloaded file is not
        ' added.
        For x As Integer = 0 To lines.Length - 1
            If lines(x).StartsWith("enabled") Then
                lines(x) = "enabled = " & enabled
            ElseIf lines(x).StartsWith("smsc") Then
                lines(x) = "smsc = " & smsc
            ElseIf lines(x).StartsWith("number") Then
                lines(x) = "number = " & txtPhoneNumber.Text
            ElseIf lines(x).StartsWith("sms-interval") Then
                lines(x) = "sms-interval = " & NumericUpDown1.Value
            ElseIf lines(x).StartsWith("sms-title") Then
                lines(x) = "sms-title = " & txtTitle.Text
            End If
        Next

        'Preparing the data to upload
        Dim FileContents As String = ""
        ' Lines are joined with line feeds, including one after the last line, and each character
        ' becomes one byte through Asc.
        For Each item As String In lines
            FileContents = FileContents & item & vbLf
        Next
        Dim byteArray(0 To FileContents.Length - 1) As Byte
        For x As Integer = 0 To FileContents.Length - 1
            byteArray(x) = Asc(FileContents(x))
        Next

        'Updating smsd.conf file
        Dim Target As MyClasses.Mainframe = _ParentManager.ParentMainframe.AssociatedFrame
        ' The outer loop repeats upload, copy and checksum until the device reports the same MD5
        ' as the local bytes.
        Dim md As New MD5CryptoServiceProvider
        Dim MD5Sum As String = ""
        Dim TargetMD5Sum As String = ""
        Dim response As String = ""
        While True
            ' Progress is polled with DoEvents until it reports 100 or the session records an
            ' exception.
            Target.Mfr2Compatibility.FTP.PrimarySession.UploadStreamAsync(byteArray, "/tmp/smsd.conf")

            Do
                Application.DoEvents()
            Loop While Not Target.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage = 100 AndAlso Target.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing
            If Target.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then
                If CMessageBox.Show("Error uploading smsd.conf file: " & Target.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    Continue While
                Else
                    dlg.Close()
                    _ParentManager.EnableMenu()
                    _ParentManager.Activate()
                    Exit Sub
                End If
            End If

            dlg.pBar.Value = 15
            Application.DoEvents()

            ' The Telnet session is opened only if it is not already connected.
            If Not Target.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                Try
                    Target.Mfr2Compatibility.Telnet.PrimarySession.Connect(SyremexUsername, Mfr2SyremexPassword)
                Catch ex As Exception
                    CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    dlg.Close()
                    _ParentManager.EnableMenu()
                    _ParentManager.Activate()
                    Exit Sub
                End Try
            End If

            While True

                ' The copy runs asynchronously; the loop pumps messages until the session reports
                ' completion.
                Target.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cp /tmp/smsd.conf /usr/etc/smsd.conf", 30000)
                Do
                    Application.DoEvents()
                Loop While Not Target.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete
                If Target.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    ' With IsMfr1 set and a timeout in the error text, WaitCommand replaces the
                    ' prompt, and the step counts as done if it returns without an exception.
                    If Target.IsMfr1 AndAlso Target.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                        Try
                            _ParentManager.ParentMainframe.WaitCommand("cp", Target, dlg)
                        Catch ex As Exception
                            CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            dlg.Close()
                            _ParentManager.EnableMenu()
                            _ParentManager.Activate()
                            _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                            Exit Sub
                        End Try
                    Else
                        If CMessageBox.Show("Error copying smsd.conf file to flash: " & Target.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                            Continue While
                        Else
                            dlg.Close()
                            _ParentManager.EnableMenu()
                            _ParentManager.Activate()
                            _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                            Exit Sub
                        End If
                    End If
                End If

                ' Leaves the retry loop after a successful copy.
                Exit While
            End While

            dlg.pBar.Value = 30
            Application.DoEvents()

            While True
                'Calculating MD5 sum of local data
                MD5Sum = BitConverter.ToString(md.ComputeHash(byteArray)).Replace("-", "").ToLower()
                'Calculating MD5 sum of uploaded file
                Target.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum /usr/etc/smsd.conf", 30000)
                ' The local digest is lower-case hex without dashes, the same form as the first 32
                ' characters of the md5sum reply compared below; an empty reply repeats the
                ' request.
                Do
                    Application.DoEvents()
                Loop While Not Target.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete
                If Not Target.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length = 0 Then
                    If Target.IsMfr1 AndAlso Target.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                        Try
                            _ParentManager.ParentMainframe.WaitCommand("md5sum", Target, dlg)
                        Catch ex As Exception
                            CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            dlg.Close()
                            _ParentManager.EnableMenu()
                            _ParentManager.Activate()
                            _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                            Exit Sub
                        End Try
                    Else
                        If CMessageBox.Show("Error requesting MD5SUM of SnmpEkDataBase.txt file: " & Target.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                            Continue While
                        Else
                            dlg.Close()
                            _ParentManager.EnableMenu()
                            _ParentManager.Activate()
                            _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                            Exit Sub
                        End If
                    End If
                End If
                response = Target.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse

                If Not response.Length = 0 Then
                    Exit While
                End If
            End While

            ' A mismatch goes round the outer loop and uploads again.
            TargetMD5Sum = response.Substring(0, 32)
            If TargetMD5Sum = MD5Sum Then
                'Exit loop and proceed with next steps
                Exit While
            End If
        End While

        dlg.pBar.Value = 45
        Application.DoEvents()

        'Removing in memory file
        While True
            ' The temporary /tmp copy is deleted once the checksum matches.
            Target.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("rm /tmp/smsd.conf", 30000)
            Do
                Application.DoEvents()
            Loop While Not Target.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete
            If Target.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length <> 0 Then
                If CMessageBox.Show("Error removing smsd.conf file from RAM: " & Target.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    Continue While
                Else
                    dlg.Close()
                    _ParentManager.EnableMenu()
                    _ParentManager.Activate()
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Exit Sub
                End If
            End If

            Exit While
        End While

        dlg.pBar.Value = 60
        Application.DoEvents()

        If rdbUserAlarms.Checked Then
            'Creating SnmpVirtualSlotDataBase_MC file
            CreateSnmpVirtualSlotDataBaseFile()
            ' The database is uploaded under the suffix "SMS", the name Download looks for first.
            MibName = "SMS"
            'Upload in ram
            While True
                ' Uploads to /tmp/user_ram, then moves into its SnmpDataBase folder; any failure
                ' closes the dialog and offers Retry, which restarts from the upload.
                Try
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadFile(GetAppDataFolder() & "\SnmpVirtualSlotDataBase_MC", "/tmp/user_ram/SnmpVirtualSlotDataBase_" & MibName, True)
                Catch ex As Exception
                    dlg.Close()
                    _ParentManager.EnableMenu()
                    If MsgBox("Error uploading SnmpVirtualSlotDataBase_" & MibName & " file: " & ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly) = MsgBoxResult.Retry Then
                        Continue While
                    Else
                        Exit Sub
                    End If
                End Try

                dlg.pBar.Value = 75
                Application.DoEvents()

                'Rename and move in final position
                Try
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("mv /tmp/user_ram/SnmpVirtualSlotDataBase_" & MibName & " /tmp/user_ram/SnmpDataBase/SnmpVirtualSlotDataBase_" & MibName, 5000)
                Catch ex As Exception
                    dlg.Close()
                    _ParentManager.EnableMenu()
                    If MsgBox("Error moving SnmpVirtualSlotDataBase_" & MibName & " file to final location: " & ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly) = MsgBoxResult.Retry Then
                        Continue While
                    Else
                        _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        Exit Sub
                    End If
                End Try

                dlg.pBar.Value = 90
                Application.DoEvents()

                'Verify that file was moved in the right place
                Dim bTarFileExists As Boolean
                ' Polls over FTP until the moved file is found; this loop has no limit on
                ' attempts.
                While True
                    Try
                        bTarFileExists = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.FileExists("/tmp/user_ram/SnmpDataBase/SnmpVirtualSlotDataBase_" & MibName)
                    Catch ex As Exception
                        dlg.Close()
                        _ParentManager.EnableMenu()
                        If MsgBox("Error verifying SnmpVirtualSlotDataBase_" & MibName & " file: " & ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly) = MsgBoxResult.Retry Then
                            Continue While
                        Else
                            _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                            Exit Sub
                        End If
                    End Try

                    Application.DoEvents()

                    If bTarFileExists Then
                        Exit While
                    End If
                End While

                Exit While
            End While
        End If

        dlg.pBar.Value = 100
        Wait(50)
        dlg.Close()

        ' Only changes to smsd.conf fields, chkEnabled or the all/user alarms choice set
        ' RebootRequired. Changes to the trap tree alone do not reboot.
        If RebootRequired Then
            _ParentManager.ParentMainframe.DoRebootAsync(_ParentManager)
            RebootRequired = False
        End If
        _ParentManager.EnableMenu()
        _ParentManager.Activate()
        ' The device now holds what the panel shows.
        _ConfigChanged = False

    End Sub

#End Region

    ''' <summary>
    ''' Replaces trvMIB with the rows of a chosen local database file, sets MibName to that file's
    ''' name, and refreshes the settings panel for the resulting selection.
    ''' </summary>
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click

        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            trvMIB.Nodes.Clear()
            Dim FilePath As String = OpenFileDialog1.FileName
            MibName = New FileInfo(FilePath).Name
            Dim lines() As String = IO.File.ReadAllLines(FilePath)
            SetMibTreeFromFile(lines)
            trvMIB_AfterSelect(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Asks again until the chosen path has no spaces, then writes the current trap tree to the
    ''' local working file and copies it over the chosen file.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Do
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' The whole path from FileName is checked, so a space in a folder name also triggers
            ' the message.
            If SaveFileDialog1.FileName.Split(" ").Length > 1 Then
                MsgBox("Enter a name with no spaces.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
            Else
                Exit Do
            End If
        Loop

        CreateSnmpVirtualSlotDataBaseFile()

        Try
            System.IO.File.Copy(GetAppDataFolder() & "\SnmpVirtualSlotDataBase_MC", SaveFileDialog1.FileName, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Shared handler for the smsd.conf fields; outside Download any edit marks a reboot and a
    ''' change.
    ''' </summary>
    Private Sub _TextChanged(sender As Object, e As EventArgs) Handles txtPhoneNumber.TextChanged, txtSMSC.TextChanged, txtTitle.TextChanged, NumericUpDown1.ValueChanged
        If Internal Then
            Exit Sub
        End If
        RebootRequired = True
        _ConfigChanged = True
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and retries an SNMP Get every second, ignoring errors, until one
    ''' succeeds; e.Argument must be the frame, and the loop ends only on success.
    ''' </summary>
    Private Sub bgwWaitBooting_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwWaitBooting.DoWork

        Dim s As MyClasses.Mainframe = e.Argument

        While True
            Try
                'Do the waiting job
                s.Mfr2Compatibility.SNMP.Get(1, 1, True)
                Exit While
            Catch ex As Exception
            End Try
            Thread.Sleep(1000)
        End While

    End Sub

    ''' <summary>
    ''' Only the end of the worker is recorded, in bWaitBooting.
    ''' </summary>
    Private Sub bgwWaitBooting_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwWaitBooting.RunWorkerCompleted
        bWaitBooting = True
    End Sub

End Class
