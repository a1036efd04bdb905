''' <summary>
''' Form whose OK button click simply closes it.
''' </summary>
Public Class frmChooseFpgaVersion

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
