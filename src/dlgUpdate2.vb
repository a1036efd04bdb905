''' <summary>
''' Progress of a new-generation frame update. The update callback sets the bars and labels and
''' enables btnClose when the update is complete; there is no title-bar close button before that.
''' </summary>
Public Class dlgUpdate2

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
