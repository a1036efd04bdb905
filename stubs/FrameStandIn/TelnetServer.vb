' Stands in for a frame's Telnet server: login and password prompts checked against /etc/passwd, then a
' "# " prompt running the frame's shell commands (see Shell.vb). The server echoes what it receives.
Imports System.Net.Sockets
Imports System.Text

Public Module TelnetServer

    Private Const IAC As Byte = 255

    Public Sub Start(port As Integer)
        Program.Listen(port, AddressOf Serve)
    End Sub

    Private Sub Send(s As NetworkStream, text As String)
        Dim b() As Byte = Encoding.UTF8.GetBytes(text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf))
        s.Write(b, 0, b.Length)
    End Sub

    ''' <summary>Reads one line, skipping Telnet negotiation; echoes typed characters when echo is on.
    ''' Returns Nothing when the connection closes; Ctrl-C gives an empty line.</summary>
    Private Function ReadLine(s As NetworkStream, echo As Boolean, ByRef afterCr As Boolean) As String
        Dim line As New List(Of Byte)
        Do
            Dim b As Integer = s.ReadByte()
            If b < 0 Then Return Nothing
            ' CR is followed by LF or NUL in the Telnet protocol: that byte ends nothing.
            If afterCr Then
                afterCr = False
                If b = 10 OrElse b = 0 Then Continue Do
            End If
            If b = IAC Then
                Dim c As Integer = s.ReadByte()
                If c >= 251 AndAlso c <= 254 Then
                    s.ReadByte()
                ElseIf c = 250 Then
                    Dim prev As Integer = 0
                    Do
                        Dim x As Integer = s.ReadByte()
                        If x < 0 OrElse (prev = IAC AndAlso x = 240) Then Exit Do
                        prev = x
                    Loop
                ElseIf c = IAC Then
                    line.Add(IAC)
                End If
                Continue Do
            End If
            If b = 13 OrElse b = 10 Then
                afterCr = b = 13
                If echo Then Send(s, vbCrLf)
                Return Encoding.UTF8.GetString(line.ToArray())
            End If
            If b = 0 Then Continue Do
            If b = 3 Then
                If echo Then Send(s, "^C" & vbCrLf)
                Return ""
            End If
            If b = 8 OrElse b = 127 Then
                If line.Count > 0 Then line.RemoveAt(line.Count - 1) : If echo Then s.Write({8, 32, 8}, 0, 3)
                Continue Do
            End If
            line.Add(CByte(b))
            If echo Then s.WriteByte(CByte(b))
        Loop
    End Function

    Private Sub Serve(c As TcpClient)
        Dim s As NetworkStream = c.GetStream()
        Dim boots As Integer = Frame.Boots
        ' WILL ECHO, WILL SUPPRESS-GO-AHEAD: the server echoes, as the frame's telnetd does.
        s.Write({IAC, 251, 1, IAC, 251, 3}, 0, 6)
        Dim gid As Integer = -1
        Dim afterCr As Boolean
        For attempt As Integer = 1 To 3
            Send(s, vbLf & "frame login: ")
            Dim user As String = ReadLine(s, True, afterCr)
            If user Is Nothing Then Return
            Send(s, "Password: ")
            Dim pw As String = ReadLine(s, False, afterCr)
            If pw Is Nothing Then Return
            Send(s, vbLf)
            gid = Frame.CheckLogin(user.Trim(), pw)
            If gid >= 0 Then Exit For
            Send(s, "Login incorrect" & vbLf)
            Threading.Thread.Sleep(500)
        Next
        If gid < 0 Then Return
        Dim sh As New Shell(gid <> 200)
        Do
            Send(s, "# ")
            Dim line As String = ReadLine(s, True, afterCr)
            If line Is Nothing OrElse Frame.Boots <> boots Then Return
            If line.Trim() = "exit" OrElse line.Trim() = "logout" Then Return
            If line.Trim().Length > 0 Then Send(s, sh.Run(line))
            If sh.Closing Then Return
        Loop
    End Sub

End Module
