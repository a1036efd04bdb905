Module mdlWait

    ''' <summary>Waits ms milliseconds while the window keeps handling its messages.</summary>
    Public Sub Wait(ByVal ms As Integer)
        Dim sw As Stopwatch = Stopwatch.StartNew
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(Math.Min(10, Math.Max(0, ms - CInt(sw.ElapsedMilliseconds))))
        Loop While sw.ElapsedMilliseconds < ms
    End Sub

End Module
