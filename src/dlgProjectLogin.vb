''' <summary>
''' Asks for the password of a protected project; the caller compares txtPassword.Text with the
''' password stored in the project file.
''' </summary>
Public Class dlgProjectLogin

    Private Sub dlgProjectLogin_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtPassword.Focus()
    End Sub

End Class
