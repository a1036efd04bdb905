' Stand-in for the outside terminal program that MiveTro starts as Terminal\putty.exe with
' "-telnet host port", "-telnet host:port/" or "-ssh host port": a window holding a terminal session
' to that host. Telnet goes through the terminal control of the replacements library; for SSH the
' window asks for the login name and password, as the real program does, before it connects.
Imports Renci.SshNet

Public Module Program

    ''' <summary>Splits the arguments into method, host and port (23 for Telnet, 22 for SSH when none is given).</summary>
    Public Function ParseArguments(ByVal args() As String, ByRef ssh As Boolean, ByRef host As String, ByRef port As Integer) As Boolean
        Dim rest As New List(Of String)
        For Each a As String In args
            If a = "-ssh" Then
                ssh = True
            ElseIf a = "-telnet" Then
                ssh = False
            Else
                rest.Add(a.TrimEnd("/"c))
            End If
        Next
        If rest.Count = 0 Then Return False
        host = rest(0)
        port = If(ssh, 22, 23)
        If host.Contains(":") Then
            port = CInt(host.Substring(host.IndexOf(":"c) + 1))
            host = host.Substring(0, host.IndexOf(":"c))
        End If
        If rest.Count > 1 Then port = CInt(rest(1))
        Return True
    End Function

    ''' <summary>
    ''' Started as "...\Terminal\putty.exe" under Mono, the program's base folder is taken from the last
    ''' "/" and misses Terminal, so the libraries beside the program are found here by name.
    ''' </summary>
    <STAThread>
    Public Sub Main(ByVal args() As String)
        Dim folder As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, IO.Path.DirectorySeparatorChar))
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, Function(s, e)
                                                                Dim file As String = IO.Path.Combine(folder, New Reflection.AssemblyName(e.Name).Name & ".dll")
                                                                Return If(IO.File.Exists(file), Reflection.Assembly.LoadFrom(file), Nothing)
                                                            End Function
        Run(args)
    End Sub

    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Private Sub Run(ByVal args() As String)
        Application.EnableVisualStyles()
        Dim ssh As Boolean, host As String = Nothing, port As Integer
        If Not ParseArguments(args, ssh, host, port) Then
            MessageBox.Show("Usage: putty -telnet|-ssh host [port]", "Terminal")
            Return
        End If
        Dim form As New Form With {.Text = host & " - Terminal", .Size = New Size(800, 520)}
        Dim term As New WalburySoftware.TerminalControl With {.Dock = DockStyle.Fill, .Host = host, .Port = CUShort(port)}
        form.Controls.Add(term)
        AddHandler form.Shown, Sub()
                                   Try
                                       If ssh Then
                                           ConnectSsh(form, term, host, port)
                                       Else
                                           term.Connect()
                                       End If
                                   Catch ex As Exception
                                       term.Text = "Unable to open connection to " & host & ":" & port & vbCrLf & ex.Message
                                   End Try
                               End Sub
        Application.Run(form)
    End Sub

    ''' <summary>Opens an SSH shell after asking login and password; keys go to the shell, its output to the window.</summary>
    Private Sub ConnectSsh(ByVal form As Form, ByVal term As TextBox, ByVal host As String, ByVal port As Integer)
        Dim user As String = InputBox("login as:", host)
        If user.Length = 0 Then Return
        Dim password As String = AskPassword(form, user & "@" & host & "'s password:")
        Dim client As New SshClient(host, port, user, password)
        client.Connect()
        Dim shell As ShellStream = client.CreateShellStream("vt100", 80, 24, 800, 600, 4096)
        AddHandler shell.DataReceived, Sub(s, e)
                                           Dim t As String = Text.RegularExpressions.Regex.Replace(Text.Encoding.UTF8.GetString(e.Data), "\x1B\[[0-9;?]*[ -/]*[@-~]", "").Replace(vbCr, "")
                                           term.BeginInvoke(Sub() term.AppendText(t.Replace(vbLf, vbCrLf)))
                                       End Sub
        AddHandler term.KeyPress, Sub(s, e)
                                      shell.Write(If(e.KeyChar = vbCr, vbLf, CStr(e.KeyChar)))
                                      shell.Flush()
                                  End Sub
        AddHandler form.FormClosed, Sub() client.Dispose()
    End Sub

    Private Function AskPassword(ByVal owner As Form, ByVal prompt As String) As String
        Using dlg As New Form With {.Text = prompt, .Size = New Size(320, 110), .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterParent}
            Dim box As New TextBox With {.UseSystemPasswordChar = True, .Location = New Point(10, 10), .Width = 280}
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(215, 40)}
            dlg.Controls.AddRange({box, ok})
            dlg.AcceptButton = ok
            dlg.ShowDialog(owner)
            Return box.Text
        End Using
    End Function

End Module
