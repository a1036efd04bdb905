''' <summary>
''' Looks for a newer version of the program on the update FTP server and downloads its setup.
''' The server holds one folder per version, named major.minor.build (e.g. "4.6.2"), with the
''' setup files in it. The server's address and port come from the settings UpdateFtpHost and
''' UpdateFtpPort.
''' </summary>
Module Downloader

    Public Username As String
    Public Password As String

    Private _ConnectionAvailable As Boolean
    Private _NewVersionName As String
    Private _SetupFilePath As String
    Private _SuccessfullyDownloaded As Boolean

    ''' <summary>The update server's address: always the UpdateFtpHost setting (a value set here is not used).</summary>
    Public Property FtpAddress As String
        Get
            Return My.Settings.UpdateFtpHost
        End Get
        Set(value As String)
        End Set
    End Property

    ''' <summary>The update server's port: always the UpdateFtpPort setting (a value set here is not used).</summary>
    Public Property FtpPort As Integer
        Get
            Return My.Settings.UpdateFtpPort
        End Get
        Set(value As Integer)
        End Set
    End Property

    Private Function Connect() As FluentFTP.FtpClient
        Dim client As New FluentFTP.FtpClient(FtpAddress, Username, Password, FtpPort)
        client.Config.ConnectTimeout = 10000
        client.Connect()
        Return client
    End Function

    ''' <summary>
    ''' Asks the server for a version above currentVersion ("major.minor.build"). Afterwards
    ''' ConnectionAvailable tells whether the server answered, NewVersionLocalized whether it has
    ''' a newer version, and NewVersionName which (the highest).
    ''' </summary>
    Public Sub SearchNewVersion(ByVal currentVersion As String, ByVal installFolder As String)
        _ConnectionAvailable = False
        _NewVersionName = Nothing
        Try
            Using client = Connect()
                _ConnectionAvailable = True
                Dim best As New MyClasses.FirmwareRevision(currentVersion)
                For Each item In client.GetListing("/")
                    If item.Type <> FluentFTP.FtpObjectType.Directory Then Continue For
                    Dim rev As New MyClasses.FirmwareRevision(item.Name)
                    If Not rev.IsEmpty AndAlso rev.IsGreaterThen(best) Then
                        best = rev
                        _NewVersionName = item.Name
                    End If
                Next
            End Using
        Catch ex As Exception
            Trace.WriteLine("Update search: " & ex.Message)
        End Try
    End Sub

    Public ReadOnly Property ConnectionAvailable As Boolean
        Get
            Return _ConnectionAvailable
        End Get
    End Property

    Public ReadOnly Property NewVersionLocalized As Boolean
        Get
            Return _NewVersionName IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property NewVersionName As String
        Get
            Return _NewVersionName
        End Get
    End Property

    ''' <summary>
    ''' Downloads the new version's folder into the Update folder of the program's data folder;
    ''' SetupFilePath is then its setup (Setup.exe, or else the first .exe or .msi).
    ''' </summary>
    Public Sub Download()
        _SuccessfullyDownloaded = False
        _SetupFilePath = Nothing
        If _NewVersionName Is Nothing Then Return
        Dim folder As String = IO.Path.Combine(GetAppDataFolder(), "Update", _NewVersionName)
        Try
            Using client = Connect()
                client.DownloadDirectory(folder, "/" & _NewVersionName, FluentFTP.FtpFolderSyncMode.Update, FluentFTP.FtpLocalExists.Overwrite)
            End Using
            Dim files = IO.Directory.GetFiles(folder)
            _SetupFilePath = files.FirstOrDefault(Function(f) IO.Path.GetFileName(f).Equals("Setup.exe", StringComparison.OrdinalIgnoreCase))
            If _SetupFilePath Is Nothing Then _SetupFilePath = files.FirstOrDefault(Function(f) f.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) OrElse f.EndsWith(".msi", StringComparison.OrdinalIgnoreCase))
            _SuccessfullyDownloaded = _SetupFilePath IsNot Nothing
        Catch ex As Exception
            MsgBox("Error downloading the update: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public ReadOnly Property SuccessfullyDonwloaded As Boolean
        Get
            Return _SuccessfullyDownloaded
        End Get
    End Property

    Public ReadOnly Property SetupFilePath As String
        Get
            Return _SetupFilePath
        End Get
    End Property

End Module
