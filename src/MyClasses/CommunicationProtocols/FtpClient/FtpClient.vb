Imports System.Net
Imports FluentFTP
Imports FluentFTP.Exceptions

Namespace Global.MyClasses.CommunicationProtocols.FtpClient

    Public Enum FtpFileSystemObjectType
        File = 0
        Directory = 1
        Link = 2
    End Enum

    ''' <summary>AutoPassive: the server picks the data port (UsePassive); SpecifiedPortPassive: the session's fixed DataPort, in active mode.</summary>
    Public Enum FtpDataConnectionType
        AutoPassive = 0
        SpecifiedPortPassive = 1
    End Enum

    <Flags()>
    Public Enum FtpListOption
        None = 0
        Recursive = 1
    End Enum

    ''' <summary>One entry of a listing.</summary>
    Public Class FtpListItem
        Public Property Type As FtpFileSystemObjectType
        Public Property Name As String
        ''' <summary>Absolute path of the entry.</summary>
        Public Property FullName As String
        ''' <summary>The folder holding the entry.</summary>
        Public Property Path As String
        ''' <summary>Nothing unless the entry is a symbolic link.</summary>
        Public Property LinkTarget As String
        ''' <summary>Octal digit (4 read, 2 write, 1 execute), so the three concatenated read like "755".</summary>
        Public Property OwnerPermissions As Integer
        Public Property GroupPermissions As Integer
        Public Property OthersPermissions As Integer
    End Class

    ''' <summary>
    ''' An FTP session to one host on top of FluentFTP. It connects on first use; keepConnected =
    ''' False closes the session after the call. A reply error comes back as an exception whose
    ''' message starts with the server's code in brackets, e.g. "[550] ...". The ...Async calls
    ''' return at once: ProgressPercentage reaches 100 when they are done (and StreamAsync holds a
    ''' download), or AsyncException is set.
    ''' </summary>
    Public Class FtpClient
        Implements IDisposable

        ''' <summary>Connect and read timeout in ms.</summary>
        Private Const Timeout As Integer = 15000
        Private _Client As FluentFTP.FtpClient
        ''' <summary>Host, ports, mode and user the open connection was made with.</summary>
        Private _ConnectedWith As String

        Public Property Host As String
        Public Property ControlPort As UShort = 21
        ''' <summary>Active mode only: the local port the server connects to (0 = any).</summary>
        Public Property DataPort As UShort
        Public Property UsePassive As Boolean = True

        ''' <summary>The same port as ControlPort.</summary>
        Public Property Port As UShort
            Get
                Return ControlPort
            End Get
            Set(value As UShort)
                ControlPort = value
            End Set
        End Property

        ''' <summary>The same choice as UsePassive.</summary>
        Public Property DataConnectionType As FtpDataConnectionType
            Get
                Return If(UsePassive, FtpDataConnectionType.AutoPassive, FtpDataConnectionType.SpecifiedPortPassive)
            End Get
            Set(value As FtpDataConnectionType)
                UsePassive = value = FtpDataConnectionType.AutoPassive
            End Set
        End Property
        ''' <summary>Set by the owner of the session, from the program's device credentials.</summary>
        Public Property Credentials As NetworkCredential = New NetworkCredential()

        Public Property ProgressPercentage As Integer
        Public Property AsyncException As Exception
        Public Property StreamAsync As Byte()

        Sub New()
        End Sub

        Sub New(ByVal host As String)
            Me.Host = host
        End Sub

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return _Client IsNot Nothing AndAlso _Client.IsConnected
            End Get
        End Property

#Region "Session"
        ''' <summary>Connects and logs in, unless a connection made with the same settings is open.</summary>
        Public Sub Connect()
            Dim settings As String = String.Join(vbTab, Host, ControlPort, DataPort, UsePassive, Credentials.UserName, Credentials.Password)
            Try
                If IsConnected AndAlso settings = _ConnectedWith Then Exit Sub
                Disconnect()
                _Client = New FluentFTP.FtpClient(Host, Credentials.UserName, Credentials.Password, ControlPort)
                With _Client.Config
                    .ConnectTimeout = Timeout
                    .ReadTimeout = Timeout
                    .DataConnectionConnectTimeout = Timeout
                    .DataConnectionReadTimeout = Timeout
                    .DataConnectionType = If(UsePassive, FluentFTP.FtpDataConnectionType.AutoPassive, FluentFTP.FtpDataConnectionType.AutoActive)
                    If Not UsePassive AndAlso DataPort <> 0 Then .ActivePorts = {CInt(DataPort)}
                End With
                _Client.Connect()
                _ConnectedWith = settings
            Catch ex As Exception
                Disconnect() ' a refused login leaves no half-open session for the next caller
                Throw WithReplyCode(ex)
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Disconnect()
        End Sub

        Public Sub Disconnect()
            If _Client Is Nothing Then Exit Sub
            Try
                If _Client.IsConnected Then _Client.Disconnect()
            Catch ex As Exception
            End Try
            _Client.Dispose()
            _Client = Nothing
        End Sub

        ''' <summary>Runs one call on the connected session, with the reply code in any error; a call that fails on a kept session the frame dropped (reboot) runs once more on a new one. Calls from several threads (a frame's refresh and a panel) take turns on the one connection.</summary>
        Private Function Run(Of T)(ByVal job As Func(Of FluentFTP.FtpClient, T), ByVal keepConnected As Boolean) As T
            SyncLock Me
                Dim kept As FluentFTP.FtpClient = _Client
                Connect()
                Try
                    Return job(_Client)
                Catch ex As Exception
                    If Not _Client.IsStillConnected(Timeout) Then
                        Dim wasKept As Boolean = _Client Is kept
                        Disconnect()
                        If wasKept Then Return Run(job, keepConnected)
                    End If
                    Throw WithReplyCode(ex)
                Finally
                    If Not keepConnected Then Disconnect()
                End Try
            End SyncLock
        End Function

        ''' <summary>Puts the FTP reply code ("[550] ...") in front of the message of a refused command.</summary>
        Private Shared Function WithReplyCode(ByVal ex As Exception) As Exception
            Dim e As Exception = ex
            Do While e IsNot Nothing
                If TypeOf e Is FtpCommandException Then
                    Return New Exception("[" & DirectCast(e, FtpCommandException).CompletionCode & "] " & e.Message, ex)
                End If
                e = e.InnerException
            Loop
            Return ex
        End Function
#End Region

#Region "Calls"
        Public Function GetList(ByVal path As String, ByVal keepConnected As Boolean) As FtpListItem()
            Return GetList(path, FtpListOption.None, keepConnected)
        End Function

        Public Function GetList(ByVal path As String, ByVal options As FtpListOption, ByVal keepConnected As Boolean) As FtpListItem()
            Dim fluentOptions As FluentFTP.FtpListOption = FluentFTP.FtpListOption.AllFiles Or
                If(options.HasFlag(FtpListOption.Recursive), FluentFTP.FtpListOption.Recursive, FluentFTP.FtpListOption.Auto)
            Return Run(Function(c) c.GetListing(path, fluentOptions).Select(Function(i) ToListItem(i)).ToArray, keepConnected)
        End Function

        Private Shared Function ToListItem(ByVal i As FluentFTP.FtpListItem) As FtpListItem
            Dim slash As Integer = i.FullName.LastIndexOf("/"c)
            Return New FtpListItem With {
                .Type = If(i.Type = FtpObjectType.Directory, FtpFileSystemObjectType.Directory, If(i.Type = FtpObjectType.Link, FtpFileSystemObjectType.Link, FtpFileSystemObjectType.File)),
                .Name = i.Name, .FullName = i.FullName, .Path = If(slash > 0, i.FullName.Substring(0, slash), "/"),
                .LinkTarget = i.LinkTarget,
                .OwnerPermissions = i.OwnerPermissions, .GroupPermissions = i.GroupPermissions, .OthersPermissions = i.OthersPermissions}
        End Function

        Public Function GetNameList(ByVal path As String, ByVal keepConnected As Boolean) As String()
            Return Run(Function(c) c.GetNameListing(path), keepConnected)
        End Function

        Public Sub DownloadFile(ByVal remotePath As String, ByVal localPath As String, ByVal keepConnected As Boolean)
            IO.File.WriteAllBytes(localPath, DownloadStream(remotePath, keepConnected))
        End Sub

        Public Sub UploadFile(ByVal localPath As String, ByVal remotePath As String, ByVal keepConnected As Boolean)
            UploadStream(IO.File.ReadAllBytes(localPath), remotePath, keepConnected)
        End Sub

        Public Function DownloadStream(ByVal remotePath As String, ByVal keepConnected As Boolean) As Byte()
            Return Download(remotePath, Nothing, keepConnected)
        End Function

        Public Sub UploadStream(ByVal data() As Byte, ByVal remotePath As String, ByVal keepConnected As Boolean)
            Upload(data, remotePath, Nothing, keepConnected)
        End Sub

        Private Function Download(ByVal remotePath As String, ByVal progress As Action(Of FtpProgress), ByVal keepConnected As Boolean) As Byte()
            Return Run(Function(c)
                           Dim data() As Byte = Nothing
                           If Not c.DownloadBytes(data, remotePath, 0, progress) Then Throw New Exception("Download of " & remotePath & " failed.")
                           Return data
                       End Function, keepConnected)
        End Function

        Private Sub Upload(ByVal data() As Byte, ByVal remotePath As String, ByVal progress As Action(Of FtpProgress), ByVal keepConnected As Boolean)
            Run(Function(c)
                    If c.UploadBytes(data, remotePath, FtpRemoteExists.Overwrite, False, progress) <> FtpStatus.Success Then Throw New Exception("Upload of " & remotePath & " failed.")
                    Return True
                End Function, keepConnected)
        End Sub

        Public Function FileExists(ByVal remotePath As String, Optional ByVal keepConnected As Boolean = True) As Boolean
            Return Run(Function(c) c.FileExists(remotePath), keepConnected)
        End Function

        Public Sub DeleteFile(ByVal remotePath As String, ByVal keepConnected As Boolean)
            Run(Function(c)
                    c.DeleteFile(remotePath)
                    Return True
                End Function, keepConnected)
        End Sub

        Public Sub MakeDirectory(ByVal remotePath As String, ByVal keepConnected As Boolean)
            Run(Function(c) c.CreateDirectory(remotePath), keepConnected)
        End Sub

        Public Sub RemoveDirectory(ByVal remotePath As String, ByVal keepConnected As Boolean)
            Run(Function(c)
                    c.DeleteDirectory(remotePath)
                    Return True
                End Function, keepConnected)
        End Sub
#End Region

#Region "Async"
        Public Sub DownloadStreamAsync(ByVal remotePath As String)
            StartAsync(Sub(progress) StreamAsync = Download(remotePath, progress, True))
        End Sub

        Public Sub UploadStreamAsync(ByVal data() As Byte, ByVal remotePath As String)
            StartAsync(Sub(progress) Upload(data, remotePath, progress, True))
        End Sub

        Public Sub UploadFileAsync(ByVal localPath As String, ByVal remotePath As String)
            StartAsync(Sub(progress) Upload(IO.File.ReadAllBytes(localPath), remotePath, progress, True))
        End Sub

        ''' <summary>Resets the progress, then runs the transfer on a worker; 100 is set only once it has finished.</summary>
        Private Sub StartAsync(ByVal transfer As Action(Of Action(Of FtpProgress)))
            ProgressPercentage = 0
            AsyncException = Nothing
            Task.Run(Sub()
                         Try
                             transfer(Sub(p) ProgressPercentage = CInt(Math.Max(0, Math.Min(99, p.Progress))))
                             ProgressPercentage = 100
                         Catch ex As Exception
                             AsyncException = ex
                         End Try
                     End Sub)
        End Sub
#End Region

    End Class

End Namespace
