''' <summary>
''' Asks for a password; the caller compares txtPassword.Text after ShowDialog returns OK.
''' </summary>
Public Class dlgPassword

    Private Sub dlgPassword_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtPassword.SelectAll()
        txtPassword.Focus()
    End Sub

End Class
