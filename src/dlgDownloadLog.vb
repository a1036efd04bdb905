''' <summary>
''' Progress of a log download. Cancel drops the download; Stop keeps the events read so far.
''' </summary>
Public Class dlgDownloadLog

    ''' <summary>The LogPanel whose download the buttons stop.</summary>
    Private _LogPanel As LogPanel

    Public Overloads Sub Show(ByVal owner As IWin32Window, ByVal logPanel As LogPanel)
        _LogPanel = logPanel
        MyBase.Show(owner)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        _LogPanel.CancelDownload()
    End Sub

    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        btnStop.Enabled = False
        _LogPanel.StopDownload = True
    End Sub

End Class
