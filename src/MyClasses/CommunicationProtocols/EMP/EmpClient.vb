Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Namespace Global.MyClasses.CommunicationProtocols.EMP

    ''' <summary>One entry of an EMP LIST reply.</summary>
    Public Class EmpListItem
        Public Property IsDirectory As Boolean
        Public Property Name As String
        Public Property Size As Long
    End Class

    ''' <summary>
    ''' Client of the new-generation frames' EMP protocol (TCP, default port 8888). A request is one
    ''' UTF-8 line "VERB&lt;TAB&gt;arg..." ending in LF (PUT is followed by its bytes); the reply is
    ''' "OK&lt;TAB&gt;N" LF and N payload bytes, or "ERR&lt;TAB&gt;message" LF, which throws.
    ''' The connection stays open between calls. With Secured it logs in (LOGIN) before the first
    ''' verb other than HELLO.
    ''' </summary>
    Public Class EmpClient

        ''' <summary>ms allowed for connecting and for each reply, unless the call names its own.</summary>
        Private Const DefaultTimeout As Integer = 15000
        Private ReadOnly _User As String
        Private ReadOnly _Password As String
        Private ReadOnly _Lock As New Object
        Private _Tcp As TcpClient
        Private _Stream As NetworkStream
        Private _LoggedIn As Boolean

        Public Property Host As String
        Public Property Port As Integer = 8888
        Public Property Secured As Boolean = True
        ''' <summary>"rw" or "ro", as the login answered.</summary>
        Public ReadOnly Property Access As String = ""
        ''' <summary>The frame's software revision, as HELLO answered.</summary>
        Public ReadOnly Property Revision As String = ""

        Sub New(ByVal user As String, ByVal password As String)
            _User = user
            _Password = password
        End Sub

#Region "Verbs"
        ''' <summary>HELLO: True when the frame answers within timeout ms.</summary>
        Public Function AreYouThere(ByVal timeout As Integer) As Boolean
            Try
                _Revision = Encoding.UTF8.GetString(Request("HELLO", {}, Nothing, timeout))
                Return True
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is TimeoutException
                Return False
            End Try
        End Function

        Public Function List(ByVal directory As String) As EmpListItem()
            Dim items As New List(Of EmpListItem)
            For Each line As String In Lines(Request("LIST", {directory}))
                Dim f() As String = line.Split(vbTab)
                If f.Length >= 3 Then items.Add(New EmpListItem With {.IsDirectory = f(0) = "d", .Name = f(1), .Size = Val(f(2))})
            Next
            Return items.ToArray
        End Function

        Public Function GetFile(ByVal path As String) As Byte()
            Return Request("GET", {path})
        End Function

        ''' <summary>Writes the file, making its folders.</summary>
        Public Sub PutFile(ByVal path As String, ByVal data() As Byte)
            Request("PUT", {path, data.Length.ToString}, data)
        End Sub

        Public Sub DeleteFile(ByVal path As String)
            Request("DEL", {path})
        End Sub

        Public Function FileExists(ByVal path As String) As Boolean
            Return Encoding.UTF8.GetString(Request("EXISTS", {path})) = "1"
        End Function

        ''' <summary>The value text of a menu variable.</summary>
        Public Function GetVariable(ByVal oid As String) As String
            Return Encoding.UTF8.GetString(Request("VGET", {oid}))
        End Function

        Public Sub SetVariable(ByVal oid As String, ByVal value As String)
            Request("VSET", {oid, value})
        End Sub

        ''' <summary>Runs a frame shell command and returns its output.</summary>
        Public Function Exec(ByVal command As String, Optional ByVal timeout As Integer = 60000) As String
            Return Encoding.UTF8.GetString(Request("EXEC", {command}, Nothing, timeout))
        End Function

        ''' <summary>One line per alarmed variable: location, TAB, variable name, TAB, value.</summary>
        Public Function GetAlarms() As String()
            Return Lines(Request("ALARMS", {}))
        End Function

        Private Shared Function Lines(ByVal payload() As Byte) As String()
            Return Encoding.UTF8.GetString(payload).Replace(vbCr, "").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Function
#End Region

#Region "Connection"
        Public Sub Disconnect()
            SyncLock _Lock
                If _Tcp IsNot Nothing Then _Tcp.Close()
                _Tcp = Nothing
                _Stream = Nothing
                _LoggedIn = False
            End SyncLock
        End Sub

        ''' <summary>Sends one request and returns the payload of its OK reply.</summary>
        Private Function Request(ByVal verb As String, ByVal args() As String, Optional ByVal payload() As Byte = Nothing, Optional ByVal timeout As Integer = 0) As Byte()
            If args.Any(Function(a) a Is Nothing OrElse a.IndexOfAny({ChrW(9), ChrW(10), ChrW(13)}) >= 0) Then
                Throw New ArgumentException("An EMP argument of " & verb & " is missing or holds a TAB or line break.")
            End If
            If timeout <= 0 Then timeout = DefaultTimeout
            SyncLock _Lock
                Try
                    If _Tcp Is Nothing Then
                        _Tcp = New TcpClient
                        If Not _Tcp.ConnectAsync(Host, Port).Wait(timeout) Then Throw New TimeoutException("Timeout connecting to " & Host & ":" & Port & ".")
                        _Stream = _Tcp.GetStream
                    End If
                    If Secured AndAlso Not _LoggedIn AndAlso verb <> "HELLO" AndAlso verb <> "LOGIN" Then
                        _Access = Encoding.UTF8.GetString(Exchange("LOGIN", {_User, _Password}, Nothing, timeout))
                        _LoggedIn = True
                    End If
                    Return Exchange(verb, args, payload, timeout)
                Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is TimeoutException OrElse TypeOf ex Is AggregateException
                    Disconnect()
                    If TypeOf ex Is AggregateException Then Throw ex.InnerException
                    Throw
                End Try
            End SyncLock
        End Function

        Private Function Exchange(ByVal verb As String, ByVal args() As String, ByVal payload() As Byte, ByVal timeout As Integer) As Byte()
            _Tcp.ReceiveTimeout = timeout
            Dim line() As Byte = Encoding.UTF8.GetBytes(String.Join(vbTab, {verb}.Concat(args)) & vbLf)
            _Stream.Write(line, 0, line.Length)
            If payload IsNot Nothing Then _Stream.Write(payload, 0, payload.Length)

            Dim head As New List(Of Byte)
            Do
                Dim b As Integer = _Stream.ReadByte
                If b < 0 Then Throw New IOException("EMP connection closed by " & Host & ".")
                If b = 10 Then Exit Do
                head.Add(CByte(b))
            Loop
            Dim reply() As String = Encoding.UTF8.GetString(head.ToArray).TrimEnd(ChrW(13)).Split({vbTab}, 2, StringSplitOptions.None)
            If reply(0) = "ERR" Then Throw New Exception(If(reply.Length > 1, reply(1), verb & " refused."))
            If reply(0) <> "OK" OrElse reply.Length < 2 Then Throw New IOException("Bad EMP reply from " & Host & ".")

            Dim data(CInt(reply(1)) - 1) As Byte
            Dim got As Integer = 0
            Do While got < data.Length
                Dim n As Integer = _Stream.Read(data, got, data.Length - got)
                If n = 0 Then Throw New IOException("EMP connection closed by " & Host & ".")
                got += n
            Loop
            Return data
        End Function
#End Region

    End Class

End Namespace
