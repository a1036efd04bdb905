''' <summary>
''' Asks for a username and a password; the caller checks them against its user list after
''' ShowDialog returns OK and shows the dialog again on a refusal.
''' </summary>
Public Class dlgLogin

    Private Sub dlgLogin_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' A remembered username leaves only the password to type.
        If txtUsername.TextLength = 0 Then
            txtUsername.Focus()
        Else
            txtPassword.Focus()
        End If
    End Sub

End Class
