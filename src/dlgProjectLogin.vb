''' <summary>
''' Asks for the password of a protected project; the caller compares txtPassword.Text with the
''' password stored in the project file.
''' </summary>
Public Class dlgProjectLogin

    Private Sub dlgProjectLogin_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then ActiveControl = txtPassword
    End Sub

End Class
