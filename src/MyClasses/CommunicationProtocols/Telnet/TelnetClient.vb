Imports System.Net.Sockets
Imports System.Text

' Declared as the global Telnet namespace, where the files' "Imports Telnet" finds it.
Namespace Global.Telnet

    ''' <summary>
    ''' A Telnet shell session: logs in, sends commands and collects their output up to the shell
    ''' prompt. Option negotiations are refused (the session stays a plain NVT). The output of a
    ''' command leaves out the echoed command line and ends with the prompt, lines end in LF.
    ''' </summary>
    Public Class TelnetClient

        ''' <summary>ms allowed for each step of the login.</summary>
        Private Const LoginTimeout As Integer = 10000
        Private _Tcp As TcpClient
        Private _Stream As NetworkStream
        Private ReadOnly _Pending As New StringBuilder
        Private _Decoder As Decoder
        Private _IacState As Integer
        Private _IacVerb As Byte
        Private _AsyncRaw As String = ""
        Private _HotIndex As Integer

        Public Property Host As String
        Public Property Port As UShort = 23

        Public Property AsyncComplete As Boolean
        Public Property AsyncErrorMessage As String = ""
        ''' <summary>While WriteAsync runs: the text received so far; when complete: the command's output as Write returns it.</summary>
        Public Property AsyncResponse As String = ""

        Sub New()
        End Sub

        Sub New(ByVal host As String, Optional ByVal port As UShort = 23)
            Me.Host = host
            Me.Port = port
        End Sub

        Public ReadOnly Property Connected As Boolean
            Get
                ' A session the frame closed (e.g. on a reboot) shows its end only after the output it left, which is taken in first.
                Try
                    Do While _Tcp IsNot Nothing AndAlso Receive(0)
                    Loop
                Catch
                    Disconnect()
                End Try
                Return _Tcp IsNot Nothing AndAlso _Tcp.Connected
            End Get
        End Property

        ''' <summary>Bytes received and not read yet.</summary>
        Public ReadOnly Property AvailableBytes As Integer
            Get
                If Not Connected Then Return _Pending.Length
                Return _Pending.Length + _Tcp.Available
            End Get
        End Property

        ''' <summary>The part of the WriteAsync output not returned by an earlier call.</summary>
        Public ReadOnly Property AsyncHotResponse As String
            Get
                Dim raw As String = _AsyncRaw
                If _HotIndex >= raw.Length Then Return ""
                Dim s As String = raw.Substring(_HotIndex)
                _HotIndex = raw.Length
                Return s
            End Get
        End Property

#Region "Session"
        ''' <summary>Opens the connection and logs in; throws on a refused login or a timeout.</summary>
        Public Sub Connect(ByVal user As String, ByVal password As String)
            Disconnect()
            _Tcp = New TcpClient
            If Not _Tcp.ConnectAsync(Host, Port).Wait(LoginTimeout) Then
                Disconnect()
                Throw New TimeoutException("Timeout connecting to " & Host & ":" & Port & ".")
            End If
            _Stream = _Tcp.GetStream
            _Decoder = Encoding.UTF8.GetDecoder
            _IacState = 0
            Try
                Dim text As String = ReadUntil(Function(s) EndsWithWord(s, "login:", "username:"), LoginTimeout, "login prompt")
                Send(user & vbCrLf)
                text = ReadUntil(Function(s) EndsWithWord(s, "password:") OrElse IsPrompt(s), LoginTimeout, "password prompt")
                If Not IsPrompt(text) Then
                    Send(password & vbCrLf)
                    text = ReadUntil(Function(s) IsPrompt(s) OrElse EndsWithWord(s, "login:", "username:"), LoginTimeout, "shell prompt")
                End If
                If Not IsPrompt(text) Then Throw New Exception("Login incorrect.")
            Catch
                Disconnect()
                Throw
            End Try
        End Sub

        Public Sub Disconnect()
            If _Tcp IsNot Nothing Then _Tcp.Close()
            _Tcp = Nothing
            _Stream = Nothing
            _Pending.Clear()
        End Sub
#End Region

#Region "Commands"
        ''' <summary>
        ''' Sends a command. With timeout &gt; 0 (ms) waits for the prompt and returns the output
        ''' (a timeout throws an exception whose message holds "Timeout"); with 0 or -1 returns ""
        ''' at once and the output stays for Read.
        ''' </summary>
        Public Function Write(ByVal command As String, ByVal timeout As Integer) As String
            SendCommand(command)
            If timeout <= 0 Then Return ""
            Return Clean(ReadUntil(Function(s) IsPrompt(AfterEcho(s, command)), timeout, "the answer to " & command), command)
        End Function

        ''' <summary>Write on a worker: AsyncComplete, AsyncResponse and AsyncErrorMessage tell the outcome.</summary>
        Public Sub WriteAsync(ByVal command As String, ByVal timeout As Integer)
            AsyncComplete = False
            AsyncErrorMessage = ""
            AsyncResponse = ""
            _AsyncRaw = ""
            _HotIndex = 0
            ' 0 or less: the command is only sent, and the caller reads its answer (Read) as it comes.
            If timeout <= 0 Then
                SendCommand(command)
                Return
            End If
            Task.Run(Sub()
                         Try
                             SendCommand(command)
                             Dim raw As String = ReadUntil(Function(s) IsPrompt(AfterEcho(s, command)), timeout, "the answer to " & command,
                                                           Sub(s)
                                                               _AsyncRaw = s
                                                               AsyncResponse = s
                                                           End Sub)
                             AsyncResponse = Clean(raw, command)
                             AsyncComplete = True
                         Catch ex As Exception
                             AsyncErrorMessage = If(ex.Message, "Telnet error.")
                             AsyncComplete = True
                         End Try
                     End Sub)
        End Sub

        ''' <summary>Returns what has arrived (waiting up to 100 ms for something), or "".</summary>
        Public Function Read() As String
            If _Pending.Length = 0 Then Receive(100)
            If _Pending.Length = 0 Then Return ""
            Dim s As String = _Pending.ToString
            _Pending.Clear()
            Return s
        End Function

        Private Sub SendCommand(ByVal command As String)
            If Not Connected Then Throw New Exception("Telnet session to " & Host & " is not connected.")
            ' Output left from an earlier command would look like this one's prompt.
            _Pending.Clear()
            Do While _Tcp.Available > 0
                Receive(0)
                _Pending.Clear()
            Loop
            ' A lone control character (Ctrl+C) goes without a line end.
            Send(If(command.Length = 1 AndAlso command(0) < " "c, command, command & vbCrLf))
        End Sub

        ''' <summary>The text after the echo of the command, so that a command ending in "#" is not taken for the prompt.</summary>
        Private Shared Function AfterEcho(ByVal text As String, ByVal command As String) As String
            Return If(text.StartsWith(command), text.Substring(command.Length), text)
        End Function

        ''' <summary>Drops the echoed command line and the CRs.</summary>
        Private Shared Function Clean(ByVal raw As String, ByVal command As String) As String
            Dim s As String = raw.Replace(vbCr, "")
            Dim lf As Integer = s.IndexOf(vbLf)
            If lf >= 0 AndAlso s.Substring(0, lf).TrimEnd.EndsWith(command.Trim) Then s = s.Substring(lf + 1)
            Return s
        End Function
#End Region

#Region "Transport"
        Private Shared Function IsPrompt(ByVal text As String) As Boolean
            Dim lastLine As String = text.Substring(text.LastIndexOf(vbLf) + 1).TrimEnd(" "c, vbCr)
            Return lastLine.Length > 0 AndAlso "#$>".Contains(lastLine(lastLine.Length - 1))
        End Function

        Private Shared Function EndsWithWord(ByVal text As String, ByVal ParamArray words() As String) As Boolean
            Dim t As String = text.TrimEnd.ToLowerInvariant
            Return words.Any(Function(w) t.EndsWith(w))
        End Function

        ''' <summary>Collects text until done(text) holds; progress sees the text after each chunk.</summary>
        Private Function ReadUntil(ByVal done As Func(Of String, Boolean), ByVal timeout As Integer, ByVal what As String, Optional ByVal progress As Action(Of String) = Nothing) As String
            Dim limit As Date = Now.AddMilliseconds(timeout)
            Do
                If Not done(_Pending.ToString) Then
                    If Now > limit Then Throw New TimeoutException("Timeout waiting for " & what & " from " & Host & ".")
                    If Receive(100) AndAlso progress IsNot Nothing Then progress(_Pending.ToString)
                    Continue Do
                End If
                Dim s As String = _Pending.ToString
                _Pending.Clear()
                Return s
            Loop
        End Function

        ''' <summary>Reads what the socket holds (waiting up to wait ms) into _Pending; False when nothing came.</summary>
        Private Function Receive(ByVal wait As Integer) As Boolean
            If _Tcp Is Nothing Then Throw New Exception("Telnet session to " & Host & " is closed.")
            If _Tcp.Available = 0 AndAlso Not _Tcp.Client.Poll(wait * 1000, SelectMode.SelectRead) Then Return False
            Dim buffer(4095) As Byte
            Dim n As Integer = _Stream.Read(buffer, 0, buffer.Length)
            If n = 0 Then
                Disconnect()
                Throw New Exception("Telnet connection closed by " & Host & ".")
            End If
            Dim data As New List(Of Byte)
            For i As Integer = 0 To n - 1
                Dim b As Byte = buffer(i)
                Select Case _IacState
                    Case 0 ' data
                        If b = 255 Then _IacState = 1 Else data.Add(b)
                    Case 1 ' after IAC
                        Select Case b
                            Case 255 : data.Add(b) : _IacState = 0
                            Case 251 To 254 : _IacVerb = b : _IacState = 2
                            Case 250 : _IacState = 3
                            Case Else : _IacState = 0
                        End Select
                    Case 2 ' option of WILL/WONT/DO/DONT: refuse what is offered or asked
                        If _IacVerb = 251 Then Send(New Byte() {255, 254, b})
                        If _IacVerb = 253 Then Send(New Byte() {255, 252, b})
                        _IacState = 0
                    Case 3 ' subnegotiation, up to IAC SE
                        If b = 255 Then _IacState = 4
                    Case 4
                        _IacState = If(b = 240, 0, 3)
                End Select
            Next
            Dim chars(_Decoder.GetCharCount(data.ToArray, 0, data.Count) - 1) As Char
            _Decoder.GetChars(data.ToArray, 0, data.Count, chars, 0)
            _Pending.Append(chars)
            Return True
        End Function

        Private Sub Send(ByVal text As String)
            Send(Encoding.UTF8.GetBytes(text))
        End Sub

        Private Sub Send(ByVal bytes() As Byte)
            _Stream.Write(bytes, 0, bytes.Length)
        End Sub
#End Region

    End Class

End Namespace
