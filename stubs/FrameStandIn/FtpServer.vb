' Stands in for a frame's FTP server: logins checked against /etc/passwd (530 on a wrong password),
' passive transfers (PASV/EPSV), LIST/NLST, RETR, STOR/APPE, DELE, MKD, RMD, RNFR/RNTO, SIZE, MDTM.
' A missing path gives 550; a read-only user (gid 200, the program's restricted group) gets 550 on any change.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module FtpServer

    Public Sub Start(port As Integer)
        Program.Listen(port, AddressOf Serve)
    End Sub

    Private Sub Serve(c As TcpClient)
        Dim s As NetworkStream = c.GetStream()
        Dim reader As New StreamReader(s, New UTF8Encoding(False))
        Dim reply = Sub(text As String)
                        Dim b() As Byte = Encoding.UTF8.GetBytes(text & vbCrLf)
                        s.Write(b, 0, b.Length)
                    End Sub
        Dim boots As Integer = Frame.Boots
        Dim user As String = Nothing, gid As Integer = -1
        Dim cwd As String = "/"
        Dim pasv As TcpListener = Nothing
        Dim renameFrom As String = Nothing
        reply("220 Frame FTP server ready")
        Do
            Dim line As String = reader.ReadLine()
            If line Is Nothing OrElse Frame.Boots <> boots Then Exit Do
            Dim sp As Integer = line.IndexOf(" "c)
            Dim verb As String = If(sp < 0, line, line.Substring(0, sp)).ToUpperInvariant()
            Dim arg As String = If(sp < 0, "", line.Substring(sp + 1))
            If gid < 0 AndAlso Not {"USER", "PASS", "QUIT", "FEAT", "SYST", "OPTS", "NOOP", "TYPE"}.Contains(verb) Then reply("530 Please login with USER and PASS.") : Continue Do
            Dim fp As String = Frame.Resolve(cwd, arg)
            Dim lp As String = Frame.Local(fp)
            If gid = 200 AndAlso {"STOR", "APPE", "DELE", "MKD", "XMKD", "RMD", "XRMD", "RNFR", "RNTO"}.Contains(verb) Then reply("550 Permission denied.") : Continue Do
            Select Case verb
                Case "USER"
                    user = arg : gid = -1 : reply("331 Please specify the password.")
                Case "PASS"
                    gid = Frame.CheckLogin(user, arg)
                    If gid >= 0 Then reply("230 Login successful.") Else Threading.Thread.Sleep(300) : reply("530 Login incorrect.")
                Case "QUIT"
                    reply("221 Goodbye.") : Exit Do
                Case "FEAT"
                    reply("211-Features:") : reply(" SIZE") : reply(" MDTM") : reply(" PASV") : reply(" EPSV") : reply(" UTF8") : reply("211 End")
                Case "SYST"
                    reply("215 UNIX Type: L8")
                ' MODE, STRU and ALLO get 200 whatever their argument, though transfers are only
                ' ever done in stream mode as plain files; FTP provides 504 for a parameter that
                ' is not implemented.
                Case "OPTS", "NOOP", "MODE", "STRU", "ALLO"
                    reply("200 OK.")
                Case "TYPE"
                    ' TYPE A is only acknowledged: data always goes byte for byte, without the
                    ' end-of-line conversion that ASCII type means in FTP.
                    reply("200 Switching to " & If(arg.ToUpperInvariant().StartsWith("A"), "ASCII", "Binary") & " mode.")
                Case "PWD", "XPWD"
                    reply("257 """ & cwd & """ is the current directory")
                Case "CWD", "XCWD", "CDUP", "XCUP"
                    If verb.EndsWith("UP") Then fp = Frame.Resolve(cwd, "..") : lp = Frame.Local(fp)
                    If Directory.Exists(lp) Then cwd = fp : reply("250 Directory successfully changed.") Else reply("550 Failed to change directory.")
                Case "PASV", "EPSV"
                    If pasv IsNot Nothing Then pasv.Stop()
                    ' The data listener is bound to loopback only, and 127,0,0,1 is always
                    ' advertised, so only a client on the same machine can connect.
                    pasv = New TcpListener(IPAddress.Loopback, 0)
                    pasv.Start()
                    Dim port As Integer = CType(pasv.LocalEndpoint, IPEndPoint).Port
                    If verb = "PASV" Then reply("227 Entering Passive Mode (127,0,0,1," & (port >> 8) & "," & (port And 255) & ").") Else reply("229 Entering Extended Passive Mode (|||" & port & "|)")
                Case "PORT", "EPRT"
                    ' Active mode is refused, whereas in FTP, PORT and EPRT have the server
                    ' connect out to an address the client gives.
                    reply("502 Active mode not supported, use PASV.")
                Case "LIST", "NLST", "MLSD"
                    ' Options such as -a or -l before the path are ignored.
                    Dim a As String = String.Join(" ", arg.Split(" "c).SkipWhile(Function(x) x.StartsWith("-")))
                    fp = Frame.Resolve(cwd, a) : lp = Frame.Local(fp)
                    Dim entries As IEnumerable(Of FileSystemInfo)
                    If Directory.Exists(lp) Then
                        entries = New DirectoryInfo(lp).EnumerateFileSystemInfos().OrderBy(Function(x) x.Name, StringComparer.Ordinal).ToList()
                    ElseIf File.Exists(lp) Then
                        entries = {New FileInfo(lp)}
                    Else
                        reply("550 No such file or directory.") : Continue Do
                    End If
                    Dim text As New StringBuilder
                    For Each e In entries
                        ' MLSD sends bare names, as NLST does, while the FTP extension that
                        ' defines MLSD puts facts such as type and size before each name.
                        text.Append(If(verb = "LIST", Shell.LongLine(e), e.Name) & vbCrLf)
                    Next
                    Transfer(pasv, reply, Sub(d) d.Write(Encoding.UTF8.GetBytes(text.ToString())))
                    pasv = Nothing
                Case "RETR"
                    If Not File.Exists(lp) Then reply("550 Failed to open file.") : Continue Do
                    Transfer(pasv, reply, Sub(d)
                                              Using f As FileStream = File.OpenRead(lp)
                                                  f.CopyTo(d)
                                              End Using
                                          End Sub)
                    pasv = Nothing
                Case "STOR", "APPE"
                    If Not Directory.Exists(Path.GetDirectoryName(lp)) OrElse Directory.Exists(lp) Then reply("553 Could not create file.") : Continue Do
                    Transfer(pasv, reply, Sub(d)
                                              Using f As New FileStream(lp, If(verb = "APPE", FileMode.Append, FileMode.Create))
                                                  d.CopyTo(f)
                                              End Using
                                          End Sub)
                    pasv = Nothing
                    Frame.SnmpDataBaseInStep()
                Case "DELE"
                    If File.Exists(lp) Then File.Delete(lp) : reply("250 Delete operation successful.") Else reply("550 Delete operation failed.")
                Case "MKD", "XMKD"
                    If Directory.Exists(lp) OrElse File.Exists(lp) OrElse Not Directory.Exists(Path.GetDirectoryName(lp)) Then
                        reply("550 Create directory operation failed.")
                    Else
                        Directory.CreateDirectory(lp) : reply("257 """ & fp & """ created")
                    End If
                Case "RMD", "XRMD"
                    If Directory.Exists(lp) AndAlso Not Directory.EnumerateFileSystemEntries(lp).Any() Then
                        Directory.Delete(lp) : reply("250 Remove directory operation successful.")
                    Else
                        reply("550 Remove directory operation failed.")
                    End If
                Case "RNFR"
                    If File.Exists(lp) OrElse Directory.Exists(lp) Then renameFrom = lp : reply("350 Ready for RNTO.") Else reply("550 RNFR command failed.")
                Case "RNTO"
                    If renameFrom Is Nothing Then reply("503 RNFR required first.") : Continue Do
                    If Directory.Exists(renameFrom) Then Directory.Move(renameFrom, lp) Else File.Move(renameFrom, lp, True)
                    renameFrom = Nothing : reply("250 Rename successful.") : Frame.SnmpDataBaseInStep()
                Case "SIZE"
                    If File.Exists(lp) Then reply("213 " & New FileInfo(lp).Length) Else reply("550 Could not get file size.")
                Case "MDTM"
                    If File.Exists(lp) Then reply("213 " & File.GetLastWriteTimeUtc(lp).ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture)) Else reply("550 Could not get file modification time.")
                Case Else
                    reply("502 Command not implemented.")
            End Select
        Loop
        If pasv IsNot Nothing Then pasv.Stop()
    End Sub

    ''' <summary>Runs one transfer on the passive data connection: 150, the data, then 226 (425 without PASV).</summary>
    Private Sub Transfer(pasv As TcpListener, reply As Action(Of String), work As Action(Of Stream))
        If pasv Is Nothing Then reply("425 Use PASV or EPSV first.") : Return
        Try
            reply("150 Opening BINARY mode data connection.")
            Dim accept = pasv.AcceptTcpClientAsync()
            If Not accept.Wait(15000) Then reply("425 Can't open data connection.") : Return
            Using d As TcpClient = accept.Result
                work(d.GetStream())
            End Using
            reply("226 Transfer complete.")
        Catch ex As Exception
            reply("451 " & ex.Message)
        Finally
            pasv.Stop()
        End Try
    End Sub

End Module
