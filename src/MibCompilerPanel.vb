Imports System.Globalization
Imports System.IO
Imports MyClasses.Mainframe

Public Class MibCompilerPanel

#Region " Variables and Objects "

    ''' <summary>
    ''' Tag of every variable (leaf) node in trvMIB. Folder and board nodes there carry an Integer
    ''' instead, the index of the matching trvMenu node, and many handlers tell the two apart with
    ''' TypeOf ... Is Integer. SourceIndex is the position of the source node among its trvMenu
    ''' siblings and keeps trvMIB children in menu order when they are inserted.
    ''' </summary>
    Public Class MibNodeTag
        Public SourceVar As MyClasses.Mainframe.Board.MenuVariable
        Public Row As VirtualRow
        Public SourceIndex As Integer
    End Class

    Private _ParentManager As frmManager
    ''' <summary>
    ''' This flag and bRemovingMibNode are set while AddMibNode or btnRemove_Click change the trvMIB
    ''' selection programmatically. trvMIB_BeforeSelect then skips validation and cannot cancel that
    ''' change.
    ''' </summary>
    Private bAddingMibNode As Boolean
    Private bRemovingMibNode As Boolean
    ''' <summary>
    ''' While True, handlers skip the side effects of a programmatic control change.
    ''' nudThreshold_ValueChanged ignores the value, cmbTrap_SelectedIndexChanged keeps the row's IP
    ''' list and trap number, and the trap group/number handlers skip the duplicate check.
    ''' </summary>
    Private NoEvent As Boolean
    ''' <summary>
    ''' IP trap destinations entered during this session. They are copied into a row's destination
    ''' list whenever the user switches its trap to YES, and cleared by btnCreateNew_Click.
    ''' </summary>
    Private lastIps As New List(Of String)
    Private lastGroup As Integer
    ''' <summary>
    ''' Suffix of the remote file name on apply. It is taken from the text after the first
    ''' underscore of the downloaded or opened database file name, or typed in btnCreateNew_Click.
    ''' </summary>
    Private MibName As String
    Private _MibLoaded As Boolean
    ''' <summary>
    ''' Set by any drop, removal or new-tree action and cleared only after btnApply_Click has
    ''' finished the upload and move.
    ''' </summary>
    Private _MibChanged As Boolean = False
    Private _ShowHiddenFields As Boolean
    Private _ReadOnly As Boolean = False

#End Region

#Region " Constructor "

    Public Sub New(ByVal parent As frmManager)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ParentManager = parent
        lblUnit.Text = ""
    End Sub

#End Region

#Region " Properties "

    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value

            ' The settings panel is disabled as a whole, so read-only mode blocks every edit of
            ' the selected row. Dragging is stopped separately by trvMenu_ItemDrag, and the Delete
            ' key by Remove being disabled.
            btnRemove.Enabled = trvMIB.SelectedNode IsNot Nothing And Not value
            btnCreateNew.Enabled = Not value
            btnApply.Enabled = Not value
            pnlSettings.Enabled = Not value
        End Set
    End Property

    Public ReadOnly Property ParentManager() As frmManager
        Get
            Return _ParentManager
        End Get
    End Property

    Public ReadOnly Property MibLoaded() As Boolean
        Get
            Return _MibLoaded
        End Get
    End Property

    Public ReadOnly Property MibChanged As Boolean
        Get
            Return _MibChanged
        End Get
    End Property

    Public Property ShowHiddenFields() As Boolean
        Get
            Return _ShowHiddenFields
        End Get
        Set(ByVal Value As Boolean)
            ' The menu tree is rebuilt only on an actual change and only once a MIB has been
            ' loaded. Otherwise the new value just takes effect at the next build by
            ' AddBoardToTree.
            Dim bUpdate As Boolean = False
            If Value <> _ShowHiddenFields Then bUpdate = True
            _ShowHiddenFields = Value

            If bUpdate AndAlso _MibLoaded Then
                ' Rebuilds from scratch in the same order as Download: the main board first with
                ' slot -1, then every slot that has a board name. Empty slots get no root.
                trvMenu.Nodes.Clear()
                Me.AddBoardToTree(_ParentManager.ParentMainframe.AssociatedFrame.MainBoard, -1)
                For i As Byte = 0 To _ParentManager.ParentMainframe.AssociatedFrame.Slots.Count - 1
                    If Not _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(i).BoardName Is Nothing Then
                        Me.AddBoardToTree(_ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(i), CSByte(i))
                    End If
                Next
            End If
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Loads the device's current configuration. It fills the scale list and the menu tree, waits
    ''' for the manager to finish refreshing, fetches the first virtual-slot database file from the
    ''' device over FTP and rebuilds trvMIB from it. Cancel at a retry prompt and the 550 reply jump
    ''' to End_, which restores the cursor, the manager menu and the progress dialog.
    ''' </summary>
    Public Sub Download()
        Cursor = Cursors.WaitCursor

        Dim dlg As New dlgConnecting
        ' Centres the progress dialog over the manager window.
        dlg.Left = CInt(_ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2)
        dlg.Top = CInt(_ParentManager.Top + (_ParentManager.Height - dlg.Height) / 2)
        dlg.lbl.Text = "Retrieving menu tree ..."
        dlg.PictureBox1.Image = My.Resources.download
        dlg.Show(_ParentManager)

        ' DoEvents lets the dialog and the disabled menu repaint before the long work below runs
        ' on the UI thread.
        _ParentManager.DisableMenu()
        Application.DoEvents()

        ' The scale list holds the 17 powers of ten from 10^-8 to 10^8, so item i is 10^(i-8) and
        ' index 8 is a scale of 1. AddMibNode, trvMIB_AfterSelect and
        ' cmbFormat_SelectedIndexChanged rely on this mapping when they turn a scale into an index
        ' with Log10: 0.01 gives Log10(0.01 / 10^-8) = 6.
        cmbScale.Items.Clear()
        cmbScale.Items.Add(CDec(10 ^ - 8))
        cmbScale.Items.Add(CDec(10 ^ - 7))
        cmbScale.Items.Add(CDec(10 ^ - 6))
        cmbScale.Items.Add(CDec(10 ^ - 5))
        cmbScale.Items.Add(CDec(10 ^ - 4))
        cmbScale.Items.Add(CDec(10 ^ - 3))
        cmbScale.Items.Add(CDec(10 ^ - 2))
        cmbScale.Items.Add(CDec(10 ^ - 1))
        cmbScale.Items.Add(CDec(1))
        cmbScale.Items.Add(CDec(10 ^ 1))
        cmbScale.Items.Add(CDec(10 ^ 2))
        cmbScale.Items.Add(CDec(10 ^ 3))
        cmbScale.Items.Add(CDec(10 ^ 4))
        cmbScale.Items.Add(CDec(10 ^ 5))
        cmbScale.Items.Add(CDec(10 ^ 6))
        cmbScale.Items.Add(CDec(10 ^ 7))
        cmbScale.Items.Add(CDec(10 ^ 8))
        cmbScale.SelectedIndex = 8

        trvMenu.Nodes.Clear()
        Me.AddBoardToTree(_ParentManager.ParentMainframe.AssociatedFrame.MainBoard, -1)
        For i As Byte = 0 To _ParentManager.ParentMainframe.AssociatedFrame.Slots.Count - 1
            If Not _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(i).BoardName Is Nothing Then
                Me.AddBoardToTree(_ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(i), CSByte(i))
            End If
        Next

        dlg.lbl.Text = "Reading database file ..."
        Application.DoEvents()

        ' Busy-waits with DoEvents until the manager reports that refreshing is done, keeping the
        ' window responsive meanwhile.
        While _ParentManager.Refreshing
            Application.DoEvents()
        End While

        ' Retrieve SnmpDataBase file
        Dim ls As MyClasses.Communicationprotocols.FtpClient.FtpListItem()

        ' Retry repeats the listing; Cancel abandons the load, leaving trvMIB untouched and
        ' _MibLoaded unchanged.
        While True
            Try
                ls = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.GetList("/user_flash/SnmpDataBase", True)
            Catch ex As Exception
                If MyControls.CMessageBox.Show("Error while requesting SnmpDataBase file list: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then
                    Continue While
                Else
                    GoTo End_
                End If
            End Try
            Exit While
        End While

        Dim sFile As String = Nothing
        For Each li As MyClasses.Communicationprotocols.FtpClient.FtpListItem In ls
            ' Only the first matching file in the list is used.
            ' The SMS panel's database (_SMS) is not a MIB.
            If li.Name.StartsWith("SnmpVirtualSlotDataBase_") AndAlso li.Name <> "SnmpVirtualSlotDataBase_SMS" Then
                sFile = li.Name
                Exit For
            End If
        Next

        ' A reply containing [550], the FTP code for a file that is not available, ends the load
        ' without a prompt. Other errors offer Retry or Cancel.
        While True
            Try
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadFile("/user_flash/SnmpDataBase/" & sFile, Common.GetAppDataFolder() & "\" & sFile, True)
            Catch ex As Exception
                If ex.Message.Contains("[550]") Then
                    GoTo End_
                Else
                    If MyControls.CMessageBox.Show("Error while downloading " & sFile & " file: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then
                        Continue While
                    Else
                        GoTo End_
                    End If
                End If
            End Try
            Exit While
        End While

        ' Takes the text after the first underscore as MibName, so SnmpVirtualSlotDataBase_ABC
        ' gives ABC.
        Dim j As Integer = sFile.IndexOf("_")
        MibName = sFile.Substring(j + 1)
        Call SetMibTreeFromFile(File.ReadAllLines(Common.GetAppDataFolder() & "\" & sFile))

        ' Called directly with no arguments so the settings panel matches whatever node is
        ' selected after the rebuild, or is hidden if none is.
        Call trvMIB_AfterSelect(Nothing, Nothing)

        _MibLoaded = True

End_:
        Cursor = Cursors.Default
        _ParentManager.EnableMenu()
        dlg.Close()
    End Sub

    ''' <summary>
    ''' Empties both trees and marks no MIB as loaded, so a later ShowHiddenFields change does not
    ''' rebuild the menu tree until Download runs again.
    ''' </summary>
    Public Sub Clear()
        trvMenu.Nodes.Clear()
        trvMIB.Nodes.Clear()
        _MibLoaded = False
    End Sub

    ''' <summary>
    ''' Keeps trvMIB as wide as trvMenu and reaching down to Panel1. pnlSettings gets the remaining
    ''' width of pnlMIB with a 12-pixel gap on each side, and Panel1 is lined up under it.
    ''' </summary>
    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)

        trvMIB.Width = trvMenu.Width
        trvMIB.Height = Me.Panel1.Top - trvMIB.Top + 1

        Me.pnlSettings.Left = trvMIB.Left + trvMIB.Width + 12
        Me.pnlSettings.Width = Me.pnlMIB.Width - trvMIB.Left - trvMIB.Width - 24

        Me.Panel1.Left = Me.pnlSettings.Left
        Me.Panel1.Width = Me.pnlSettings.Width
    End Sub

    ''' <summary>
    ''' Adds one root for a board, then a node for each shown variable under its folder path. Each
    ''' node's Name is its backslash-joined path from the root and its Text is the last segment, so
    ''' Name equals the node's FullPath; AddMibNode, SetMibTreeFromFile and the drag handlers rely
    ''' on this with Nodes.Find. Example: variable IP with path Setup\Network on slot 2 board B
    ''' gives folders Slot2 - B\Setup and Slot2 - B\Setup\Network and the leaf Slot2 -
    ''' B\Setup\Network\IP.
    ''' </summary>
    Private Sub AddBoardToTree(ByVal board As MyClasses.Mainframe.Board, ByVal slot As SByte)

        Dim nodeName As String
        If slot = -1 Then
            nodeName = "Main - " & board.BoardName
        Else
            nodeName = "Slot" & slot & " - " & board.BoardName
        End If
        Me.trvMenu.Nodes.Add(nodeName, nodeName)

        'Add variables to tree-view
        For Each v As Board.MenuVariable In board.Variables
            ' Variables flagged IsS are skipped, and hidden ones too unless ShowHiddenFields is
            ' on. The Else branch below still lists a main-board Alarm Status variable whatever
            ' its flags.
            If Not v.IsS AndAlso (Not v.IsHidden Or _ShowHiddenFields) Then
                Dim splitted As String() = v.Path.Split(CType("\", Char))

                'Add nodes for folders
                For i As Integer = 0 To splitted.Length - 1
                    ' Builds the key of the folder at depth i by joining the root name with
                    ' segments 0 to i.
                    Dim tmp As String = nodeName
                    For j As Integer = 0 To i
                        tmp &= "\" & splitted(j)
                    Next
                    'hotfix
                    If v.Name = "Alarm Status" Then tmp = nodeName

                    ' A folder is added only if its key is missing. Its parent exists because
                    ' shallower folders are created in earlier iterations and the root was added
                    ' above.
                    If trvMenu.Nodes.Find(tmp, True).Length = 0 Then
                        Dim s As String = tmp.Substring(0, tmp.LastIndexOf("\"))
                        trvMenu.Nodes.Find(s, True)(0).Nodes.Add(tmp, splitted(i))
                    End If
                Next

                ' Alarm Status is attached directly to the board root, ignoring its folder path;
                ' every other variable goes under its deepest folder.
                If v.Name <> "Alarm Status" Then
                    Dim n As New TreeNode(v.Name)
                    n.Name = nodeName & "\" & v.Path & "\" & v.Name
                    n.Tag = v
                    trvMenu.Nodes.Find(nodeName & "\" & v.Path, True)(0).Nodes.Add(n)
                Else
                    Dim n As New TreeNode(v.Name)
                    n.Name = nodeName & "\" & v.Name
                    n.Tag = v
                    trvMenu.Nodes.Find(nodeName, True)(0).Nodes.Add(n)
                End If
            Else
                ' Nodes(0) is the main-board root because Download, ShowHiddenFields and
                ' SetMibTreeFromFile all add the main board first.
                If slot = -1 AndAlso v.Name = "Alarm Status" Then
                    Dim n As New TreeNode(v.Name)
                    n.Name = nodeName & "\" & v.Name
                    n.Tag = v
                    trvMenu.Nodes(0).Nodes.Add(n)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Validates the selected row's settings as shown in the controls and returns whether they are
    ''' complete. With showUI True, the first failing check shows a message and jumps to End_,
    ''' skipping the rest; with False, every check runs silently. The result drives the Apply
    ''' button, which is also off in read-only mode, and the three export menu items.
    ''' </summary>
    Private Function VerifyApplyButton(ByVal showUI As Boolean) As Boolean
        Dim valid As Boolean = True

        ' Page 2 of zpnlFormatOptions is the boolean page, since cmbFormat_SelectedIndexChanged
        ' sets the page index to the format combo's index. A boolean row needs a True condition.
        If zpnlFormatOptions.SelectedIndex = 2 Then
            'boolean
            If txtTrueCond.Text.Length = 0 Then
                valid = False
                If showUI Then
                    MsgBox("Digit a valid value for True Condition field.", MsgBoxStyle.Exclamation)
                    GoTo End_
                End If
            End If
        End If

        ' Trap checks apply only when the trap is YES. Only the threshold editor currently visible
        ' is checked, and at least one destination IP is required.
        If cmbTrap.SelectedItem = "YES" AndAlso pnlTrap.Visible Then
            If txtThreshold.Visible And txtThreshold.Text.Length = 0 Then
                valid = False
                If showUI Then
                    MsgBox("Digit a valid value for Threshold field.", MsgBoxStyle.Exclamation)
                    GoTo End_
                End If
            End If

            If cmbThreshold.Visible And cmbThreshold.SelectedIndex = -1 Then
                valid = False
                If showUI Then
                    MsgBox("Select a valid value for Threshold field.", MsgBoxStyle.Exclamation)
                    GoTo End_
                End If
            End If

            If lstIpAddresses.Items.Count = 0 Then
                valid = False
                If showUI Then
                    MsgBox("Insert one destination IP address at least.", MsgBoxStyle.Exclamation)
                End If
            End If
        End If

End_:
        btnApply.Enabled = valid And Not _ReadOnly

        ' Apply's state is set before this check, so only the export items depend on trvMIB having
        ' nodes.
        If trvMIB.Nodes.Count = 0 Then valid = False
        tsmiMIB.Enabled = valid
        tsmiSMI.Enabled = valid
        tsmiSaveMfrConfFile.Enabled = valid

        Return valid
    End Function

    ''' <summary>
    ''' Copies a trvMenu node into trvMIB under the same key path, creating any missing ancestor
    ''' folders. A folder or board node, for which the board has no variable of that name, is copied
    ''' with all its descendants by recursion, and Nothing is returned. A variable node becomes a
    ''' leaf with a default VirtualRow; it is inserted in menu order, selected and returned.
    ''' </summary>
    Private Function AddMibNode(ByVal sourceNode As TreeNode) As TreeNode
        Dim slot As SByte
        Dim brd As MyClasses.Mainframe.Board
        If sourceNode.FullPath.StartsWith("Main") Then
            slot = -1
            brd = _ParentManager.ParentMainframe.AssociatedFrame.MainBoard
        Else
            ' Reads the slot from the fifth character of a key such as Slot3 - B, so only
            ' single-digit slot numbers are parsed.
            slot = CSByte(sourceNode.FullPath.Substring(4, 1))
            brd = _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(slot))
        End If

        Dim v As Board.MenuVariable = brd.Variables(sourceNode.Text)

        Dim nodes As String() = sourceNode.FullPath.Split(CType("\", Char))

        Dim folder As String = ""
        ' For a variable, every ancestor is created (all segments but the last); for a folder, the
        ' folder itself is created too. After the loop, folder holds the last path built; for a
        ' variable this is its parent, where the leaf is placed below.
        Dim c As Integer = nodes.Length - 2
        If v Is Nothing Then c = nodes.Length - 1
        For i As Integer = 0 To c
            'add nodes for folders
            folder = ""
            For j As Integer = 0 To i
                folder &= nodes(j) & "\"
            Next
            folder = folder.Remove(folder.Length - 1)
            ' Each new folder copies its key from trvMenu and stores the index of the trvMenu node
            ' as an Integer tag, which marks it as a folder everywhere else in this class.
            If trvMIB.Nodes.Find(folder, True).Length = 0 Then
                If Not folder.Contains("\") Then
                    Me.trvMIB.Nodes.Add(folder, folder)
                    Dim n As TreeNode = Me.trvMenu.Nodes.Find(folder, True)(0)
                    Me.trvMIB.Nodes(Me.trvMIB.Nodes.Count - 1).Tag = n.Index
                Else
                    Dim s As String = folder.Substring(0, folder.LastIndexOf("\"))
                    trvMIB.Nodes.Find(s, True)(0).Nodes.Add(folder, nodes(i))
                    Dim n As TreeNode = Me.trvMenu.Nodes.Find(folder, True)(0)
                    trvMIB.Nodes.Find(s, True)(0).Nodes(trvMIB.Nodes.Find(s, True)(0).Nodes.Count - 1).Tag = n.Index
                End If
            End If
        Next

        Dim newNode As TreeNode = Nothing
        If v Is Nothing Then
            For Each n As TreeNode In sourceNode.Nodes
                AddMibNode(n)
            Next
        Else
            'add a node representing a variable on the MIB node
            newNode = New TreeNode(sourceNode.Text)
            newNode.Name = sourceNode.FullPath
            Dim vr As New VirtualRow

            Dim s As String

            If brd.Variables(sourceNode.Text).OIDPart <> -1 Then
                ' The OID suffix is slot+2, then the variable's OIDPart or, when that is -1, its
                ' Index+3. A main-board variable (slot -1) with OIDPart 5 gives 1.5; a slot 0
                ' variable with Index 4 and no OIDPart gives 2.7. SetMibTreeFromFile reverses the
                ' first number by subtracting 2.
                s = CSByte((slot + 2)) & "." & brd.Variables(sourceNode.Text).OIDPart
            Else
                s = CSByte((slot + 2)) & "." & brd.Variables(sourceNode.Text).Index + 3
            End If

            vr.OID = s
            ' Continuous variables default to INTEGER with their current value as the threshold;
            ' all others default to OCTET STRING. Every new row starts with trap NO, scale 1,
            ' offset 0, and trap group and number 1.
            If v.Type = TextFile.TextFileVariable.TextFileVariableType.Continuous Then
                vr.Format = "INTEGER"
                vr.TrapThreshold = v.CurrentValue
            Else
                vr.Format = "OCTET STRING"
                vr.TrapThreshold = "NULL"
            End If
            vr.TrueCondition = "NULL"
            vr.FalseCondition = "NULL"
            vr.Scale = CDec(1)
            vr.Offset = 0
            vr.Trap = "NO"
            vr.TrapGroup = 1
            vr.TrapNumber = 1
            vr.Description = sourceNode.Text

            Dim tag As New MibNodeTag
            tag.SourceVar = v
            tag.Row = vr
            tag.SourceIndex = sourceNode.Index

            newNode.Tag = tag

            ' Selecting the new node below must not be vetoed by trvMIB_BeforeSelect validating
            ' the previously selected row.
            bAddingMibNode = True

            'add sorted (by source index)
            Dim parentNode As TreeNode = Me.trvMIB.Nodes.Find(folder, True)(0)
            If parentNode.Nodes.Count = 0 Then
                parentNode.Nodes.Add(newNode)
            Else
                ' Inserts before the first variable sibling whose SourceIndex is larger, skipping
                ' folder siblings. If none is larger, the leaf goes last, so leaves keep their
                ' trvMenu order.
                For i As Integer = 0 To parentNode.Nodes.Count - 1
                    If Not TypeOf parentNode.Nodes(i).Tag Is Integer Then
                        If parentNode.Nodes(i).Tag.SourceIndex > sourceNode.Index Then
                            parentNode.Nodes.Insert(i, newNode)
                            GoTo inserted
                        End If
                    End If
                Next
                parentNode.Nodes.Add(newNode)
            End If
inserted:

            newNode.EnsureVisible()
            ' The selection raises trvMIB_AfterSelect, which loads this row into the controls and
            ' sets cmbFormat, so the block below sees the new row's format.
            trvMIB.SelectedNode = newNode

            bAddingMibNode = False

            'update settings
            If cmbFormat.SelectedItem = "OCTET STRING" Then
                If v.Type = TextFile.TextFileVariable.TextFileVariableType.Discrete AndAlso v.DiscreteProperties.ValuesList(0) <> "!" Then
                    cmbThreshold.SelectedIndex = -1
                Else
                    txtThreshold.Clear()
                    tag.Row.TrapThreshold = "NULL"
                End If
            ElseIf cmbFormat.SelectedItem = "INTEGER" Then
                Dim tmp As Decimal
                ' Clamps the current value into the variable's continuous range before using it as
                ' the threshold; an unparsable value starts as 0 before clamping. The scale index
                ' is Log10(step / 10^-8), so a step of 0.1 gives index 7.
                Decimal.TryParse(v.CurrentValue, NumberStyles.Float, New CultureInfo("En-US"), tmp)
                If tmp < v.ContinuousProperties.BottomValue Then tmp = v.ContinuousProperties.BottomValue
                If tmp > v.ContinuousProperties.UpperValue Then tmp = v.ContinuousProperties.UpperValue
                Me.nudThreshold.Value = tmp
                tag.Row.TrapThreshold = Me.nudThreshold.Value.ToString(New CultureInfo("En-US"))
                cmbScale.SelectedIndex = CInt(Math.Log10(v.ContinuousProperties.StepValue / cmbScale.Items(0)))
                tag.Row.Scale = v.ContinuousProperties.StepValue
                nudOffset.Value = 0
                tag.Row.Offset = 0
            ElseIf cmbFormat.SelectedItem = "BOOLEAN" Then
                txtTrueCond.Clear()
                tag.Row.TrueCondition = ""
                tag.Row.FalseCondition = "NULL"
                cmbThreshold.Text = ""
            End If
        End If

        Return newNode
    End Function

    ''' <summary>
    ''' Removes the node, then also removes its parent if the node was that parent's only child. It
    ''' keeps walking up until an ancestor still has other children, so the removal leaves no empty
    ''' folder behind. The parent and its child count are taken before the node is removed.
    ''' </summary>
    Private Sub RemoveMibNode(ByVal node As TreeNode)
        Dim p As TreeNode = node.Parent
        If p IsNot Nothing AndAlso p.Nodes.Count > 1 Then p = Nothing
        node.Remove()
        If p IsNot Nothing Then RemoveMibNode(p)
    End Sub

    ''' <summary>
    ''' Writes the whole trvMIB tree to a fixed local file in the app data folder, replacing any
    ''' previous one. The file holds a column-header line, then, for each board root, a # line and
    ''' one line per variable and destination IP. btnApply_Click uploads this file and
    ''' tsmiSaveMfrConfFile_Click copies it; lines end with LF only.
    ''' </summary>
    Private Sub CreateSnmpVirtualSlotDataBaseFile()
        Dim sFile As String = Common.GetAppDataFolder() & "\SnmpVirtualSlotDataBase_MC"

        If IO.File.Exists(sFile) Then IO.File.Delete(sFile)
        Dim sw As StreamWriter = IO.File.AppendText(sFile)
        ' The header starts with #, so SetMibTreeFromFile treats it as a section line: it does not
        ' match #Main or #Slot, leaves the board name unchanged and only resets the error flags.
        sw.Write("#NEW OID 1.3.6.1.4.1.19222.1.9. FORMAT          TRUE(1) COND    FALSE(0) COND   SCALE           OFFSET          TRAP    TRAP THRESHOLD  IP TRAP DEST            TRAP GROUP  TRAP NUMBER  DESCRIPTION" & vbLf)

        For Each n As TreeNode In trvMIB.Nodes
            ProcessMibNodeForSnmpVirtualSlotDataBaseFile(sw, n)
        Next
        sw.Flush()
        sw.Close()
    End Sub

    ''' <summary>
    ''' Writes one node depth-first, parent before children. Board roots write #&lt;root text&gt;,
    ''' which SetMibTreeFromFile reads back as the section's board name, and folders write nothing.
    ''' Each variable writes one line per destination IP, or a single line with an empty IP field
    ''' when it has none.
    ''' </summary>
    Private Sub ProcessMibNodeForSnmpVirtualSlotDataBaseFile(ByVal sw As StreamWriter, ByVal node As TreeNode)
        Dim s As String

        'root nodes
        If node.Level = 0 Then
            sw.Write("#" & node.Text & vbLf)
            GoTo ProcessChilren
        End If

        'folder nodes
        If node.Tag Is Nothing OrElse TypeOf node.Tag Is Integer Then GoTo ProcessChilren

        Dim vr As VirtualRow = node.Tag.Row
        Dim sScale As String = vr.Scale.ToString(New CultureInfo("En-US"))
        Dim sOffset As String = vr.Offset.ToString(New CultureInfo("En-US"))
        Dim sThreshold As String = vr.TrapThreshold
        ' Rows without a trap are written with neutral values: an INTEGER threshold of 0 and trap
        ' group and number 0.
        If vr.Format = "INTEGER" AndAlso vr.Trap = "NO" Then sThreshold = "0"
        Dim sGroup As String = vr.TrapGroup
        Dim sNumber As String = vr.TrapNumber
        If vr.Trap = "NO" Then
            sGroup = "0"
            sNumber = "0"
        End If
        Dim sFormat As String = vr.Format
        If sFormat = "OCTET STRING" Then sFormat = "OCTECT_STRING" 'Databasefile has "OCTECT_STRING" and "INTEGER"

        ' Each field is bracketed and followed by spaces up to a fixed width: OID 30, trap 6, IP
        ' 22, group 10, number 11, the others 14. Values must not exceed their width, since StrDup
        ' rejects a negative count; OID 1.5 is followed by 27 spaces. SetMibTreeFromFile splits on
        ' ] and trims, so the padding does not affect reading back.
        If vr.IpTrapDest.Count = 0 Then
            s =
            "[" & vr.OID & "]" &
            StrDup(30 - vr.OID.Length, " ") &
            "[" & sFormat & "]" &
            StrDup(14 - sFormat.Length, " ") &
            "[" & vr.TrueCondition & "]" &
            StrDup((14 - vr.TrueCondition.Length), " ") &
            "[" & vr.FalseCondition & "]" &
            StrDup(14 - vr.FalseCondition.Length, " ") &
            "[" & sScale & "]" &
            StrDup(14 - sScale.Length, " ") &
            "[" & sOffset & "]" &
            StrDup(14 - sOffset.Length, " ") &
            "[" & vr.Trap & "]" &
            StrDup(6 - vr.Trap.Length, " ") &
            "[" & sThreshold & "]" &
            StrDup(14 - sThreshold.Length, " ") &
            "[]" &
            StrDup(22, " ") &
            "[" & sGroup & "]" & StrDup((10 - sGroup.Length), " ") &
            "[" & sNumber & "]" & StrDup((11 - sNumber.Length), " ") &
            "[" & vr.Description & "]"
            sw.Write(s & vbLf)
        Else
            ' The same row is repeated once per IP, differing only in the IP field.
            ' SetMibTreeFromFile merges such repeats back into one row's IP list.
            For Each ip As String In vr.IpTrapDest
                s =
                "[" & vr.OID & "]" &
                StrDup(30 - vr.OID.Length, " ") &
                "[" & sFormat & "]" &
                StrDup(14 - sFormat.Length, " ") &
                "[" & vr.TrueCondition & "]" &
                StrDup((14 - vr.TrueCondition.Length), " ") &
                "[" & vr.FalseCondition & "]" &
                StrDup(14 - vr.FalseCondition.Length, " ") &
                "[" & sScale & "]" &
                StrDup(14 - sScale.Length, " ") &
                "[" & sOffset & "]" &
                StrDup(14 - sOffset.Length, " ") &
                "[" & vr.Trap & "]" &
                StrDup(6 - vr.Trap.Length, " ") &
                "[" & sThreshold & "]" &
                StrDup(14 - sThreshold.Length, " ") &
                "[" & ip & "]" &
                StrDup(22 - ip.Length, " ") &
                "[" & sGroup & "]" & StrDup((10 - sGroup.Length), " ") &
                "[" & sNumber & "]" & StrDup((11 - sNumber.Length), " ") &
                "[" & vr.Description & "]"
                sw.Write(s & vbLf)
            Next
        End If

ProcessChilren:
        If node.Nodes.Count > 0 Then
            For Each n As TreeNode In node.Nodes
                ProcessMibNodeForSnmpVirtualSlotDataBaseFile(sw, n)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the file in three steps that stay in this order: the header with the path, one
    ''' AddSlot per board root, then EndFile.
    ''' </summary>
    Private Sub CreateMibFile(ByVal filePath As String)
        MIB.AddHeader(filePath)

        For Each n As TreeNode In trvMIB.Nodes
            MIB.AddSlot(n)
        Next

        MIB.EndFile()
    End Sub

    ''' <summary>
    ''' Same three-step order as CreateMibFile, for the .xml output.
    ''' </summary>
    Private Sub CreateSmiFile(ByVal filePath As String)
        SMI.AddHeader(filePath)

        For Each n As TreeNode In trvMIB.Nodes
            SMI.AddSlot(n)
        Next

        SMI.EndFile()
    End Sub

    ''' <summary>
    ''' Checks the trap group and number shown in the spinners against every other leaf in trvMIB.
    ''' It sets an error on nudTrapNumber when a leaf with trap YES uses the same pair. Called
    ''' without a node, it first clears all errors and walks every root; with a node, it walks only
    ''' that subtree without clearing. The selected node is skipped because the spinners show its
    ''' own values.
    ''' </summary>
    Private Sub VerifyTrapGroupAndNumber(Optional ByVal node As TreeNode = Nothing)

        If node Is Nothing Then
            Me.ErrorProvider1.Clear()
            For Each n As TreeNode In Me.trvMIB.Nodes
                VerifyTrapGroupAndNumber(n)
            Next
            Exit Sub
        Else
            If node.Nodes.Count > 0 Then
                For Each n As TreeNode In node.Nodes
                    VerifyTrapGroupAndNumber(n)
                Next
            Else
                If node IsNot Me.trvMIB.SelectedNode Then
                    Dim vr As VirtualRow = node.Tag.Row
                    If (vr.Trap = "YES" AndAlso vr.TrapGroup = Me.nudTrapGroup.Value) And vr.TrapNumber = Me.nudTrapNumber.Value Then
                        Me.ErrorProvider1.SetError(Me.nudTrapNumber, "Trap Group and Number combination already in use.")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches from 1 to 65535 for the lowest trap number that VerifyTrapGroupAndNumber reports as
    ''' free in the current group, leaving the spinner on it. If every number clashes, it stops with
    ''' 65535 shown. The two handler calls then store the spinner values into the selected row.
    ''' </summary>
    Private Sub SetFreeTrapNumber()
        Dim i As Integer = 1

again:
        Me.nudTrapNumber.Value = i
        VerifyTrapGroupAndNumber()
        If Me.ErrorProvider1.GetError(Me.nudTrapNumber).Length = 0 Then GoTo end_
        i += 1
        If i <= 65535 Then GoTo again

end_:
        Me.nudTrapNumber_ValueChanged(Nothing, Nothing)
        Me.nudTrapGroup_ValueChanged(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Rebuilds trvMIB from the lines of a database file in the format written by
    ''' ProcessMibNodeForSnmpVirtualSlotDataBaseFile, adding to whatever trvMIB already holds. #
    ''' lines start a section and reset its flags. Each data line is checked against the live board:
    ''' it either creates a leaf through AddMibNode and overwrites the default row with the file's
    ''' values, or adds one more IP to a variable already present. An empty slot or a rejected board
    ''' mismatch skips the rest of the section; a missing or renamed variable skips only its line.
    ''' </summary>
    Private Sub SetMibTreeFromFile(ByVal lines As String())
        Dim boardName As String = String.Empty
        Dim board_Error As Boolean = False
        Dim board_Warning As Boolean = False

        For Each sLine As String In lines
            'empty line
            If sLine.Length = 0 Then Continue For

            'board name
            If sLine.StartsWith("#") Then
                ' Takes the text after the first hyphen and one space as the board name, so #Main
                ' - B gives B. A bare #Main has no hyphen: IndexOf gives -1, the name becomes
                ' Main, and the mismatch check below ignores it. Slot lines count only with the
                ' marker tested here; other # lines keep the previous name.
                If sLine.StartsWith("#Main") OrElse (sLine.StartsWith("#Slot") And sLine.Contains(" - EK-")) Then
                    boardName = sLine.Substring(sLine.IndexOf("-") + 2)
                End If
                board_Error = False
                board_Warning = False
                Continue For
            End If

            'data line
            If board_Error Then Continue For

            ' Splitting on ] and trimming leading spaces and [ yields the fields in write order: 0
            ' OID, 1 format, 2 true condition, 3 false condition, 4 scale, 5 offset, 6 trap, 7
            ' threshold, 8 IP, 9 group, 10 number, 11 description.
            Dim parts As String() = sLine.Split(CType("]", Char))
            For i As Integer = 0 To parts.Length - 1
                parts(i) = parts(i).TrimStart(CType(" ", Char), CType("[", Char))
            Next

            ' The first OID number minus 2 is the slot and the second is the variable's OIDPart.
            ' So 1.5 means the main board (-1) with part 5, and 4.12 means slot 2 with part 12;
            ' the part must fit a Byte.
            Dim slot As SByte = CType(CInt(parts(0).Split(CType(".", Char))(0)) - 2, SByte)
            Dim var As Integer = CByte(parts(0).Split(CType(".", Char))(1))

            'check board type
            Dim brd As MyClasses.Mainframe.Board
            Dim key As String
            If slot = -1 Then
                brd = _ParentManager.ParentMainframe.AssociatedFrame.MainBoard
                key = "Main - " & brd.BoardName
            Else
                brd = _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(slot))
                key = "Slot" & slot & " - " & brd.BoardName
            End If

            If brd.BoardName Is Nothing Then
                Dim s As String = "Slot " & slot
                If slot = -1 Then s = "Main board"
                MsgBox("Unable to retrieve the information about " & s & ": the slot is empty.", MsgBoxStyle.Exclamation)
                board_Error = True
                GoTo next_
            Else
                ' The mismatch question is asked at most once per section. Yes sets board_Warning,
                ' so later lines of the section are accepted silently; No sets board_Error, so
                ' they are skipped until the next # line.
                If boardName <> String.Empty AndAlso boardName <> "Main" AndAlso brd.BoardName <> boardName AndAlso Not board_Warning Then
                    Dim s As String = "Slot " & slot
                    If slot = -1 Then s = "Main board"
                    If MsgBox("Unable to retrieve the information about " & s & ": the current board (" & brd.BoardName & ") is different from board on database file (" & boardName & ")." & vbCrLf & "Keep anyway?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        board_Error = True
                        GoTo next_
                    Else
                        board_Warning = True
                    End If
                End If
                'get info about variable
                Dim v As Board.MenuVariable = brd.Variables.GetItemByOIDPart(var)

                If v Is Nothing Then
                    Dim s As String = "Slot " & slot
                    If slot = -1 Then s = "Main board"
                    MsgBox("Unable to retrieve the information about " & s & ": field number " & var & " not exists.", MsgBoxStyle.Exclamation)
                    GoTo next_
                Else
                    ' The description field must still equal the board's variable name. Otherwise
                    ' the line is reported and skipped, so a renamed field is not attached to a
                    ' different variable.
                    If v.Name.Trim <> parts(11).Trim Then 'name changed on mfr!
                        Dim s As String = "Slot " & slot
                        If slot = -1 Then s = "Main board"
                        MsgBox("Field number " & var & " is relative to " & v.Name & "." & vbCrLf & "Database file relate it to " & parts(11) & ".", MsgBoxStyle.Exclamation)
                        GoTo next_
                    End If
                End If

                'expand tree if necessary
                Dim nodes As TreeNode()
again:
                ' Alarm Status sits directly under the board root, so it is looked up without its
                ' folder path.
                nodes = Me.trvMenu.Nodes.Find(key & "\" & v.Path & "\" & v.Name, True)
                If v.Name = "Alarm Status" Then
                    nodes = Me.trvMenu.Nodes.Find(key & "\" & v.Name, True)
                End If

                ' A variable missing from trvMenu is hidden. The backing field is set directly,
                ' bypassing the ShowHiddenFields setter, then the menu tree is rebuilt with hidden
                ' fields and the lookup retried.
                If nodes.Length = 0 Then
                    Me._ShowHiddenFields = True
                    Me.trvMenu.Nodes.Clear()
                    Me.AddBoardToTree(Me._ParentManager.ParentMainframe.AssociatedFrame.MainBoard, -1)
                    For i As Byte = 0 To Me._ParentManager.ParentMainframe.AssociatedFrame.Slots.Count - 1
                        If Not Me._ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(i).BoardName Is Nothing Then
                            Me.AddBoardToTree(Me._ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(i), CSByte(i))
                        End If
                    Next
                    GoTo again
                End If

                Dim newNode As TreeNode = nodes(0)
                'add field to menu
                nodes = Me.trvMIB.Nodes.Find(newNode.FullPath, True)
                If nodes.Length = 0 Then
                    Dim vr As VirtualRow = Me.AddMibNode(newNode).Tag.Row
                    Dim f As String = parts(1)
                    ' Maps the file's spelling back to the OCTET STRING used by the format combo
                    ' and the rest of this class.
                    If f = "OCTECT_STRING" Then f = "OCTET STRING"
                    vr.Format = f
                    vr.TrueCondition = parts(2)
                    vr.FalseCondition = parts(3)
                    ' Numbers are read with En-US culture, matching how they are written. The
                    ' offset is parsed as a decimal and converted to Int32, which rounds a
                    ' fractional value.
                    vr.Scale = Convert.ToDecimal(parts(4), New CultureInfo("En-US"))
                    vr.Offset = Convert.ToInt32(Convert.ToDecimal(parts(5), New CultureInfo("En-US")))
                    vr.Trap = parts(6)
                    vr.TrapThreshold = parts(7)
                    vr.IpTrapDest.Add(parts(8))
                    vr.TrapGroup = CInt(parts(9))
                    vr.TrapNumber = CInt(parts(10))
                    vr.Description = parts(11)
                Else
                    ' A repeat line for a variable already in trvMIB contributes only its IP; its
                    ' other fields are ignored.
                    CType(nodes(0).Tag.Row, VirtualRow).IpTrapDest.Add(parts(8))
                End If
            End If
next_:
        Next
    End Sub

#End Region

#Region " Form Events "

    ''' <summary>
    ''' Stops the user from moving around the menu tree while the selected MIB row's settings are
    ''' incomplete; VerifyApplyButton shows why.
    ''' </summary>
    Private Sub trvMenu_BeforeSelect(sender As Object, e As System.Windows.Forms.TreeViewCancelEventArgs) Handles trvMenu.BeforeSelect
        If trvMIB.Nodes.Count <> 0 AndAlso Not VerifyApplyButton(True) Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Starts a copy drag of the menu node; this is refused in read-only mode, so nothing can be
    ''' dropped into trvMIB.
    ''' </summary>
    Private Sub trvMenu_ItemDrag(sender As Object, e As System.Windows.Forms.ItemDragEventArgs) Handles trvMenu.ItemDrag
        If Me._ReadOnly Then Exit Sub
        DoDragDrop(e.Item, DragDropEffects.Copy)
    End Sub

    Private Sub trvMIB_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles trvMIB.DragEnter
        ' Accepts only a dragged TreeNode whose full path is not already a key in trvMIB, so
        ' nothing is added twice. A folder that already exists there is refused even if some of
        ' its children are missing.
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            Dim n As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
            If trvMIB.Nodes.Find(n.FullPath, True).Length = 0 Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub trvMIB_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles trvMIB.DragDrop
        Dim n As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
        Me.AddMibNode(n)
        _MibChanged = True
    End Sub

    Private Sub trvMIB_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles trvMIB.KeyUp
        ' PerformClick does nothing while Remove is disabled, so Delete respects read-only mode
        ' and an empty selection.
        If e.KeyData = Keys.Delete Then btnRemove.PerformClick()
    End Sub

    Private Sub trvMIB_BeforeSelect(sender As Object, e As System.Windows.Forms.TreeViewCancelEventArgs) Handles trvMIB.BeforeSelect
        ' Cancels a user's selection change while the current row fails validation, showing the
        ' reason. Programmatic selection during an add or a removal is let through.
        If Not bAddingMibNode AndAlso Not bRemovingMibNode AndAlso Not VerifyApplyButton(True) Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected leaf's VirtualRow into the settings controls, hiding the panel for
    ''' folders, roots and no selection. The row's condition, scale and threshold values are saved
    ''' to locals first. The cmbFormat and cmbTrap handlers, the threshold controls and the True
    ''' condition box write back into the row as they are set, and the saved values are restored
    ''' afterwards.
    ''' </summary>
    Private Sub trvMIB_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles trvMIB.AfterSelect
        btnRemove.Enabled = Me.trvMIB.SelectedNode IsNot Nothing And Not _ReadOnly

        Dim n As TreeNode = Me.trvMIB.SelectedNode
        Dim showSettings As Boolean = True
        If n Is Nothing OrElse n.Nodes.Count > 0 OrElse TypeOf n.Tag Is Integer Then showSettings = False
        pnlSettings.Visible = showSettings

        If Not showSettings Then Exit Sub

        Dim vr As VirtualRow = n.Tag.Row
        txtOID.Text = "1.3.6.1.4.1.19222.1.9." & vr.OID

        Dim scale As Decimal = vr.Scale
        Dim trueCond As String = vr.TrueCondition
        Dim falseCond As String = vr.FalseCondition
        Dim threshold As String = vr.TrapThreshold

        cmbFormat.SelectedItem = vr.Format
        ' Called explicitly because setting SelectedItem to the value already selected raises no
        ' SelectedIndexChanged, yet the threshold editor and its ranges must be set up for this
        ' row.
        Call cmbFormat_SelectedIndexChanged(Nothing, Nothing)
        If trueCond <> "NULL" Then txtTrueCond.Text = trueCond
        vr.TrueCondition = trueCond
        vr.FalseCondition = falseCond

        If vr.Format = "INTEGER" Then
            ' Converts the scale back to its combo index, so 0.001 gives Log10(0.001 / 10^-8) = 5.
            cmbScale.SelectedIndex = CInt(Math.Log10(scale / cmbScale.Items(0)))
            nudOffset.Value = vr.Offset
        End If

        ' NoEvent keeps cmbTrap_SelectedIndexChanged from replacing the row's IPs with lastIps and
        ' from choosing a new trap number.
        NoEvent = True
        cmbTrap.SelectedItem = vr.Trap
        Call cmbTrap_SelectedIndexChanged(Nothing, Nothing)
        NoEvent = False

        If txtThreshold.Visible Then
            txtThreshold.Text = vr.TrapThreshold
        ElseIf Me.nudThreshold.Visible Then
            Dim d As Decimal
            Decimal.TryParse(threshold, NumberStyles.Float, New CultureInfo("En-US"), d)

            Dim v As Board.MenuVariable = n.Tag.SourceVar
            If v.Type = TextFile.TextFileVariable.TextFileVariableType.Continuous Then
                If d < v.ContinuousProperties.BottomValue / vr.Scale Then d = v.ContinuousProperties.BottomValue / vr.Scale
                If d > v.ContinuousProperties.UpperValue / vr.Scale Then d = v.ContinuousProperties.UpperValue / vr.Scale
                Me.nudThreshold.Value = d * vr.Scale
            Else
                Me.nudThreshold.Value = d * vr.Scale
            End If
        Else
            cmbThreshold.SelectedIndex = cmbThreshold.Items.IndexOf(threshold)
        End If

        Dim brdVar As Board.MenuVariable = n.Tag.SourceVar
        lblUnit.Text = brdVar.Unit

        ' Restores the exact stored threshold text, undoing any rewrite made by the threshold
        ' controls above.
        vr.TrapThreshold = threshold

        NoEvent = True

        lstIpAddresses.Items.Clear()
        lnkRemoveIpAddress.Enabled = False
        For Each sIp As String In vr.IpTrapDest
            lstIpAddresses.Items.Add(sIp)
        Next
        ' A group or number of 0, as written for rows without a trap, is not pushed into the
        ' spinners, which keep their previous values.
        If vr.TrapGroup > 0 Then nudTrapGroup.Value = vr.TrapGroup
        If vr.TrapNumber > 0 Then nudTrapNumber.Value = vr.TrapNumber

        NoEvent = False

        Me.ErrorProvider1.Clear()
        Call VerifyTrapGroupAndNumber(Me.trvMIB.SelectedNode)
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then removes the selected node along with any folders left empty
    ''' above it. This needs a node to be selected, which holds whenever the button is enabled.
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As System.EventArgs) Handles btnRemove.Click
        Dim n As TreeNode = trvMIB.SelectedNode
        Dim s As String = ""
        If n.Nodes.Count = 0 Then
            s = "Remove " & n.Text & " field?"
        Else
            If n.Text.StartsWith("Main") OrElse n.Text.StartsWith("Slot") Then
                s = "Remove " & n.Text & " sub-tree?"
            Else
                s = "Remove " & n.Text & " sub-tree?"
            End If
        End If

        If MsgBox(s, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Lets the selection change caused by the removal pass trvMIB_BeforeSelect without
        ' validation.
        bRemovingMibNode = True
        RemoveMibNode(trvMIB.SelectedNode)
        bRemovingMibNode = False
        btnRemove.Enabled = trvMIB.SelectedNode IsNot Nothing And Not _ReadOnly
        Call VerifyApplyButton(False)
        _MibChanged = True
    End Sub

    ''' <summary>
    ''' After confirmation, asks for a new name and repeats the prompt while it contains a space. An
    ''' empty answer, which is also what InputBox returns on Cancel, exits with the tree untouched.
    ''' </summary>
    Private Sub btnCreateNew_Click(sender As Object, e As System.EventArgs) Handles btnCreateNew.Click
        If MsgBox("Do you want to clear the current MIB Tree and create a new one?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
newMib:
            Dim sName As String = InputBox("Enter a MIB name, with no spaces.", "MIB Name")
            If sName.Length = 0 Then Exit Sub
            If sName.Split(" ").Length > 1 Then
                MsgBox("Entered name is not valid.", MsgBoxStyle.Exclamation)
                GoTo newMib
            End If

            MibName = sName
            Me.Text = "MIB Compiler - " & MibName

            ' Clears trvMIB and the remembered IPs and hides the settings; btnApply_Click uses the
            ' new name as the upload suffix.
            trvMIB.Nodes.Clear()
            pnlSettings.Visible = False
            VerifyApplyButton(False)
            lastIps.Clear()
            btnRemove.Enabled = False
            _MibChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Sets up the threshold editor for the selected format and resets the row's format-dependent
    ''' fields. OCTET STRING uses a list of the variable's discrete values when it has one,
    ''' otherwise free text; INTEGER uses the spinner; BOOLEAN uses the combo, whose single entry
    ''' mirrors the True condition. Conditions, scale and offset that do not apply to the format are
    ''' reset, and the format is stored in the row last.
    ''' </summary>
    Private Sub cmbFormat_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbFormat.SelectedIndexChanged
        zpnlFormatOptions.SelectedIndex = cmbFormat.SelectedIndex

        'check the variable you can set the trap threshold
        If trvMIB.SelectedNode IsNot Nothing Then
            Dim tag As MibNodeTag = CType(trvMIB.SelectedNode.Tag, MibNodeTag)
            Dim v As Board.MenuVariable = tag.SourceVar

            txtTrueCond.Clear()
            cmbThreshold.Items.Clear()

            If cmbFormat.SelectedItem = "OCTET STRING" Then
                ' A discrete variable whose first value is ! has no usable value list and falls
                ' back to free text.
                If v.Type = TextFile.TextFileVariable.TextFileVariableType.Discrete AndAlso v.DiscreteProperties.ValuesList(0) <> "!" Then
                    txtThreshold.Visible = False
                    nudThreshold.Visible = False
                    cmbThreshold.Visible = True
                    cmbThreshold.Items.AddRange(v.DiscreteProperties.ValuesList)
                    cmbThreshold.SelectedIndex = 0
                Else
                    txtThreshold.Visible = True
                    nudThreshold.Visible = False
                    cmbThreshold.Visible = False
                End If
                tag.Row.TrueCondition = "NULL"
                tag.Row.FalseCondition = "NULL"
                tag.Row.Scale = CDec(1)
                tag.Row.Offset = 0
            ElseIf cmbFormat.SelectedItem = "INTEGER" Then
                txtThreshold.Visible = False
                nudThreshold.Visible = True
                cmbThreshold.Visible = False

                ' Changing the spinner's limits can change its value; NoEvent stops
                ' nudThreshold_ValueChanged from overwriting the row's threshold meanwhile.
                NoEvent = True

                If tag.SourceVar.Type = TextFile.TextFileVariable.TextFileVariableType.Continuous Then
                    nudThreshold.Minimum = v.ContinuousProperties.BottomValue
                    nudThreshold.Maximum = v.ContinuousProperties.UpperValue
                    nudThreshold.Increment = v.ContinuousProperties.StepValue
                    nudThreshold.DecimalPlaces = v.ContinuousProperties.DecimalPlaces
                Else
                    nudThreshold.Minimum = Decimal.MinValue
                    nudThreshold.Maximum = Decimal.MaxValue
                    nudThreshold.Increment = 1
                    ' Decimal places follow the scale's exponent: 0.01 and 100 both give 2.
                    nudThreshold.DecimalPlaces = CInt(Math.Abs(Math.Log10(CDbl(cmbScale.SelectedItem))))
                End If

                NoEvent = False

                ' For a discrete variable, the scale comes from the number of decimals in its
                ' current value: 12.345 has 3, giving 0.001 and combo index 8 + Log10(0.001) = 5.
                ' Scales below 10^-8 are limited to the first combo item. A zero or unparsable
                ' value keeps the combo's current scale.
                If v.Type = TextFile.TextFileVariable.TextFileVariableType.Discrete Then
                    Dim d As Decimal
                    Decimal.TryParse(v.CurrentValue.Trim, NumberStyles.Float, New CultureInfo("En-US"), d)
                    If d <> 0 Then
                        If v.CurrentValue.Contains(".") Then
                            tag.Row.Scale = CDec(10 ^ (-v.CurrentValue.Split("."c)(1).Length))
                            If tag.Row.Scale < 0.00000001 Then tag.Row.Scale = 0.00000001
                        Else
                            tag.Row.Scale = 1
                        End If
                        cmbScale.SelectedIndex = CInt(8 + Math.Log10(tag.Row.Scale))
                    Else
                        tag.Row.Scale = CDec(cmbScale.SelectedItem)
                    End If
                Else
                    If cmbScale.SelectedItem IsNot Nothing Then
                        tag.Row.Scale = CDec(cmbScale.SelectedItem)
                    End If
                End If
                tag.Row.TrueCondition = "NULL"
                tag.Row.FalseCondition = "NULL"
            ElseIf cmbFormat.SelectedItem = "BOOLEAN" Then
                txtThreshold.Visible = False
                nudThreshold.Visible = False
                cmbThreshold.Visible = True
                tag.Row.Scale = CDec(1)
                tag.Row.Offset = 0

                ' txtTrueCond_TextChanged keeps this single combo entry equal to the True
                ' condition.
                cmbThreshold.Items.Add("")
                cmbThreshold.SelectedIndex = -1
            End If

            tag.Row.Format = CStr(cmbFormat.SelectedItem)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the True condition into the boolean threshold combo's only item, stores it in the
    ''' row, then revalidates.
    ''' </summary>
    Private Sub txtTrueCond_TextChanged(sender As Object, e As System.EventArgs) Handles txtTrueCond.TextChanged
        cmbThreshold.Items(0) = txtTrueCond.Text

        If trvMIB.SelectedNode IsNot Nothing Then
            CType(trvMIB.SelectedNode.Tag.Row, VirtualRow).TrueCondition = txtTrueCond.Text
            Call VerifyApplyButton(False)
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen scale in the row. Unless the variable is enumerated, it also makes the
    ''' spinner unbounded with decimal places from the scale's exponent; an empty selection falls
    ''' back to index 8, a scale of 1. It then recomputes the stored threshold from the spinner
    ''' through nudThreshold_ValueChanged.
    ''' </summary>
    Private Sub cmbScale_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbScale.SelectedIndexChanged
        If trvMIB.SelectedNode IsNot Nothing Then
            CType(trvMIB.SelectedNode.Tag.Row, VirtualRow).Scale = cmbScale.SelectedItem

            If trvMIB.SelectedNode.Tag.SourceVar.Type <> MyClasses.Mainframe.Board.VariableType.Enumerated Then
                nudThreshold.Minimum = Decimal.MinValue
                nudThreshold.Maximum = Decimal.MaxValue
                nudThreshold.Increment = 1
                If cmbScale.SelectedIndex = -1 Then cmbScale.SelectedIndex = 8
                nudThreshold.DecimalPlaces = CInt(Math.Abs(Math.Log10(cmbScale.SelectedItem)))
            End If

            nudThreshold_ValueChanged(nudThreshold, Nothing)
        End If
    End Sub

    Private Sub nudOffset_ValueChanged(sender As Object, e As System.EventArgs) Handles nudOffset.ValueChanged
        If trvMIB.SelectedNode IsNot Nothing Then
            CType(trvMIB.SelectedNode.Tag.Row, VirtualRow).Offset = nudOffset.Value
        End If
    End Sub

    ''' <summary>
    ''' Stores YES or NO and enables the trap panel for YES. When the user switches to YES (NoEvent
    ''' False), the row's IP list is replaced with the session's remembered IPs and the lowest free
    ''' trap number is chosen. trvMIB_AfterSelect sets NoEvent, so loading a row keeps its saved
    ''' values.
    ''' </summary>
    Private Sub cmbTrap_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbTrap.SelectedIndexChanged
        If trvMIB.SelectedNode IsNot Nothing Then
            Dim vr As VirtualRow = trvMIB.SelectedNode.Tag.Row
            vr.Trap = cmbTrap.SelectedItem

            If cmbTrap.SelectedItem = "YES" Then
                pnlTrap.Enabled = True
                If Not NoEvent Then
                    lstIpAddresses.Items.Clear()
                    lstIpAddresses.Items.AddRange(lastIps.ToArray)
                    vr.IpTrapDest.Clear()
                    For Each s As String In lstIpAddresses.Items
                        vr.IpTrapDest.Add(s)
                    Next
                    SetFreeTrapNumber()
                End If
            Else
                pnlTrap.Enabled = False
            End If

            Call VerifyApplyButton(False)
        End If
    End Sub

    Private Sub txtThreshold_TextChanged(sender As Object, e As System.EventArgs) Handles txtThreshold.TextChanged
        If trvMIB.SelectedNode IsNot Nothing Then
            CType(trvMIB.SelectedNode.Tag.Row, VirtualRow).TrapThreshold = txtThreshold.Text
            Call VerifyApplyButton(False)
        End If
    End Sub

    ''' <summary>
    ''' Stores the threshold as the displayed value divided by the scale, in En-US format, so 25
    ''' shown with scale 0.1 gives 250. Ignored while NoEvent is set.
    ''' </summary>
    Private Sub nudThreshold_ValueChanged(sender As Object, e As System.EventArgs) Handles nudThreshold.ValueChanged
        If NoEvent Then Exit Sub
        If trvMIB.SelectedNode IsNot Nothing Then
            Dim vr As VirtualRow = trvMIB.SelectedNode.Tag.Row
            vr.TrapThreshold = (Me.nudThreshold.Value / vr.Scale).ToString(New CultureInfo("En-US"))
        End If
    End Sub

    ''' <summary>
    ''' A cleared selection keeps the previous threshold in the row.
    ''' </summary>
    Private Sub cmbThreshold_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbThreshold.SelectedIndexChanged
        If trvMIB.SelectedNode IsNot Nothing Then
            Dim vr As VirtualRow = trvMIB.SelectedNode.Tag.Row
            If cmbThreshold.SelectedItem IsNot Nothing Then
                vr.TrapThreshold = CStr(cmbThreshold.SelectedItem)
            End If
            Call VerifyApplyButton(False)
        End If
    End Sub

    ''' <summary>
    ''' Adds the entered IP to the list and to the selected row. It is also added, once, to the
    ''' session's remembered IPs, which are reused when another row's trap is switched on.
    ''' </summary>
    Private Sub lnkAddIpAddress_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAddIpAddress.LinkClicked
        If dlgNewIpTrapDest.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        lstIpAddresses.Items.Add(dlgNewIpTrapDest.txtIpAddress.Text)
        CType(trvMIB.SelectedNode.Tag.Row, VirtualRow).IpTrapDest.Add(dlgNewIpTrapDest.txtIpAddress.Text)
        If Not lastIps.Contains(dlgNewIpTrapDest.txtIpAddress.Text) Then
            lastIps.Add(dlgNewIpTrapDest.txtIpAddress.Text)
        End If
        Call VerifyApplyButton(False)
    End Sub

    Private Sub lnkRemoveIpAddress_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRemoveIpAddress.LinkClicked
        ' Removing also drops the IP from the remembered IPs, so rows switched to YES later no
        ' longer get it.
        If MsgBox("Remove " & lstIpAddresses.SelectedItem & " from list?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            CType(trvMIB.SelectedNode.Tag.Row, VirtualRow).IpTrapDest.Remove(CStr(lstIpAddresses.SelectedItem))
            lastIps.Remove(CStr(lstIpAddresses.SelectedItem))
            lstIpAddresses.Items.Remove(lstIpAddresses.SelectedItem)
            lnkRemoveIpAddress.Enabled = False
            Call VerifyApplyButton(False)
        End If
    End Sub

    Private Sub lstIpAddresses_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstIpAddresses.SelectedIndexChanged
        lnkRemoveIpAddress.Enabled = lstIpAddresses.Items.Count <> 0
    End Sub

    ''' <summary>
    ''' Stores the group in the row and, for user changes, rechecks the group/number pair against
    ''' all other rows.
    ''' </summary>
    Private Sub nudTrapGroup_ValueChanged(sender As Object, e As System.EventArgs) Handles nudTrapGroup.ValueChanged
        If trvMIB.SelectedNode IsNot Nothing Then
            Dim vr As VirtualRow = trvMIB.SelectedNode.Tag.Row
            vr.TrapGroup = Me.nudTrapGroup.Value

            If Not NoEvent Then
                VerifyTrapGroupAndNumber()
                lastGroup = Me.nudTrapGroup.Value
            End If
        End If
    End Sub

    Private Sub nudTrapNumber_ValueChanged(sender As Object, e As System.EventArgs) Handles nudTrapNumber.ValueChanged
        If trvMIB.SelectedNode IsNot Nothing Then
            Dim vr As VirtualRow = trvMIB.SelectedNode.Tag.Row
            vr.TrapNumber = Me.nudTrapNumber.Value
            If Not NoEvent Then VerifyTrapGroupAndNumber()
        End If
    End Sub

    ''' <summary>
    ''' Replaces trvMIB with the contents of a local database file. MibName becomes the file name
    ''' after its first underscore, or the whole name if there is none.
    ''' </summary>
    Private Sub btnOpen_Click(sender As Object, e As System.EventArgs) Handles btnOpen.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        trvMIB.Nodes.Clear()
        Dim sMibFilePath As String = OpenFileDialog1.FileName
        Dim sMibFileName As String = New FileInfo(sMibFilePath).Name
        Dim i As Integer = sMibFileName.IndexOf("_")
        If i <> -1 Then
            MibName = sMibFileName.Substring(i + 1)
        Else
            MibName = sMibFileName
        End If

        Call SetMibTreeFromFile(File.ReadAllLines(sMibFilePath))

        Call trvMIB_AfterSelect(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Writes the local database file, uploads it to a temporary folder on the device under the
    ''' MibName suffix, opens a telnet session if needed, moves the file into the database folder
    ''' with a shell mv and disconnects. Each failure closes the progress dialog and re-enables the
    ''' manager menu. Retry restarts at the upload; Cancel leaves _MibChanged set.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As System.EventArgs) Handles btnApply.Click
        Cursor = Cursors.WaitCursor

        'show connecting form
        Dim p As Point = Me.PointToScreen(Point.Empty)
        Dim dlg As New dlgConnecting
        dlg.Left = CInt(p.X + (Me.Width - dlg.Width) / 2)
        dlg.Top = CInt(p.Y + (Me.Height - dlg.Height) / 2)
        dlg.lbl.Text = "Applying changes to machine ..."
        dlg.PictureBox1.Image = My.Resources.upload
        dlg.Show(Me)
        _ParentManager.DisableMenu()
        Application.DoEvents()

        Call CreateSnmpVirtualSlotDataBaseFile()

        'upload SnmpVirtualSlotDataBase file
        If MibName Is Nothing OrElse MibName.Length = 0 OrElse MibName = "main" Then MibName = "MIB"
error2:
        Try
            _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadFile(Common.GetAppDataFolder() & "\" & "SnmpVirtualSlotDataBase_MC", "/tmp/user_ram/SnmpVirtualSlotDataBase_" & MibName, True)
        Catch ex As Exception
            dlg.Close()
            _ParentManager.EnableMenu()
            If MsgBox("Error uploading file: " & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry Then GoTo error2
            Exit Sub
        End Try

        'open telnet session
        If Not _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
error3:
            Try
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Common.Mfr2SyremexPassword)
            Catch ex As Exception
                dlg.Close()
                _ParentManager.EnableMenu()
                If MsgBox("Error opening session: " & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry Then GoTo error3
                Exit Sub
            End Try
        End If

        'move file into SnmpDataBase folder
        Dim quotedName As String = MibName.Replace("'", "'\''")
        Try
            _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("mv '/tmp/user_ram/SnmpVirtualSlotDataBase_" & quotedName & "' '/tmp/user_ram/SnmpDataBase/SnmpVirtualSlotDataBase_" & quotedName & "'", 5000)
        Catch ex As Exception
            dlg.Close()
            _ParentManager.EnableMenu()
            If MsgBox("Error moving SnmpVirtualSlotDataBase_" & MibName & " file: " & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry Then GoTo error2
            _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
            Exit Sub
        End Try

        'close Telnet session
        _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()

        dlg.Close()
        _ParentManager.EnableMenu()

        Cursor = Cursors.Default

        _ParentManager.Activate()

        _MibChanged = False
    End Sub

    ''' <summary>
    ''' Asks for a folder and a name without spaces, writes &lt;name&gt;.mib there and copies the
    ''' two common MIB files from the application folder beside it, overwriting existing copies. An
    ''' empty name, including Cancel of the name prompt, aborts.
    ''' </summary>
    Private Sub tsmiMIB_Click(sender As Object, e As System.EventArgs) Handles tsmiMIB.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
newMib:
        Dim enteredName As String = InputBox("Enter a MIB name, with no spaces.", "MIB Name")
        If enteredName.Length = 0 Then Exit Sub
        If enteredName.Split(CType(" ", Char)).Length > 1 Then
            MsgBox("Entered name is not valid.", MsgBoxStyle.Exclamation)
            GoTo newMib
        End If

        CreateMibFile(FolderBrowserDialog1.SelectedPath & "\" & enteredName & ".mib")
        File.Copy(Application.StartupPath & "\MfrManager\MIB Compiler\ek-common.mib", FolderBrowserDialog1.SelectedPath & "\ek-common.mib", True)
        File.Copy(Application.StartupPath & "\MfrManager\MIB Compiler\ek-common-virtual.mib", FolderBrowserDialog1.SelectedPath & "\ek-common-virtual.mib", True)
        MsgBox("MIB files created.")
    End Sub

    ''' <summary>
    ''' Same flow as tsmiMIB_Click, producing &lt;name&gt;.xml and the two common .xml files.
    ''' </summary>
    Private Sub tsmiSMI_Click(sender As Object, e As System.EventArgs) Handles tsmiSMI.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
newMib:
        Dim enteredName As String = InputBox("Enter a MIB name, with no spaces.", "MIB Name")
        If enteredName.Length = 0 Then Exit Sub
        If enteredName.Split(CType(" ", Char)).Length > 1 Then
            MsgBox("Entered name is not valid.", MsgBoxStyle.Exclamation)
            GoTo newMib
        End If

        CreateSmiFile(FolderBrowserDialog1.SelectedPath & "\" & enteredName & ".xml")
        File.Copy(Application.StartupPath & "\MfrManager\MIB Compiler\ek-common.xml", FolderBrowserDialog1.SelectedPath & "\ek-common.xml", True)
        File.Copy(Application.StartupPath & "\MfrManager\MIB Compiler\ek-common-virtual.xml", FolderBrowserDialog1.SelectedPath & "\ek-common-virtual.xml", True)
        MsgBox("SMI files created.")
    End Sub

    ''' <summary>
    ''' Regenerates the local database file, then copies it into the chosen folder as
    ''' SnmpVirtualSlotDataBase_&lt;name&gt;, asking before overwriting. Copy errors are shown in a
    ''' message box rather than thrown.
    ''' </summary>
    Private Sub tsmiSaveMfrConfFile_Click(sender As Object, e As System.EventArgs) Handles tsmiSaveMfrConfFile.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        CreateSnmpVirtualSlotDataBaseFile()
nn:
        Dim enteredName As String = InputBox("Enter a MIB name, with no spaces.", "MIB Name")
        If enteredName.Length = 0 Then Exit Sub
        If enteredName.Split(CType(" ", Char)).Length > 1 Then
            MsgBox("Entered name is not valid.", MsgBoxStyle.Exclamation)
            GoTo nn
        End If

        If File.Exists(FolderBrowserDialog1.SelectedPath & "\SnmpVirtualSlotDataBase_" & enteredName) Then
            If MsgBox("File already exists. Overwrite?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        Try
            File.Copy(Common.GetAppDataFolder() & "\SnmpVirtualSlotDataBase_MC", FolderBrowserDialog1.SelectedPath & "\SnmpVirtualSlotDataBase_" & enteredName, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

#End Region

End Class
