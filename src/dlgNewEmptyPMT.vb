''' <summary>
''' Checks that the service ID and PMT PID fields, plus the LCN field when its checkbox is ticked,
''' have text before closing with OK; Cancel closes with Cancel.
''' </summary>
Public Class dlgNewEmptyPMT

    Private Sub chkLCN_CheckedChanged(sender As Object, e As EventArgs) Handles chkLCN.CheckedChanged
        ' Unchecking also clears the LCN box, so a disabled field keeps no leftover text.
        ntbLCN.Enabled = chkLCN.Checked
        If chkLCN.Checked = False Then ntbLCN.Clear()
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If ntbServiceId.TextLength = 0 Then
            MsgBox("Service ID field empty.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If ntbPmtPid.TextLength = 0 Then
            MsgBox("PMT PID field empty.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Each failed check shows a warning and leaves the dialog open.
        If chkLCN.Checked = True AndAlso ntbLCN.TextLength = 0 Then
            MsgBox("LCN function enabled but LCN field is empty.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
