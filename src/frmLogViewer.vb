''' <summary>
''' Hosts a log panel and, when exactly one log is loaded, shows how full that mainframe's log
''' memory is. The Show overload hides toolbar items when offline, and closing the form restarts the
''' main form's scheduler timer.
''' </summary>
Public Class frmLogViewer
    Dim logLines As New List(Of String())

    Public Overloads Sub Show(ByVal IsOnLine As Boolean, Optional ByVal owner As System.Windows.Forms.IWin32Window = Nothing)
        If IsOnLine = False Then
            ' Hides the first seven toolbar items, indexes 0 through 6.
            For i As Integer = 0 To 6
                LogPanel1.ToolStrip1.Items(i).Visible = False
            Next
        End If
        If WindowState = FormWindowState.Minimized Then
            ' A minimized window is only activated, not shown again, so owner is ignored on this
            ' path.
            Me.Activate()
        Else
            If owner Is Nothing Then
                MyBase.Show()
            Else
                MyBase.Show(owner)
            End If
        End If
    End Sub

    Private Sub frmLogViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The timer restarts on every close, whatever the close reason.
        frmMain.tmrScheduler.Start()
    End Sub

    Private Sub frmLogViewer_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Keeps the panel ending 7 pixels above the memory bar as the form resizes.
        LogPanel1.Height = vbarMemoryState.Top - 7
    End Sub

    Private Sub LogPanel1_AfterLogAdd(mfr As GraphicMainframe, EventCount As Integer) Handles LogPanel1.AfterLogAdd
        ' The gauge only makes sense for one log, so it is hidden when zero or several logs are
        ' loaded.
        If LogPanel1.Viewer.Logs.Count = 1 Then
            Dim MaxEvent As Integer
            ' Boards whose name contains "MFR/2" hold 32766 events, and all others hold 16382.
            If mfr.AssociatedFrame.MainBoard.BoardName.Contains("MFR/2") = False Then
                MaxEvent = 16382
            Else
                MaxEvent = 32766
            End If
            ' The warning fires only on an exact match with the capacity.
            If EventCount = MaxEvent Then MsgBox("Log data memory is full!" & vbNewLine & "Please erase it.", MsgBoxStyle.Exclamation)
            ' For example, 8191 events out of 16382 gives 0.5 * 100 = 50 percent.
            vbarMemoryState.Value = CInt((EventCount / MaxEvent) * 100)
            lblMemoryState.Visible = True
            vbarMemoryState.Visible = True
        Else
            lblMemoryState.Visible = False
            vbarMemoryState.Visible = False
        End If
    End Sub

    Private Sub LogPanel1_LogAddAbort() Handles LogPanel1.LogAddAbort
    End Sub
End Class
