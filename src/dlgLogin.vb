''' <summary>
''' Asks for a username and a password; the caller checks them against its user list after
''' ShowDialog returns OK and shows the dialog again on a refusal.
''' </summary>
Public Class dlgLogin

    Private Sub dlgLogin_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' A remembered username leaves only the password to type.
        If Not Visible Then Exit Sub
        If txtUsername.TextLength = 0 Then
            ActiveControl = txtUsername
        Else
            ActiveControl = txtPassword
        End If
    End Sub

End Class
