''' <summary>Clears a frame's event log (the file that the frame's read_log command reads).</summary>
Public Class EraseLog

    Public Const LogFile As String = "/user_flash/log/log.txt"

    ''' <summary>Deletes the log of the frame of mfr (a GraphicMainframe); throws when the frame refuses.</summary>
    Public Shared Sub [Erase](ByVal mfr As GraphicMainframe)
        mfr.AssociatedFrame.SendSystemCommand("rm -f " & LogFile, 10000, Nothing)
    End Sub

End Class
