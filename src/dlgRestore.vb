''' <summary>
''' Reports a cancel through the shared Common.CancelClickedOnRestoreDialog flag. Loading clears the
''' flag, and Cancel sets it and closes.
''' </summary>
Public Class dlgRestore
    Private Sub dlgRestore_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Common.CancelClickedOnRestoreDialog = False

        ' If any edge lies outside the primary screen's working area, the form is re-centred there
        ' using integer division.
        If Me.Right > My.Computer.Screen.WorkingArea.Right OrElse Me.Bottom > My.Computer.Screen.WorkingArea.Bottom OrElse Me.Left < My.Computer.Screen.WorkingArea.Left OrElse Me.Top < My.Computer.Screen.WorkingArea.Top Then
            Me.Location = New System.Drawing.Point(My.Computer.Screen.WorkingArea.Left + (My.Computer.Screen.WorkingArea.Width - Me.Width) \ 2, My.Computer.Screen.WorkingArea.Top + (My.Computer.Screen.WorkingArea.Height - Me.Height) \ 2)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        btnCancel.Enabled = False
        Common.CancelClickedOnRestoreDialog = True
        Me.Close()
    End Sub
End Class
