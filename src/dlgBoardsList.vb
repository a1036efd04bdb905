''' <summary>
''' Partial class: ListBox1, OK_Button and the layout live in the designer file.
''' </summary>
Public Class dlgBoardsList
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' ShowDialog callers read OK here as confirmation.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
