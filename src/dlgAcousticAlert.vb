''' <summary>
''' Dialog where the checkbox enables the settings panel and Apply raises ApplyClick, leaving any
''' saving to whoever handles that event.
''' </summary>
Public Class dlgAcousticAlert
    Private Sub chkEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnable.CheckedChanged
        ' Unchecking disables the panel and every control inside it.
        Panel1.Enabled = chkEnable.Checked
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        RaiseEvent ApplyClick()
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Public Event ApplyClick()
End Class
