''' <summary>
''' Picks the other online frames whose logs the log panel adds: one node per site holding a checkable
''' node per online mainframe, the panel's own frame and the frames it already shows left out. Each
''' frame node's Tag is the LogPanel.ButtonTag that the panel reads back.
''' </summary>
Public Class dlgFrameList

    ''' <summary>
    ''' MainForm is the main window (frmMain, whose Sites are listed), ParentMfr the log panel's own
    ''' GraphicMainframe and CurrentMfr the frames the panel already shows.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal mainForm As frmMain, ByVal parentMfr As GraphicMainframe, ByVal currentMfr As IList) As DialogResult
        TreeView1.Nodes.Clear()
        For Each site As Site In mainForm.Sites
            Dim siteNode As New TreeNode(site.OneLineSiteName)
            For Each equip As GraphicMainframe In site.GraphicEquipments.OfType(Of GraphicMainframe)
                If Not equip.GraphProperties.IsOnline OrElse equip Is parentMfr OrElse currentMfr.Contains(equip) Then Continue For
                Dim node As New TreeNode(equip.GraphProperties.Label & " (" & equip.AssociatedFrame.IpAddress & ")")
                node.Tag = New LogPanel.ButtonTag With {.Mfr = equip}
                siteNode.Nodes.Add(node)
            Next
            If siteNode.Nodes.Count <> 0 Then TreeView1.Nodes.Add(siteNode)
        Next
        If TreeView1.Nodes.Count = 0 Then
            MyControls.CMessageBox.Show("No other frame is online.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return DialogResult.Cancel
        End If
        TreeView1.ExpandAll()
        Return MyBase.ShowDialog(mainForm)
    End Function

    ''' <summary>Checking a site checks its frames.</summary>
    Private Sub TreeView1_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterCheck
        If e.Action = TreeViewAction.Unknown Then Exit Sub
        For Each node As TreeNode In e.Node.Nodes
            node.Checked = e.Node.Checked
        Next
    End Sub

End Class
