''' <summary>
''' Edits a equipment label: the caller fills TextBox1 and reads it back after OK.
''' </summary>
Public Class dlgEditMfrLabel

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, Me.Shown
        ' A blank name cannot be confirmed.
        OK_Button.Enabled = TextBox1.Text.Trim.Length <> 0
    End Sub

End Class
