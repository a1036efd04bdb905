' Stands in for a frame's command shell (the busybox shell and the frame's own tools), used by the
' Telnet server and by EMP's EXEC. Each command does the plainest thing on the frame's folder.
Imports System.Globalization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Runs command lines against the frame's folder. Run splits a line with Tokenize and hands each
''' command to Exec. It writes the output to a file on &gt; or &gt;&gt;. Cwd, _Binary and Closing
''' carry state between these steps, and ServicesRunning is shared by all instances.
''' </summary>
Public Class Shell

    Public Cwd As String = "/"
    Public ReadOnly CanWrite As Boolean
    ''' <summary>Set by reboot: the session ends after the output is sent.</summary>
    Public Closing As Boolean
    ''' <summary>False after ks (services stopped) until the next reboot.</summary>
    Public Shared ServicesRunning As Boolean = True

    Private Shared ReadOnly WriteCommands As String() = {"cp", "mv", "rm", "mkdir", "rmdir", "chmod", "dd", "flashcp", "flash_eraseall",
        "reboot", "ks", "reset_all", "invia_matrice", "read_dsp_flash", "touch", "killall", "kill", "wdoff", "mount"}

    Public Sub New(canWrite As Boolean)
        Me.CanWrite = canWrite
    End Sub

    ''' <summary>Runs one command line (commands joined by ; or &amp;&amp;, with &gt; or &gt;&gt; redirection).
    ''' Returns the output, lines ending in LF.</summary>
    Public Function Run(line As String) As String
        Dim out As New StringBuilder
        Dim cmd As New List(Of String)
        Dim redirect As String = Nothing, append As Boolean
        Dim tokens As List(Of (Text As String, Op As Boolean)) = Tokenize(line)
        tokens.Add((";", True))
        Dim i As Integer = 0
        While i < tokens.Count
            Dim t = tokens(i)
            If t.Op AndAlso (t.Text = ">" OrElse t.Text = ">>") AndAlso i + 1 < tokens.Count Then
                append = t.Text = ">>" : redirect = tokens(i + 1).Text : i += 2 : Continue While
            End If
            If t.Op AndAlso (t.Text = ";" OrElse t.Text = "&&") Then
                If cmd.Count > 0 Then
                    Dim ok As Boolean = True
                    Dim o As String = Exec(cmd, ok)
                    If ok AndAlso CanWrite Then Frame.SnmpDataBaseInStep()
                    ' The target file is created or truncated only after the command succeeds, and
                    ' a failed command leaves it untouched, unlike a POSIX shell, which opens the
                    ' file before the command runs.
                    If redirect IsNot Nothing AndAlso ok Then
                        If Not CanWrite Then
                            out.Append("sh: can't create " & redirect & ": Permission denied" & vbLf)
                        Else
                            Dim data() As Byte = If(_Binary, Encoding.UTF8.GetBytes(o))
                            Dim f As String = Frame.Local(Frame.Resolve(Cwd, redirect))
                            Using s As New FileStream(f, If(append, FileMode.Append, FileMode.Create))
                                s.Write(data, 0, data.Length)
                            End Using
                        End If
                    Else
                        out.Append(o)
                    End If
                    ' A failed command before && ends the whole line here, so commands after a
                    ' later ; are skipped too, whereas a POSIX shell would still run them.
                    If Closing OrElse (t.Text = "&&" AndAlso Not ok) Then Exit While
                End If
                cmd.Clear() : redirect = Nothing : _Binary = Nothing
            Else
                cmd.Add(t.Text)
            End If
            i += 1
        End While
        Return out.ToString()
    End Function

    ''' <summary>Bytes of the last cat, so a redirection copies binary files whole.</summary>
    Private _Binary() As Byte

    Private Shared Function Tokenize(line As String) As List(Of (Text As String, Op As Boolean))
        Dim result As New List(Of (String, Boolean))
        Dim cur As New StringBuilder, has As Boolean = False
        Dim i As Integer = 0
        While i < line.Length
            Dim c As Char = line(i)
            ' An unclosed single or double quote runs to the end of the line here, where the
            ' busybox shell reports an unterminated quoted string.
            If c = "'"c Then
                Dim j As Integer = line.IndexOf("'"c, i + 1)
                If j < 0 Then j = line.Length
                cur.Append(line.Substring(i + 1, j - i - 1)) : has = True : i = j + 1 : Continue While
            ElseIf c = """"c Then
                i += 1 : has = True
                While i < line.Length AndAlso line(i) <> """"c
                    If line(i) = "\"c AndAlso i + 1 < line.Length Then i += 1
                    cur.Append(line(i)) : i += 1
                End While
                i += 1 : Continue While
            ElseIf c = "\"c AndAlso i + 1 < line.Length Then
                cur.Append(line(i + 1)) : has = True : i += 2 : Continue While
            ElseIf Char.IsWhiteSpace(c) OrElse c = ";"c OrElse c = ">"c OrElse (c = "&"c AndAlso i + 1 < line.Length AndAlso line(i + 1) = "&"c) Then
                If has Then result.Add((cur.ToString(), False)) : cur.Clear() : has = False
                If c = ";"c Then result.Add((";", True))
                If c = "&"c Then result.Add(("&&", True)) : i += 1
                If c = ">"c Then
                    If i + 1 < line.Length AndAlso line(i + 1) = ">"c Then result.Add((">>", True)) : i += 1 Else result.Add((">", True))
                End If
                i += 1 : Continue While
            End If
            cur.Append(c) : has = True : i += 1
        End While
        If has Then result.Add((cur.ToString(), False))
        Return result
    End Function

    Private Function P(arg As String) As String
        Return Frame.Resolve(Cwd, arg)
    End Function

    Private Function L(arg As String) As String
        Return Frame.Local(P(arg))
    End Function

    Private Shared Function Options(args As List(Of String)) As List(Of String)
        Return args.Where(Function(a) Not a.StartsWith("-") OrElse a = "-").ToList()
    End Function

    ''' <summary>Value of an option such as -o 0x100 (Nothing when absent).</summary>
    Private Shared Function OptionValue(args As List(Of String), name As String) As String
        Dim i As Integer = args.IndexOf(name)
        Return If(i >= 0 AndAlso i + 1 < args.Count, args(i + 1), Nothing)
    End Function

    Private Function Exec(cmd As List(Of String), ByRef ok As Boolean) As String
        Dim name As String = cmd(0)
        ' A tool started by its path (e.g. /tmp/flashcp) runs as the tool when that file exists.
        If name.Contains("/"c) Then
            If Not File.Exists(L(name)) Then ok = False : Return "sh: " & name & ": not found" & vbLf
            name = Path.GetFileName(name)
        End If
        Dim args As List(Of String) = cmd.Skip(1).ToList()
        Dim files As List(Of String) = Options(args)
        If Not CanWrite AndAlso WriteCommands.Contains(name) Then ok = False : Return name & ": Permission denied" & vbLf
        Try
            Select Case name
                Case "cat"
                    Dim ms As New MemoryStream
                    For Each f In files
                        If Not File.Exists(L(f)) Then ok = False : Return "cat: can't open '" & f & "': No such file or directory" & vbLf
                        Dim b() As Byte = File.ReadAllBytes(L(f))
                        ms.Write(b, 0, b.Length)
                    Next
                    _Binary = ms.ToArray()
                    Return Encoding.UTF8.GetString(_Binary)
                Case "echo"
                    ' Options such as -n are printed as plain words, unlike busybox echo, which
                    ' acts on them.
                    Return String.Join(" ", args) & vbLf
                Case "pwd"
                    Return Cwd & vbLf
                Case "cd"
                    Dim d As String = P(If(files.FirstOrDefault(), "/"))
                    If Not Directory.Exists(Frame.Local(d)) Then ok = False : Return "sh: cd: can't cd to " & files(0) & vbLf
                    Cwd = d : Return ""
                Case "cp", "mv"
                    If files.Count < 2 Then ok = False : Return name & ": missing file operand" & vbLf
                    Dim dst As String = L(files.Last())
                    For Each f In files.Take(files.Count - 1)
                        Dim src As String = L(f)
                        Dim target As String = If(Directory.Exists(dst), Path.Combine(dst, Path.GetFileName(src)), dst)
                        If Directory.Exists(src) Then
                            ' Directories are copied even without -r, where busybox cp skips them
                            ' and reports an error.
                            If name = "mv" Then Directory.Move(src, target) Else CopyDir(src, target)
                        ElseIf File.Exists(src) Then
                            If name = "mv" Then File.Move(src, target, True) Else File.Copy(src, target, True)
                        Else
                            ok = False : Return name & ": can't stat '" & f & "': No such file or directory" & vbLf
                        End If
                    Next
                    Return ""
                Case "rm", "rmdir"
                    For Each f In files
                        Dim lp As String = L(f)
                        If File.Exists(lp) Then
                            File.Delete(lp)
                        ElseIf Directory.Exists(lp) AndAlso (name = "rmdir" OrElse args.Any(Function(a) a.StartsWith("-") AndAlso a.Contains("r"))) Then
                            Directory.Delete(lp, name = "rm")
                        ElseIf Not args.Contains("-f") Then
                            ok = False : Return name & ": can't remove '" & f & "': No such file or directory" & vbLf
                        End If
                    Next
                    Return ""
                Case "mkdir"
                    For Each f In files
                        If Directory.Exists(L(f)) AndAlso Not args.Contains("-p") Then ok = False : Return "mkdir: can't create directory '" & f & "': File exists" & vbLf
                        ' CreateDirectory builds missing parents even without -p, where mkdir
                        ' without -p fails on a missing parent.
                        Directory.CreateDirectory(L(f))
                    Next
                    Return ""
                Case "touch"
                    For Each f In files
                        If File.Exists(L(f)) Then File.SetLastWriteTime(L(f), Now) Else File.WriteAllBytes(L(f), {})
                    Next
                    Return ""
                Case "chmod"
                    ' Only an octal mode is accepted; a symbolic one such as +x fails in
                    ' Convert.ToInt32 and comes back as an error line, where chmod accepts it.
                    Dim mode As Integer = Convert.ToInt32(files(0), 8)
                    For Each f In files.Skip(1)
                        File.SetUnixFileMode(L(f), CType(mode And &HFFF, UnixFileMode))
                    Next
                    Return ""
                Case "md5sum"
                    Dim sb As New StringBuilder
                    For Each f In files
                        If Not File.Exists(L(f)) Then ok = False : sb.Append("md5sum: can't open '" & f & "': No such file or directory" & vbLf) : Continue For
                        sb.Append(Convert.ToHexString(MD5.HashData(File.ReadAllBytes(L(f)))).ToLowerInvariant() & "  " & f & vbLf)
                    Next
                    Return sb.ToString()
                Case "ls"
                    Dim sb As New StringBuilder
                    Dim target As String = L(If(files.FirstOrDefault(), "."))
                    If File.Exists(target) Then Return If(args.Contains("-l"), LongLine(New FileInfo(target)), Path.GetFileName(target)) & vbLf
                    If Not Directory.Exists(target) Then ok = False : Return "ls: " & files(0) & ": No such file or directory" & vbLf
                    ' Names starting with a dot are listed even without -a, unlike ls.
                    For Each e In New DirectoryInfo(target).EnumerateFileSystemInfos().OrderBy(Function(x) x.Name, StringComparer.Ordinal)
                        sb.Append(If(args.Any(Function(a) a.StartsWith("-") AndAlso a.Contains("l")), LongLine(e), e.Name) & vbLf)
                    Next
                    Return sb.ToString()
                Case "df"
                    ' The frame's RAM disk: 64 MB, less what the folder's /tmp holds.
                    Dim used As Long = New DirectoryInfo(Frame.Local("/tmp")).EnumerateFiles("*", SearchOption.AllDirectories).Sum(Function(f) f.Length) \ 1024
                    Return "Filesystem           1K-blocks      Used Available Use% Mounted on" & vbLf &
                        String.Format("{0,-20} {1,9} {2,9} {3,9} {4,3}% {5}", "tmpfs", 65536, used, 65536 - used, used * 100 \ 65536, "/tmp") & vbLf
                Case "ps"
                    Dim sb As New StringBuilder("  PID USER       VSZ STAT COMMAND" & vbLf)
                    Dim procs As New List(Of String) From {"init", "/sbin/syslogd", "/usr/sbin/telnetd", "/usr/sbin/ftpd"}
                    If ServicesRunning Then procs.AddRange({"/usr/bin/menu2", "/usr/bin/snmpd", "/usr/bin/emp_server", "/usr/bin/smsd"})
                    procs.Add("ps")
                    For k As Integer = 0 To procs.Count - 1
                        sb.Append(String.Format("{0,5} {1,-8} {2,5} {3,-4} {4}", k + 1, "root", 500 + k * 40, If(k = procs.Count - 1, "R", "S"), procs(k)) & vbLf)
                    Next
                    Return sb.ToString()
                Case "date"
                    ' Local time is printed under a fixed UTC label, whereas date prints the zone
                    ' of the time it shows.
                    Return Now.ToString("ddd MMM d HH:mm:ss UTC yyyy", CultureInfo.InvariantCulture) & vbLf
                Case "uptime"
                    Return Now.ToString("HH:mm:ss") & " up " & CInt((Now - Frame.Started).TotalMinutes) & " min" & vbLf
                ' kill and umount ignore their arguments and succeed, and mount only creates its
                ' target folder, unlike the real tools.
                Case "sync", "true", "wdoff", "mount", "umount", "kill"
                    If name = "mount" AndAlso files.Count >= 2 Then Directory.CreateDirectory(L(files.Last()))
                    Return ""
                Case "killall"
                    If files.Contains("menu2") AndAlso ServicesRunning Then ServicesRunning = False : Return ""
                    Return "killall: " & String.Join(" ", files) & ": no process killed" & vbLf
                Case "ks"
                    ' Stops the frame's services (menu, SNMP, EMP) until the next reboot.
                    ServicesRunning = False
                    Return "Stopping services... done" & vbLf
                Case "reset_all"
                    Return "Resetting all slots... done" & vbLf
                Case "reboot"
                    Closing = True
                    ServicesRunning = True
                    Frame.Reboot()
                    Return "The system is going down NOW!" & vbLf
                Case "read_log"
                    Dim f As String = Frame.Local("/user_flash/log/log.txt")
                    Dim lines() As String = If(File.Exists(f), File.ReadAllLines(f).Where(Function(x) x.Length > 0).ToArray(), New String() {})
                    ' Each event is numbered from the count down to 1; the first number is the event count.
                    If lines.Length = 0 Then Return "[0]" & vbLf
                    Return String.Concat(lines.Select(Function(x, k) "[" & (lines.Length - k) & "]" & vbTab & x & vbLf))
                Case "read_slot"
                    Dim slot As Integer = CInt(files(0))
                    Dim f As String = Frame.Local("/tmp/user_ram/menu/Current/slot" & slot & ".txt")
                    If Not File.Exists(f) Then Return "slot " & slot & ": empty" & vbLf & "end" & vbLf
                    Return "slot " & slot & ": " & File.ReadLines(f).First().Replace(vbTab, " ") & vbLf & "end" & vbLf
                Case "read_dsp_flash"
                    ' read_dsp_flash -f <file> <slot>: copies the DSP's key table (8 KB at 0xFF8000 of /dev/qspi_slot<N>_0) into the file.
                    Dim target As String = OptionValue(args, "-f")
                    Dim slot As String = files.Last()
                    Dim dev As String = Frame.Local("/dev/qspi_slot" & slot & "_0")
                    If Not File.Exists(dev) OrElse New FileInfo(dev).Length < LutOffset + LutSize Then ok = False : Return "read_dsp_flash: slot " & slot & ": no DSP flash" & vbLf
                    Dim lut(LutSize - 1) As Byte
                    Using fs As FileStream = File.OpenRead(dev)
                        fs.Position = LutOffset
                        fs.ReadExactly(lut, 0, LutSize)
                    End Using
                    File.WriteAllBytes(L(target), lut)
                    Return LutSize & " bytes written to " & target & vbLf
                Case "spiflash"
                    Return SpiFlash(args, ok)
                Case "flashcp"
                    ' flashcp [-v] <file> <mtd device>: the device file becomes a copy of the file.
                    If files.Count < 2 Then ok = False : Return "flashcp: missing operand" & vbLf
                    File.Copy(L(files(0)), L(files(1)), True)
                    Return If(args.Contains("-v"), "Erasing blocks: done" & vbLf & "Writing data: done" & vbLf & "Verifying data: done" & vbLf, "")
                Case "flash_eraseall"
                    Dim dev As String = L(files(0))
                    Dim len As Long = If(File.Exists(dev), New FileInfo(dev).Length, 0)
                    File.WriteAllBytes(dev, Enumerable.Repeat(CByte(&HFF), CInt(len)).ToArray())
                    Return "Erasing " & files(0) & ": done" & vbLf
                Case "dd"
                    Dim kv = args.Where(Function(a) a.Contains("="c)).ToDictionary(Function(a) a.Split("="c)(0), Function(a) a.Substring(a.IndexOf("="c) + 1))
                    Dim bs As Integer = If(kv.ContainsKey("bs"), ParseSize(kv("bs")), 512)
                    Dim count As Integer = If(kv.ContainsKey("count"), CInt(kv("count")), -1)
                    Dim data() As Byte
                    If kv("if") = "/dev/zero" Then data = New Byte(bs * count - 1) {} Else data = File.ReadAllBytes(L(kv("if")))
                    If count >= 0 AndAlso data.Length > bs * count Then Array.Resize(data, bs * count)
                    File.WriteAllBytes(L(kv("of")), data)
                    ' A short last block is left out of the count and partial records always read
                    ' +0, whereas dd counts a partial block as +1 (1000 bytes at bs=512 gives 1+1
                    ' there, 1+0 here).
                    Return (data.Length \ bs) & "+0 records in" & vbLf & (data.Length \ bs) & "+0 records out" & vbLf
                Case "invia_matrice"
                    ' Sends the routing matrix (/user_flash/menu/Current/matrix.txt) to the boards.
                    Dim f As String = Frame.Local("/user_flash/menu/Current/matrix.txt")
                    If Not File.Exists(f) Then ok = False : Return "invia_matrice: matrix.txt not found" & vbLf
                    Frame.Log("Matrix routing applied")
                    Return ""
                Case Else
                    ok = False
                    Return "sh: " & name & ": not found" & vbLf
            End Select
        Catch ex As Exception
            ok = False
            Return name & ": " & ex.Message & vbLf
        End Try
    End Function

    Private Const LutOffset As Integer = &HFF8000, LutSize As Integer = 8192
    ''' <summary>Length of the last spiflash -w per device and offset: -r at that offset reads as much back.</summary>
    Private Shared ReadOnly _Written As New Dictionary(Of String, Long)

    Private Shared Function ParseSize(s As String) As Integer
        If s.EndsWith("k") Then Return CInt(s.TrimEnd("k"c)) * 1024
        If s.EndsWith("M") Then Return CInt(s.TrimEnd("M"c)) * 1024 * 1024
        Return CInt(s)
    End Function

    ''' <summary>spiflash [-o 0xOFS] [-i] (-w file | -r file) device; -v prints the version. A flash device is
    ''' a file: -w writes the file at the offset; -r reads from the offset as many bytes as the last -w there
    ''' wrote, or up to the device's end.</summary>
    Private Function SpiFlash(args As List(Of String), ByRef ok As Boolean) As String
        If args.Count = 0 OrElse args.Contains("-v") Then Return "spiflash version 1.4" & vbLf
        Dim ofs As Long = 0
        Dim o As String = OptionValue(args, "-o")
        If o IsNot Nothing Then ofs = Convert.ToInt64(o.Replace("0x", "").Replace("0X", ""), 16)
        Dim w As String = OptionValue(args, "-w"), r As String = OptionValue(args, "-r")
        Dim dev As String = L(args.Last())
        If w IsNot Nothing Then
            If Not CanWrite Then ok = False : Return "spiflash: Permission denied" & vbLf
            Dim data() As Byte = File.ReadAllBytes(L(w))
            If args.Contains("-i") Then data = data.Select(Function(b) CByte(b Xor &HFF)).ToArray()
            Directory.CreateDirectory(Path.GetDirectoryName(dev))
            Using s As New FileStream(dev, FileMode.OpenOrCreate)
                s.Position = ofs
                s.Write(data, 0, data.Length)
            End Using
            SyncLock _Written
                _Written(dev & "@" & ofs) = data.Length
            End SyncLock
            Return "Done!" & vbLf
        ElseIf r IsNot Nothing Then
            If Not File.Exists(dev) Then ok = False : Return "spiflash: can't open " & args.Last() & vbLf
            Dim len As Long = New FileInfo(dev).Length - ofs
            SyncLock _Written
                If _Written.ContainsKey(dev & "@" & ofs) Then len = Math.Min(len, _Written(dev & "@" & ofs))
            End SyncLock
            Dim buf(CInt(Math.Max(0, len)) - 1) As Byte
            Using fs As FileStream = File.OpenRead(dev)
                fs.Position = ofs
                fs.ReadExactly(buf, 0, buf.Length)
            End Using
            File.WriteAllBytes(L(r), buf)
            Return "Done!" & vbLf
        End If
        ok = False
        Return "usage: spiflash [-o offset] [-i] -w|-r file device" & vbLf
    End Function

    Private Shared Sub CopyDir(src As String, dst As String)
        Directory.CreateDirectory(dst)
        For Each f In Directory.GetFiles(src)
            File.Copy(f, Path.Combine(dst, Path.GetFileName(f)), True)
        Next
        For Each d In Directory.GetDirectories(src)
            CopyDir(d, Path.Combine(dst, Path.GetFileName(d)))
        Next
    End Sub

    ''' <summary>A line of ls -l (also used for FTP LIST).</summary>
    Public Shared Function LongLine(e As FileSystemInfo) As String
        Dim isDir As Boolean = TypeOf e Is DirectoryInfo
        Dim m As Integer = CInt(e.UnixFileMode)
        Dim perm As New StringBuilder(If(isDir, "d", "-"))
        For k As Integer = 8 To 0 Step -1
            perm.Append(If((m And (1 << k)) <> 0, "rwx"(2 - (k Mod 3)), "-"c))
        Next
        Dim size As Long = If(isDir, 4096, DirectCast(e, FileInfo).Length)
        Dim t As Date = e.LastWriteTime
        Dim stamp As String = If(t > Now.AddMonths(-6), t.ToString("MMM dd HH:mm", CultureInfo.InvariantCulture), t.ToString("MMM dd  yyyy", CultureInfo.InvariantCulture))
        Return String.Format("{0} {1,3} {2,-8} {3,-8} {4,8} {5} {6}", perm, 1, "root", "root", size, stamp, e.Name)
    End Function

End Class
