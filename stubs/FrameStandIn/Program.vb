' Stands in for a frame (a mainframe with boards): the program's entry point and the frame's state.
' Usage: FrameStandIn <folder> <ftp port> <telnet port> <snmp port> <emp port>
' A port of 0 leaves that service off (e.g. EMP 0 plays a frame of the older generation). The folder holds the frame's file tree (/etc, /user_flash, /tmp/user_ram, ...); every service listens
' on 127.0.0.1 and works on that folder.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Threading

Public Module Program

    Public Sub Main(args As String())
        If args.Length < 5 Then
            Console.Error.WriteLine("usage: FrameStandIn <folder> <ftp port> <telnet port> <snmp port> <emp port>")
            Environment.Exit(2)
        End If
        Frame.Root = Path.GetFullPath(args(0))
        Frame.Started = Now
        If CInt(args(1)) > 0 Then FtpServer.Start(CInt(args(1)))
        If CInt(args(2)) > 0 Then TelnetServer.Start(CInt(args(2)))
        If CInt(args(3)) > 0 Then SnmpAgent.Start(CInt(args(3)))
        If CInt(args(4)) > 0 Then EmpServer.Start(CInt(args(4)))
        MuxBoards.Start()
        Console.WriteLine("frame stand-in on 127.0.0.1: ftp " & args(1) & ", telnet " & args(2) & ", snmp " & args(3) & ", emp " & args(4) & ", folder " & Frame.Root)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Runs Serve on its own thread for every connection taken on the port.</summary>
    Public Sub Listen(port As Integer, serve As Action(Of TcpClient))
        Dim l As New TcpListener(IPAddress.Loopback, port)
        l.Start()
        Dim t As New Thread(Sub()
                                Do
                                    Dim c As TcpClient = l.AcceptTcpClient()
                                    If Frame.IsDown Then c.Close() : Continue Do
                                    Dim w As New Thread(Sub()
                                                            Try
                                                                serve(c)
                                                            Catch ex As Exception
                                                            Finally
                                                                c.Close()
                                                            End Try
                                                        End Sub) With {.IsBackground = True}
                                    w.Start()
                                Loop
                            End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

End Module

''' <summary>The frame: its folder, its users and its boot state.</summary>
Public Module Frame

    Public Root As String
    Public Started As Date
    ''' <summary>Counts reboots; a session opened before a reboot ends at its next request.</summary>
    Public Boots As Integer
    Private _DownUntil As Date = Date.MinValue
    Public Const RebootSeconds As Integer = 15

    Public ReadOnly Property IsDown As Boolean
        Get
            Return Now < _DownUntil
        End Get
    End Property

    ''' <summary>Stops answering for a few seconds; the newer of each RAM/flash menu file is kept in both.</summary>
    Public Sub Reboot()
        _DownUntil = Now.AddSeconds(RebootSeconds)
        Interlocked.Increment(Boots)
        KeepInStep("/tmp/user_ram/menu/Current", "/user_flash/menu/Current", "*.txt")
        Started = _DownUntil
        Log("System reboot")
    End Sub

    ''' <summary>The newer of each file (by pattern) in a RAM folder and its flash folder is kept in both.</summary>
    Public Sub KeepInStep(ramFolder As String, flashFolder As String, pattern As String)
        Dim ram As String = Local(ramFolder), flash As String = Local(flashFolder)
        Directory.CreateDirectory(ram) : Directory.CreateDirectory(flash)
        For Each f In Directory.GetFiles(flash, pattern).Concat(Directory.GetFiles(ram, pattern)).Select(Function(p) Path.GetFileName(p)).Distinct().ToList()
            Dim a As String = Path.Combine(ram, f), b As String = Path.Combine(flash, f)
            If Not File.Exists(a) Then File.Copy(b, a)
            If Not File.Exists(b) Then File.Copy(a, b)
            If File.GetLastWriteTimeUtc(a) > File.GetLastWriteTimeUtc(b) Then File.Copy(a, b, True) Else File.Copy(b, a, True)
        Next
    End Sub

    ''' <summary>A frame copies its SNMP database files from RAM to flash on its own: tools write
    ''' /tmp/user_ram/SnmpDataBase and read /user_flash/SnmpDataBase. Called after each write.</summary>
    Public Sub SnmpDataBaseInStep()
        SyncLock Menu.Lock
            KeepInStep("/tmp/user_ram/SnmpDataBase", "/user_flash/SnmpDataBase", "*")
        End SyncLock
    End Sub

    ''' <summary>Joins a frame path to the working folder and resolves . and ..; the result always starts with /.</summary>
    Public Function Resolve(cwd As String, p As String) As String
        If p Is Nothing Then p = ""
        Dim full As String = If(p.StartsWith("/"), p, cwd.TrimEnd("/"c) & "/" & p)
        Dim parts As New List(Of String)
        For Each s In full.Split("/"c)
            If s = "" OrElse s = "." Then Continue For
            If s = ".." Then
                If parts.Count > 0 Then parts.RemoveAt(parts.Count - 1)
            Else
                parts.Add(s)
            End If
        Next
        Return "/" & String.Join("/", parts)
    End Function

    ''' <summary>The local path of a frame path (never outside the frame's folder).</summary>
    Public Function Local(framePath As String) As String
        Dim p As String = Resolve("/", framePath)
        Return If(p = "/", Root, Path.Combine(Root, p.Substring(1)))
    End Function

    <DllImport("libcrypt.so.1", EntryPoint:="crypt")>
    Private Function libc_crypt(key As String, salt As String) As IntPtr
    End Function

    ''' <summary>Checks a login against /etc/passwd (traditional DES crypt). Returns the user's gid, or -1.</summary>
    Public Function CheckLogin(user As String, password As String) As Integer
        Dim f As String = Local("/etc/passwd")
        If Not File.Exists(f) OrElse String.IsNullOrEmpty(user) Then Return -1
        For Each line In File.ReadAllLines(f)
            Dim p() As String = line.Split(":"c)
            If p.Length < 4 OrElse p(0) <> user OrElse p(1).Length < 2 Then Continue For
            Dim h As String
            SyncLock _CryptLock
                h = Marshal.PtrToStringAnsi(libc_crypt(If(password, ""), p(1).Substring(0, 2)))
            End SyncLock
            Return If(h = p(1), CInt(p(3)), -1)
        Next
        Return -1
    End Function
    Private ReadOnly _CryptLock As New Object

    ''' <summary>Adds an event to the frame's log (/user_flash/log/log.txt), read by read_log.</summary>
    Public Sub Log(text As String)
        Dim f As String = Local("/user_flash/log/log.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(f))
        SyncLock _CryptLock
            File.AppendAllText(f, Now.ToString("yyyy/MM/dd HH:mm:ss") & vbTab & "Main" & vbTab & text & vbLf)
        End SyncLock
    End Sub

End Module
