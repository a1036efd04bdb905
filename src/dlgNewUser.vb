''' <summary>
''' Name, password (typed twice) and access type of a new or modified frame user. The caller reads
''' the fields after OK, which only a complete entry allows.
''' </summary>
Public Class dlgNewUser

    Private Sub dlgNewUser_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtUsername.Focus()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim message As String = Nothing
        ' The frame keeps users as "name:password..." lines, so a name holds no ':' or blank.
        If txtUsername.TextLength = 0 OrElse txtUsername.Text.IndexOfAny(New Char() {":"c, " "c}) >= 0 Then
            message = "Enter a username without spaces or colons."
        ElseIf txtPassword1.TextLength = 0 OrElse txtPassword1.Text.Contains(":") Then
            message = "Enter a password without colons."
        ElseIf txtPassword1.Text <> txtPassword2.Text Then
            message = "The two passwords differ."
        End If
        If message IsNot Nothing Then
            MyControls.CMessageBox.Show(message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = DialogResult.None
        End If
    End Sub

End Class
