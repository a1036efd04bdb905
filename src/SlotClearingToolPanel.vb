' Lists the empty power-supply and board positions of the parent manager's frame in a checklist,
' and clears the positions the user checks. SetPanel builds the labels, and the Clear handler
' parses the same labels back into board locations, so both must use the same format. Before
' clearing, the handler stops remote menu acquisition and waits for the manager's refresh to end.
' For each checked position it either asks the frame to clear the slot or deletes the slot's menu
' file, then updates the frame's record. When the file path is used, a reboot follows unless Ctrl
' was held.
Imports MyClasses
Imports MyControls

Public Class SlotClearingToolPanel
    Private _ParentManager As frmManager

    Public Sub New(parentManager As frmManager)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ParentManager = parentManager
    End Sub

    Public Sub SetPanel()
        ' Rebuilds the list on every call. btnClear_Click reads these labels back with
        ' Substring(5), so the prefix "Slot " must stay five characters long.
        clbEmptySlots.Items.Clear()

        If _ParentManager.ParentMainframe.AssociatedFrame.HpPSU.IsEmpty Then clbEmptySlots.Items.Add("HP PSU")
        If _ParentManager.ParentMainframe.AssociatedFrame.LpPSU.IsEmpty Then clbEmptySlots.Items.Add("LP PSU")
        For Each Slot As Mainframe.Board In _ParentManager.ParentMainframe.AssociatedFrame.Slots
            If Slot.IsEmpty Then clbEmptySlots.Items.Add("Slot " & CInt(Slot.Location))
        Next

        If clbEmptySlots.Items.Count > 0 Then
            lblMessage.Text = "Select slots to be cleared and press Clear button."
            clbEmptySlots.Visible = True
            btnClear.Visible = True
            ' Clear stays disabled until an item is checked.
            btnClear.Enabled = False
        Else
            lblMessage.Text = "No empty slot."
            clbEmptySlots.Visible = False
            btnClear.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so CheckedItems still holds the old count.
    ''' For example, checking the first item gives 0 + 1 - 0 = 1 (enabled), and unchecking the only
    ''' checked item gives 1 + 0 - 1 = 0 (disabled).
    ''' </summary>
    Private Sub CheckedListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbEmptySlots.ItemCheck
        btnClear.Enabled = (clbEmptySlots.CheckedItems.Count + If(e.NewValue = CheckState.Checked, 1, 0) - If(e.CurrentValue = CheckState.Checked, 1, 0)) > 0
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        Dim dlgCancel As dlgConnecting
        _ParentManager.StopRemoteMenuAcquisition()
        ' Read at click time, before the wait loop, so releasing Ctrl later has no effect.
        Dim CtrlKeyDown As Boolean = My.Computer.Keyboard.CtrlKeyDown

        ' Pumps messages until the manager's refresh ends, so clearing does not overlap it.
        Do
            Application.DoEvents()
        Loop While _ParentManager.Refreshing

        dlgCancel = New dlgConnecting
        dlgCancel.StartPosition = FormStartPosition.CenterScreen
        dlgCancel.TopMost = True
        dlgCancel.lbl.Text = "Clearing selected slots"
        dlgCancel.PictureBox1.Image = My.Resources.wait
        dlgCancel.Show()
        ' Lets the wait dialog paint before the loop blocks the UI.
        Application.DoEvents()

        For Each SlotNum As String In clbEmptySlots.CheckedItems
            Dim FileName As String
            Dim BrdLoc As Mainframe.Board.BoardLocation
            If SlotNum = "HP PSU" Then
                FileName = "hp_psu.txt"
                BrdLoc = Mainframe.Board.BoardLocation.HP_PSU
            ElseIf SlotNum = "LP PSU" Then
                FileName = "lp_psu.txt"
                BrdLoc = Mainframe.Board.BoardLocation.LP_PSU
            Else
                ' For example, "Slot 3" gives "slot3.txt" and board location 3.
                FileName = "slot" & SlotNum.Substring(5) & ".txt"
                BrdLoc = CType(CType(SlotNum.Substring(5), Integer), Mainframe.Board.BoardLocation)
            End If
            If _ParentManager.ParentMainframe.AssociatedFrame.UseEmp Then
                Try
                    _ParentManager.ParentMainframe.AssociatedFrame.ClearEmptySlot(BrdLoc)
                Catch ex As Exception
                    dlgCancel.Close()
                    CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End Try
            Else
                Try
                    _ParentManager.ParentMainframe.AssociatedFrame.DeleteFile("/user_flash/menu/Current/" & FileName, True)
                Catch ex As Exception
                    dlgCancel.Close()
                    CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End Try
            End If
            ' Reached only after the frame-side step succeeded.
            _ParentManager.ParentMainframe.AssociatedFrame.ClearSlot(BrdLoc)
        Next

        dlgCancel.Close()
        If Not _ParentManager.ParentMainframe.AssociatedFrame.UseEmp AndAlso Not CtrlKeyDown Then _ParentManager.tsbReboot.PerformClick()
    End Sub

End Class
