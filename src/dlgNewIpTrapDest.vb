''' <summary>
''' Asks for one trap destination address; the caller reads txtIpAddress after OK, which only a
''' valid address allows.
''' </summary>
Public Class dlgNewIpTrapDest

    Private Sub dlgNewIpTrapDest_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtIpAddress.SelectAll()
        txtIpAddress.Focus()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Not txtIpAddress.Verify(True) Then Me.DialogResult = DialogResult.None
    End Sub

End Class
