''' <summary>
''' Sets the project password: the caller stores txtPassword1.Text when the dialog closes with OK.
''' </summary>
Public Class dlgProjectSecurity

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' The two boxes must agree, otherwise the dialog stays open.
        If txtPassword1.Text <> txtPassword2.Text Then
            MsgBox("The two passwords do not match.", MsgBoxStyle.Exclamation)
            DialogResult = DialogResult.None
            txtPassword2.SelectAll()
            txtPassword2.Focus()
        End If
    End Sub

End Class
