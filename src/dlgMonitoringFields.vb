Imports MyClasses

''' <summary>
''' Chooses the values an equipment shows under its image on the map. The right tree holds the
''' choice: a node's Tag is the frame's menu variable, or for other equipment the alarm field
''' (LoggerPanel.TpeNodeTag); the caller rebuilds the equipment's items from it after OK.
''' </summary>
Public Class dlgMonitoringFields

    Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal Equipment As GraphicEquipment) As DialogResult
        trvAvailable.Nodes.Clear()
        trvMonitoringFields.Nodes.Clear()
        Text = "Monitoring Fields - " & Equipment.GraphProperties.Label

        If TypeOf Equipment Is GraphicMainframe Then
            Dim Frame As Mainframe = DirectCast(Equipment, GraphicMainframe).AssociatedFrame
            Dim Boards As New List(Of Mainframe.Board) From {Frame.MainBoard}
            Boards.AddRange(Frame.Slots)
            Boards.Add(Frame.HpPSU)
            Boards.Add(Frame.LpPSU)
            For Each b As Mainframe.Board In Boards
                ' A board whose text file no poll has read yet is read now, so every board is offered.
                If b IsNot Nothing AndAlso b.Variables.Count = 0 Then
                    Try
                        b.DownloadTextFile()
                    Catch ex As Exception
                    End Try
                End If
                If b Is Nothing OrElse b.IsEmpty OrElse b.Variables.Count = 0 Then Continue For
                Dim BoardNode As TreeNode = trvAvailable.Nodes.Add(BoardText(b))
                For Each v As Mainframe.Board.MenuVariable In b.Variables
                    If Not v.IsHidden Then BoardNode.Nodes.Add(v.Name).Tag = v
                Next
            Next
            ' The items already shown keep their order.
            For Each Item As MonitoringItem In Equipment.MonitoringItems
                Dim v As Mainframe.Board.MenuVariable = Frame.GetVarByOid(Item.OID)
                If v IsNot Nothing Then AddField(v)
            Next
        Else
            For Each Field As ThirdPartsAlarmField In Equipment.AlarmFields
                trvMonitoringFields.Nodes.Add(Field.OID).Tag = New LoggerPanel.TpeNodeTag With {.mfr = Equipment, .AlarmItem = Field}
            Next
        End If
        Return MyBase.ShowDialog(owner)
    End Function

    Private Function BoardText(ByVal b As Mainframe.Board) As String
        Select Case CInt(b.Location)
            Case -1
                Return "Main board: " & b.BoardName
            Case 10
                Return "HP power supply: " & b.BoardName
            Case 11
                Return "LP power supply: " & b.BoardName
            Case Else
                Return "Slot " & CInt(b.Location) & ": " & b.BoardName
        End Select
    End Function

    Private Sub AddField(ByVal v As Mainframe.Board.MenuVariable)
        ' A variable is shown once.
        For Each n As TreeNode In trvMonitoringFields.Nodes
            If n.Tag Is v Then Exit Sub
        Next
        Dim Text As String = v.Name
        If v.Unit.Length <> 0 Then Text &= " [" & v.Unit & "]"
        trvMonitoringFields.Nodes.Add(Text).Tag = v
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click, trvAvailable.NodeMouseDoubleClick
        If trvAvailable.SelectedNode IsNot Nothing AndAlso TypeOf trvAvailable.SelectedNode.Tag Is Mainframe.Board.MenuVariable Then
            AddField(trvAvailable.SelectedNode.Tag)
        End If
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click, trvMonitoringFields.NodeMouseDoubleClick
        If trvMonitoringFields.SelectedNode IsNot Nothing Then trvMonitoringFields.SelectedNode.Remove()
    End Sub

End Class
