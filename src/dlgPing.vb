''' <summary>
''' Modeless box that pings an equipment once a second and lists the replies until it is closed.
''' </summary>
Public Class dlgPing

    Private _IpAddress As String
    Private WithEvents _Ping As New System.Net.NetworkInformation.Ping
    Private _Pending As Boolean

    Public Overloads Sub Show(ByVal owner As IWin32Window, ByVal IpAddress As String)
        _IpAddress = IpAddress
        Text = "Ping " & IpAddress
        lstReplies.Items.Clear()
        MyBase.Show(owner)
        tmrPing_Tick(Nothing, Nothing)
        tmrPing.Start()
    End Sub

    Private Sub tmrPing_Tick(sender As Object, e As EventArgs) Handles tmrPing.Tick
        ' One request at a time: a tick that comes while the last one still waits is skipped.
        If _Pending Then Exit Sub
        _Pending = True
        _Ping.SendAsync(_IpAddress, 1000, Nothing)
    End Sub

    Private Sub _Ping_PingCompleted(sender As Object, e As System.Net.NetworkInformation.PingCompletedEventArgs) Handles _Ping.PingCompleted
        _Pending = False
        If IsDisposed OrElse e.Cancelled Then Exit Sub
        Dim Line As String
        If e.Error IsNot Nothing Then
            Line = e.Error.GetBaseException.Message
        ElseIf e.Reply.Status = System.Net.NetworkInformation.IPStatus.Success Then
            Line = "Reply from " & e.Reply.Address.ToString & ": time=" & e.Reply.RoundtripTime & "ms"
        ElseIf e.Reply.Status = System.Net.NetworkInformation.IPStatus.TimedOut Then
            Line = "Request timed out."
        Else
            Line = e.Reply.Status.ToString
        End If
        lstReplies.Items.Add(Line)
        lstReplies.TopIndex = lstReplies.Items.Count - 1
    End Sub

    Private Sub dlgPing_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        tmrPing.Stop()
        If _Pending Then _Ping.SendAsyncCancel()
        _Ping.Dispose()
    End Sub

End Class
