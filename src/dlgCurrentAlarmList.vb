''' <summary>
''' Modeless list of an equipment's current alarms, shown beside it on the map; the caller binds
''' DataGridView1 to a table of the alarms.
''' </summary>
Public Class dlgCurrentAlarmList

    Private Sub DataGridView1_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        DataGridView1.ClearSelection()
    End Sub

End Class
