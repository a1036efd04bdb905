''' <summary>
''' The program options: the defaults new equipment takes (offline as alarm, failed requests) and
''' the managers' refresh interval. The caller applies and saves them after OK.
''' </summary>
Public Class dlgMstOptions

    Private Sub dlgMstOptions_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' The caller copies only the two defaults in, so the interval shows the one in use.
        If Visible Then nudRefreshInterval.Value = Math.Max(nudRefreshInterval.Minimum, Math.Min(nudRefreshInterval.Maximum, RefreshInterval))
    End Sub

End Class
