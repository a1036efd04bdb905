''' <summary>
''' Options of the HCT/4 map: track persistence, maximum zoom, movement smoothing, the NMEA receiver
''' and the local and remote point images. A click on an image shows the next one of the list; the
''' image's Tag holds its index.
''' </summary>
Public Class dlgOptions

    Private _Images As List(Of HctPointImage)

    Public Overloads Function ShowDialog(ByVal images As List(Of HctPointImage)) As DialogResult
        _Images = images
        Return MyBase.ShowDialog()
    End Function

    Private Sub pct_Click(sender As Object, e As EventArgs) Handles pctLocal.Click, pctRemote.Click
        If _Images Is Nothing OrElse _Images.Count = 0 Then Exit Sub
        Dim pct As PictureBox = sender
        Dim index As Integer = 0
        If pct.Image IsNot Nothing AndAlso pct.Image.Tag IsNot Nothing Then index = (CInt(pct.Image.Tag) + 1) Mod _Images.Count
        pct.Image = _Images(index).Image
        pct.Image.Tag = index
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim message As String = Nothing
        If ntbNmeaPort.TextLength <> 0 AndAlso Not ntbNmeaPort.IsTextValid Then
            message = "The NMEA port is a number from 1 to 65535."
        ElseIf txtNmeaMulticastGroup.TextLength <> 0 AndAlso (Not txtNmeaMulticastGroup.Verify(False) OrElse CInt(txtNmeaMulticastGroup.Text.Split("."c)(0)) \ 16 <> 14) Then
            ' Multicast addresses run from 224.0.0.0 to 239.255.255.255.
            message = "The NMEA group is a multicast address (224.0.0.0 to 239.255.255.255)."
        End If
        If message IsNot Nothing Then
            MyControls.CMessageBox.Show(message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = DialogResult.None
        End If
    End Sub

End Class
