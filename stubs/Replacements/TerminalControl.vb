' Stands in for the outside terminal control WalburySoftware.TerminalControl and the connection
' types it takes from Poderosa.ConnectionParam (not served by any registry): a Telnet session to
' Host:Port shown as text, with keyboard input sent to the host and the login answered with UserName
' and Password when the host asks for them.
Imports System.Net.Sockets
Imports System.Text

Namespace Poderosa.ConnectionParam
    Public Enum AuthType
        Password = 0
        KeyboardInteractive = 1
        PublicKey = 2
    End Enum
End Namespace

Namespace WalburySoftware

    Public Enum ConnectionMethod
        Telnet = 0
    End Enum

    Public Class TerminalControl
        Inherits TextBox

        Private Const IAC As Byte = 255, DONT As Byte = 254, DO_ As Byte = 253, WONT As Byte = 252, WILL As Byte = 251, SB As Byte = 250, SE As Byte = 240
        Private Const OPT_ECHO As Byte = 1, OPT_SGA As Byte = 3

        Private _Client As TcpClient
        Private _Stream As NetworkStream
        Private _Screen As New StringBuilder
        Private _Prompt As New StringBuilder
        Private _UserSent As Boolean
        Private _PasswordSent As Boolean

        Public Property Host As String = ""
        Public Property Port As UShort = 23
        Public Property UserName As String = ""
        Public Property Password As String = ""
        ''' <summary>
        ''' This stub stores Method, AuthType and IdentifyFile but never reads them, so Connect
        ''' always opens a plain Telnet session over TCP. The real control can also open SSH
        ''' sessions that use these settings.
        ''' </summary>
        Public Property Method As ConnectionMethod = ConnectionMethod.Telnet
        Public Property AuthType As Poderosa.ConnectionParam.AuthType
        Public Property IdentifyFile As String = ""
        Public Property ActiveBackColor As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
            End Set
        End Property

        Public Sub New()
            Multiline = True
            Me.ReadOnly = True
            ScrollBars = ScrollBars.Vertical
            WordWrap = True
            Font = New Font(FontFamily.GenericMonospace, 9.0!)
            BackColor = SystemColors.Window
        End Sub

        ''' <summary>Opens the session; a failure to connect throws.</summary>
        Public Sub Connect()
            Close()
            _Client = New TcpClient()
            _Client.Connect(Host, Port)
            _Stream = _Client.GetStream()
            _Screen.Clear()
            _Prompt.Clear()
            _UserSent = False
            _PasswordSent = False
            Text = ""
            Dim t As New Threading.Thread(AddressOf ReceiveLoop) With {.IsBackground = True}
            t.Start(_Stream)
        End Sub

        Public Sub Close()
            If _Client IsNot Nothing Then _Client.Close()
            _Client = Nothing
            _Stream = Nothing
        End Sub

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return _Client IsNot Nothing AndAlso _Client.Connected
            End Get
        End Property

        Private Sub ReceiveLoop(ByVal state As Object)
            Dim stream As NetworkStream = CType(state, NetworkStream)
            Dim buf(4095) As Byte
            Try
                Do
                    Dim n As Integer = stream.Read(buf, 0, buf.Length)
                    If n <= 0 Then Exit Do
                    Dim shown As String = Telnet(stream, buf, n)
                    If shown.Length > 0 AndAlso IsHandleCreated Then BeginInvoke(New Action(Of String)(AddressOf Show), shown)
                Loop
            Catch ex As Exception
            End Try
            If IsHandleCreated AndAlso Not IsDisposed Then BeginInvoke(New Action(Of String)(AddressOf Show), vbCrLf & "[Connection closed]" & vbCrLf)
        End Sub

        ''' <summary>
        ''' Answers the Telnet option talk (only echo and suppress-go-ahead from the host are taken) and
        ''' returns the text. The login and password prompts are answered once each.
        ''' </summary>
        Private Function Telnet(ByVal stream As NetworkStream, ByVal buf() As Byte, ByVal n As Integer) As String
            Dim text As New List(Of Byte)
            Dim i As Integer = 0
            While i < n
                If buf(i) = IAC AndAlso i + 1 < n Then
                    Dim cmd As Byte = buf(i + 1)
                    If (cmd = DO_ OrElse cmd = DONT OrElse cmd = WILL OrElse cmd = WONT) AndAlso i + 2 < n Then
                        Dim opt As Byte = buf(i + 2)
                        If cmd = DO_ Then Send(stream, {IAC, WONT, opt})
                        If cmd = WILL Then Send(stream, {IAC, If(opt = OPT_ECHO OrElse opt = OPT_SGA, DO_, DONT), opt})
                        i += 3
                    ElseIf cmd = SB Then
                        While i < n AndAlso Not (buf(i) = IAC AndAlso i + 1 < n AndAlso buf(i + 1) = SE)
                            i += 1
                        End While
                        i += 2
                    ElseIf cmd = IAC Then
                        text.Add(IAC)
                        i += 2
                    Else
                        i += 2
                    End If
                Else
                    text.Add(buf(i))
                    i += 1
                End If
            End While
            Dim s As String = Encoding.UTF8.GetString(text.ToArray())
            _Prompt.Append(s)
            Dim prompt As String = _Prompt.ToString().TrimEnd().ToLowerInvariant()
            If Not _UserSent AndAlso UserName.Length > 0 AndAlso (prompt.EndsWith("login:") OrElse prompt.EndsWith("username:")) Then
                _UserSent = True
                _Prompt.Clear()
                Send(stream, Encoding.UTF8.GetBytes(UserName & vbCrLf))
            ElseIf Not _PasswordSent AndAlso _UserSent AndAlso prompt.EndsWith("password:") Then
                _PasswordSent = True
                _Prompt.Clear()
                Send(stream, Encoding.UTF8.GetBytes(Password & vbCrLf))
            End If
            If _Prompt.Length > 256 Then _Prompt.Remove(0, _Prompt.Length - 64)
            Return s
        End Function

        ''' <summary>Sends text to the session; throws when the session is closed, so a caller can probe it.</summary>
        Public Sub WriteString(ByVal text As String)
            If _Stream Is Nothing OrElse Not IsConnected Then Throw New InvalidOperationException("The terminal is not connected.")
            Send(_Stream, Encoding.UTF8.GetBytes(text))
        End Sub

        Private Shared Sub Send(ByVal stream As NetworkStream, ByVal data() As Byte)
            SyncLock stream
                stream.Write(data, 0, data.Length)
            End SyncLock
        End Sub

        ''' <summary>Adds received text to the screen: escape sequences are dropped, CR/LF and backspace kept.</summary>
        Private Sub Show(ByVal s As String)
            s = System.Text.RegularExpressions.Regex.Replace(s, "\x1B(\[[0-9;?]*[ -/]*[@-~]|\][^\x07]*\x07|[()][0-9A-Za-z]|[=>])", "")
            For Each c As Char In s
                Select Case c
                    Case ChrW(8)
                        If _Screen.Length > 0 AndAlso _Screen(_Screen.Length - 1) <> vbLf Then _Screen.Length -= 1
                    Case vbCr, ChrW(0), ChrW(7)
                    Case vbLf
                        _Screen.Append(vbCrLf)
                    Case Else
                        _Screen.Append(c)
                End Select
            Next
            If _Screen.Length > 200000 Then _Screen.Remove(0, _Screen.Length - 150000)
            Text = _Screen.ToString()
            SelectionStart = TextLength
            ScrollToCaret()
        End Sub

        ''' <summary>Typed keys go to the host, which echoes what should be shown.</summary>
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            e.Handled = True
            MyBase.OnKeyPress(e)
            If _Stream Is Nothing Then Return
            Dim s As String = If(e.KeyChar = vbCr, vbCrLf, CStr(e.KeyChar))
            Try
                Send(_Stream, Encoding.UTF8.GetBytes(s))
            Catch ex As Exception
            End Try
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            Dim seq As String = Nothing
            Select Case e.KeyCode
                Case Keys.Up : seq = ChrW(27) & "[A"
                Case Keys.Down : seq = ChrW(27) & "[B"
                Case Keys.Right : seq = ChrW(27) & "[C"
                Case Keys.Left : seq = ChrW(27) & "[D"
                Case Keys.Delete : seq = ChrW(127)
            End Select
            If seq IsNot Nothing AndAlso _Stream IsNot Nothing Then
                e.Handled = True
                Try
                    Send(_Stream, Encoding.ASCII.GetBytes(seq))
                Catch ex As Exception
                End Try
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
