' Stands in for a new-generation frame's EMP server (TCP): one request line "VERB<TAB>args" per call,
' answered "OK<TAB>N" plus N payload bytes or "ERR<TAB>message", as the shared EMP wire form defines.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Public Module EmpServer

    Public Sub Start(port As Integer)
        Program.Listen(port, AddressOf Serve)
    End Sub

    Private Function ReadLine(s As Stream) As String
        Dim b As New List(Of Byte)
        Do
            Dim x As Integer = s.ReadByte()
            If x < 0 Then Return Nothing
            If x = 10 Then Exit Do
            b.Add(CByte(x))
        Loop
        Return Encoding.UTF8.GetString(b.ToArray()).TrimEnd(vbCr)
    End Function

    Private Sub Serve(c As TcpClient)
        Dim s As NetworkStream = c.GetStream()
        Dim boots As Integer = Frame.Boots
        Dim sh As Shell = Nothing
        Dim ok = Sub(payload() As Byte)
                     Dim h() As Byte = Encoding.UTF8.GetBytes("OK" & vbTab & payload.Length & vbLf)
                     s.Write(h, 0, h.Length) : s.Write(payload, 0, payload.Length)
                 End Sub
        Dim okText = Sub(text As String) ok(Encoding.UTF8.GetBytes(text))
        Dim err = Sub(message As String)
                      Dim h() As Byte = Encoding.UTF8.GetBytes("ERR" & vbTab & message.Replace(vbTab, " ").Replace(vbLf, " ") & vbLf)
                      s.Write(h, 0, h.Length)
                  End Sub
        Do
            Dim line As String = ReadLine(s)
            If line Is Nothing OrElse Frame.Boots <> boots Then Return
            Dim a() As String = line.Split(vbTab)
            Dim verb As String = a(0).ToUpperInvariant()
            Dim arg = Function(i As Integer) If(i < a.Length, a(i), "")
            Dim data() As Byte = Nothing
            If verb = "PUT" Then
                ' The N raw bytes are always read, so the stream stays in step even when the PUT is refused.
                Dim n As Integer = CInt(arg(2))
                data = New Byte(n - 1) {}
                Dim got As Integer = 0
                While got < n
                    Dim r As Integer = s.Read(data, got, n - got)
                    If r <= 0 Then Return
                    got += r
                End While
            End If
            If sh Is Nothing AndAlso verb <> "HELLO" AndAlso verb <> "LOGIN" Then err("login required") : Continue Do
            If sh IsNot Nothing AndAlso Not sh.CanWrite AndAlso {"PUT", "DEL", "VSET"}.Contains(verb) Then err("permission denied: read-only user") : Continue Do
            Dim lp As String = Frame.Local(arg(1))
            Try
                Select Case verb
                    Case "HELLO"
                        Dim f As String = Frame.Local("/user_flash/ek_mfr2_revision")
                        okText(If(File.Exists(f), File.ReadAllText(f).Trim(), ""))
                    Case "LOGIN"
                        Dim gid As Integer = Frame.CheckLogin(arg(1), arg(2))
                        If gid < 0 Then sh = Nothing : err("login incorrect") : Continue Do
                        sh = New Shell(gid <> 200)
                        okText(If(gid <> 200, "rw", "ro"))
                    Case "LIST"
                        If Not Directory.Exists(lp) Then err("no such directory: " & arg(1)) : Continue Do
                        Dim sb As New StringBuilder
                        For Each e In New DirectoryInfo(lp).EnumerateFileSystemInfos().OrderBy(Function(x) x.Name, StringComparer.Ordinal)
                            Dim isDir As Boolean = TypeOf e Is DirectoryInfo
                            sb.Append(If(isDir, "d", "f") & vbTab & e.Name & vbTab & If(isDir, 0, DirectCast(e, FileInfo).Length) & vbLf)
                        Next
                        okText(sb.ToString())
                    Case "GET"
                        If Not File.Exists(lp) Then err("no such file: " & arg(1)) : Continue Do
                        ok(File.ReadAllBytes(lp))
                    Case "PUT"
                        Directory.CreateDirectory(Path.GetDirectoryName(lp))
                        File.WriteAllBytes(lp, data)
                        Frame.SnmpDataBaseInStep()
                        okText("")
                    Case "DEL"
                        If File.Exists(lp) Then
                            File.Delete(lp)
                        ElseIf Directory.Exists(lp) Then
                            Directory.Delete(lp, True)
                        Else
                            err("no such file: " & arg(1)) : Continue Do
                        End If
                        okText("")
                    Case "EXISTS"
                        okText(If(File.Exists(lp) OrElse Directory.Exists(lp), "1", "0"))
                    Case "VGET"
                        Dim v As MenuVar = Menu.Find(Menu.ParseOid(arg(1)))
                        If v Is Nothing Then err("noSuchObject " & arg(1)) : Continue Do
                        okText(v.Value)
                    Case "VSET"
                        Dim v As MenuVar = Menu.Find(Menu.ParseOid(arg(1)))
                        If v Is Nothing Then err("noSuchObject " & arg(1)) : Continue Do
                        Select Case Menu.SetValue(v, arg(2))
                            Case 0 : okText("")
                            Case 17 : err("notWritable " & arg(1))
                            Case Else : err("wrongValue " & arg(2))
                        End Select
                    Case "EXEC"
                        okText(sh.Run(String.Join(vbTab, a.Skip(1))))
                        If sh.Closing Then Return
                    Case "ALARMS"
                        Dim sb As New StringBuilder
                        For Each v In Menu.LoadAll().Where(Function(x) x.Value.StartsWith("!"))
                            sb.Append(v.Location & vbTab & v.Name & vbTab & v.Value & vbLf)
                        Next
                        okText(sb.ToString())
                    Case Else
                        err("unknown verb " & a(0))
                End Select
            Catch ex As Exception
                err(ex.Message)
            End Try
        Loop
    End Sub

End Module
