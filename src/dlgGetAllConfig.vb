''' <summary>
''' Chooses the config file that Get All / Set All reads or writes on every frame; the caller
''' fills cmbGetFrom and reads its SelectedIndex after OK.
''' </summary>
Public Class dlgGetAllConfig

    Private Sub cmbGetFrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGetFrom.SelectedIndexChanged, Me.VisibleChanged
        ' OK waits for a choice, so the caller never gets index -1.
        OK_Button.Enabled = cmbGetFrom.SelectedIndex <> -1
    End Sub

End Class
