''' <summary>
''' Shows or hides log events: the caller fills ListView1 with one checked item per event and reads
''' the check marks back after OK.
''' </summary>
Public Class frmFiltering

    Private Sub btnAll_Click(sender As Object, e As EventArgs) Handles btnAll.Click
        SetAll(True)
    End Sub

    Private Sub btnNone_Click(sender As Object, e As EventArgs) Handles btnNone.Click
        SetAll(False)
    End Sub

    Private Sub SetAll(ByVal value As Boolean)
        For Each li As ListViewItem In ListView1.Items
            li.Checked = value
        Next
    End Sub

End Class
