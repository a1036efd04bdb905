''' <summary>
''' Partial class: ListBox1 and the layout live in the designer file.
''' </summary>
Public Class dlgBoardsList
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ShowDialog callers read OK here as confirmation.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
