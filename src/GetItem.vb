' Shows a MenuVariable's name in the label and in StateLabel, and keeps StateLabel against the
' right edge.
Imports MyClasses.Mainframe.Board

Public Class GetItem
    Public Sub New(var As MenuVariable)
        InitializeComponent()

        lbl.Text = var.Name
        StateLabel.VarName = var.Name
    End Sub

    Private Sub GetItem_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        StateLabel.Left = Width - StateLabel.Width
    End Sub

End Class
