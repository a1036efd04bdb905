' Lets the user build a list of variables to capture and set the capture's time window. ShowDialog
' rebuilds the source tree from the logger panel's sites at every opening, while the capture tree
' keeps its content between openings. Adding copies the chosen node's chain of parent nodes into
' the capture tree, reusing nodes with the same text, and puts a CaptureTreeNode at its end;
' removing also prunes the parents it leaves empty. CaptureNodes reads the leaves back in display
' order, and OK checks them and the time window before writing the window to LoggerCommon.
Imports MyClasses

''' <summary>
''' Sets up a logger capture: the variables to sample (menu variables of the online frames, alarm
''' fields of third-party units), whether a textual one is plotted as a number, the sampling
''' interval and the time window (LoggerCommon.BeginFrom and EndTo).
''' </summary>
Public Class dlgCaptureConfig

    ''' <summary>The most panes a capture file holds (one byte counts them).</summary>
    Private Const MaxCaptureNodes As Integer = 255

    ''' <summary>
    ''' Set before FillSourceTree runs, because FillSourceTree reads it to decide whether hidden
    ''' variables are listed.
    ''' </summary>
    Private _DebugMode As Boolean

    ''' <summary>The variables chosen, in the order shown; OriginTreeNode.Tag is a MenuVariable or a LoggerPanel.TpeNodeTag.</summary>
    Public ReadOnly Property CaptureNodes() As CaptureTreeNode()
        Get
            Dim nodes As New List(Of CaptureTreeNode)
            CollectCaptureNodes(trvCapture.Nodes, nodes)
            Return nodes.ToArray
        End Get
    End Property

    ''' <summary>
    ''' Depth-first: a CaptureTreeNode is collected without looking below it, and any other node is
    ''' only descended, so the result follows the tree's display order.
    ''' </summary>
    Private Sub CollectCaptureNodes(ByVal nodes As TreeNodeCollection, ByVal list As List(Of CaptureTreeNode))
        For Each node As TreeNode In nodes
            If TypeOf node Is CaptureTreeNode Then list.Add(node) Else CollectCaptureNodes(node.Nodes, list)
        Next
    End Sub

    ''' <summary>
    ''' Owner is the LoggerPanel whose Sites are offered; DebugMode offers the hidden variables too.
    ''' The source tree is read again from the frames each time; the chosen variables stay.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal owner As LoggerPanel, ByVal DebugMode As Boolean) As DialogResult
        _DebugMode = DebugMode
        ' The wait cursor covers FillSourceTree, which downloads the text file of every board of
        ' every online frame.
        Me.Cursor = Cursors.WaitCursor
        FillSourceTree(owner.Sites)
        Me.Cursor = Cursors.Default
        ' Only the first opening sets the default interval; later openings keep the last choice.
        If cmbInterval.SelectedIndex < 0 Then cmbInterval.SelectedIndex = 0
        ' A start already in the past moves the window to start now and end one day later; a
        ' future window is kept as it is.
        If dtpBeginFrom.Value < Now Then
            dtpBeginFrom.Value = Now
            dtpEndTo.Value = Now.AddDays(1)
        End If
        Return MyBase.ShowDialog(owner)
    End Function

    Private Sub FillSourceTree(ByVal sites As IEnumerable)
        trvSource.Nodes.Clear()
        For Each site As Site In sites
            Dim siteNode As New TreeNode(site.OneLineSiteName)
            For Each equip As GraphicEquipment In site.GraphicEquipments
                If Not equip.GraphProperties.IsOnline Then Continue For
                Dim equipNode As New TreeNode(equip.GraphProperties.Label)
                If TypeOf equip Is GraphicMainframe Then
                    Dim frame As Mainframe = CType(equip, GraphicMainframe).AssociatedFrame
                    ' The main board comes first and then the slots, which sets the board order in
                    ' the tree.
                    Dim boards As New List(Of Mainframe.Board) From {frame.MainBoard}
                    boards.AddRange(frame.Slots)
                    For Each b As Mainframe.Board In boards
                        Try
                            b.DownloadTextFile()
                        Catch ex As Exception
                            ' An empty slot has no text file.
                            Continue For
                        End Try
                        If b.BoardName Is Nothing Then Continue For
                        ' For example, a board in slot 3 is shown as "Slot 3 - " followed by its
                        ' name.
                        Dim boardNode As New TreeNode(If(b.Location = Mainframe.Board.BoardLocation.card_Main, "Main", "Slot " & CInt(b.Location)) & " - " & b.BoardName)
                        For Each var As Mainframe.Board.MenuVariable In b.Variables
                            If var.IsHidden AndAlso Not _DebugMode Then Continue For
                            boardNode.Nodes.Add(New TreeNode(var.Name) With {.Tag = var})
                        Next
                        equipNode.Nodes.Add(boardNode)
                    Next
                Else
                    For Each field As ThirdPartsAlarmField In equip.AlarmFields
                        ' Equipment that is not a mainframe offers its alarm fields, each tagged
                        ' with the equipment and the field.
                        equipNode.Nodes.Add(New TreeNode(field.OID) With {.Tag = New LoggerPanel.TpeNodeTag With {.mfr = equip, .AlarmItem = field}})
                    Next
                End If
                ' Units and sites with nothing to offer are dropped, so only leaves carry a Tag.
                If equipNode.Nodes.Count <> 0 Then siteNode.Nodes.Add(equipNode)
            Next
            If siteNode.Nodes.Count <> 0 Then trvSource.Nodes.Add(siteNode)
        Next
    End Sub

    ''' <summary>Adds the selected source variable, under its site, unit and board.</summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click, trvSource.DoubleClick
        Dim origin As TreeNode = trvSource.SelectedNode
        ' A node without a Tag is a site, unit or board, and it cannot be captured on its own.
        If origin Is Nothing OrElse origin.Tag Is Nothing Then Exit Sub
        Dim parent As TreeNodeCollection = trvCapture.Nodes
        Dim path As New List(Of TreeNode)
        ' Builds the chain from the root down to the origin's parent, for example site, unit,
        ' board for a menu variable.
        Dim n As TreeNode = origin.Parent
        Do While n IsNot Nothing
            path.Insert(0, n)
            n = n.Parent
        Loop
        For Each p As TreeNode In path
            ' Matched by Text, so each level reuses a capture node whose text equals the source
            ' node's text.
            Dim found As TreeNode = parent.Cast(Of TreeNode).FirstOrDefault(Function(c) c.Text = p.Text)
            If found Is Nothing Then found = parent.Add(p.Text)
            parent = found.Nodes
        Next
        ' Duplicates are found by the identity of the Tag object, not by the node's text.
        If parent.OfType(Of CaptureTreeNode).Any(Function(c) c.OriginTreeNode.Tag Is origin.Tag) Then Exit Sub
        Dim node As New CaptureTreeNode(origin) With {.Text = origin.Text}
        parent.Add(node)
        node.EnsureVisible()
        trvCapture.SelectedNode = node
    End Sub

    ''' <summary>Removes the selected variable, and the site, unit and board nodes it leaves empty.</summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        Dim node As TreeNode = trvCapture.SelectedNode
        If node Is Nothing Then Exit Sub
        ' Climbs until it reaches the root or an ancestor that still has children; removing a
        ' board's last variable also removes the board, and the unit if that was its only board.
        Do
            Dim parent As TreeNode = node.Parent
            node.Remove()
            node = parent
        Loop While node IsNot Nothing AndAlso node.Nodes.Count = 0
    End Sub

    Private Sub trvCapture_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvCapture.AfterSelect
        Dim node As CaptureTreeNode = TryCast(e.Node, CaptureTreeNode)
        chkTreatAsNumeric.Enabled = node IsNot Nothing
        ' Loading the box here raises CheckedChanged, which writes the same value back to the
        ' node.
        chkTreatAsNumeric.Checked = node IsNot Nothing AndAlso node.TreatAsNumeric
    End Sub

    Private Sub chkTreatAsNumeric_CheckedChanged(sender As Object, e As EventArgs) Handles chkTreatAsNumeric.CheckedChanged
        Dim node As CaptureTreeNode = TryCast(trvCapture.SelectedNode, CaptureTreeNode)
        If node IsNot Nothing Then node.TreatAsNumeric = chkTreatAsNumeric.Checked
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim count As Integer = CaptureNodes.Length
        Dim message As String = Nothing
        If count = 0 Then
            message = "Add at least one variable to capture."
        ElseIf count > MaxCaptureNodes Then
            message = "A capture holds at most " & MaxCaptureNodes & " variables."
        ElseIf dtpEndTo.Value <= dtpBeginFrom.Value OrElse dtpEndTo.Value <= Now Then
            message = "The capture must end after it begins, and in the future."
        End If
        If message IsNot Nothing Then
            MyControls.CMessageBox.Show(message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' None keeps the dialog open so the user can correct the input.
            Me.DialogResult = DialogResult.None
            Exit Sub
        End If
        ' The window is written only after every check has passed.
        LoggerCommon.BeginFrom = dtpBeginFrom.Value
        LoggerCommon.EndTo = dtpEndTo.Value
    End Sub

End Class
