''' <summary>
''' Each edit to the name, clock, data or type control raises the parameterless ParameterChanged
''' event, which carries no values, so its handlers must read the controls themselves.
''' </summary>
Public Class BMPort

    Event ParameterChanged()

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        RaiseEvent ParameterChanged()
    End Sub

    Private Sub chkClock_CheckedChanged(sender As Object, e As EventArgs) Handles chkClock.CheckedChanged
        ' Ties the direction box's enabled state to the checkbox on every toggle, before listeners
        ' are notified.
        cmbClockDirection.Enabled = chkClock.Checked
        RaiseEvent ParameterChanged()
    End Sub

    Private Sub cmbData_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbData.SelectedIndexChanged
        RaiseEvent ParameterChanged()
    End Sub

    Private Sub cmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbType.SelectedIndexChanged
        RaiseEvent ParameterChanged()
    End Sub
End Class
