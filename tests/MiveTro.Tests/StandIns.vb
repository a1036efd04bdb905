Imports System.IO

''' <summary>
''' Starts the fixtures' stand-ins (stubs/frame, stubs/snmpd, snmpd) and stops each by its process id:
''' the fixture's Dispose stops its own, and the tests' domain stops, as it unloads, any that a fixture
''' failing before it could be disposed left running.
''' </summary>
Public NotInheritable Class StandIns
    Private Shared ReadOnly Running As New List(Of Process)

    Shared Sub New()
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Running.ToList.ForEach(AddressOf [Stop])
    End Sub

    ''' <summary>Runs stubs/&lt;name&gt;/start with these arguments.</summary>
    Public Shared Function Start(ByVal name As String, ParamArray args() As Object) As Process
        Dim root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))
        Return Start(New ProcessStartInfo("/bin/sh", String.Join(" ", args.Select(Function(a) CStr(a)).Prepend(Path.Combine(root, "stubs", name, "start")))) With {.UseShellExecute = False})
    End Function

    Public Shared Function Start(ByVal psi As ProcessStartInfo) As Process
        Start = Process.Start(psi)
        SyncLock Running
            Running.Add(Start)
        End SyncLock
    End Function

    Public Shared Sub [Stop](ByVal p As Process)
        If Not p.HasExited Then p.Kill()
        p.WaitForExit()
        SyncLock Running
            Running.Remove(p)
        End SyncLock
    End Sub
End Class
