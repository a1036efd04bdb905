Module mdlWait

    ''' <summary>Waits ms milliseconds; on a window's thread, the windows keep handling their messages.</summary>
    Public Sub Wait(ByVal ms As Integer)
        ' Mono clears Application.MessageLoop once a modal dialog has closed: a window's thread is also told by its open forms.
        Dim pump As Boolean = Application.MessageLoop OrElse Application.OpenForms.Cast(Of Form).Any(Function(f) Not f.InvokeRequired)
        Dim sw As Stopwatch = Stopwatch.StartNew
        Do
            If pump Then Application.DoEvents()
            Threading.Thread.Sleep(Math.Min(10, Math.Max(0, ms - CInt(sw.ElapsedMilliseconds))))
        Loop While sw.ElapsedMilliseconds < ms
    End Sub

End Module
