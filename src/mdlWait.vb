Module mdlWait

    ''' <summary>Waits ms milliseconds; on a window's thread, the windows keep handling their messages.</summary>
    Public Sub Wait(ByVal ms As Integer)
        Dim sw As Stopwatch = Stopwatch.StartNew
        Do
            If Application.MessageLoop Then Application.DoEvents()
            Threading.Thread.Sleep(Math.Min(10, Math.Max(0, ms - CInt(sw.ElapsedMilliseconds))))
        Loop While sw.ElapsedMilliseconds < ms
    End Sub

End Module
