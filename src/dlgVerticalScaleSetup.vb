''' <summary>
''' Vertical scale of a capture chart: logarithmic, autoscale, or a fixed minimum and maximum.
''' </summary>
Public Class dlgVerticalScaleSetup

    Private Sub chkAutoscale_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoscale.CheckedChanged
        nudMinimum.Enabled = Not chkAutoscale.Checked
        nudMaximum.Enabled = Not chkAutoscale.Checked
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' With autoscale on, the fixed bounds are not used, so they are not checked.
        If chkAutoscale.Checked Then Exit Sub
        ' Equal bounds are refused, such as 5 and 5.
        If nudMinimum.Value >= nudMaximum.Value Then
            MyControls.CMessageBox.Show("The minimum must be lower than the maximum.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Setting DialogResult to None keeps the dialog open for a correction.
            Me.DialogResult = DialogResult.None
        ElseIf chkLog.Checked AndAlso nudMinimum.Value <= 0 Then
            MyControls.CMessageBox.Show("A logarithmic scale needs a minimum above 0.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = DialogResult.None
        End If
    End Sub

End Class
