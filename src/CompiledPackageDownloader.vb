Imports System.ComponentModel
Imports System.IO

Namespace CompiledPackageDownloader

    ''' <summary>
    ''' Fetches the latest compiled firmware package from the package FTP server into the program's
    ''' "FW Updates" folder, in the background. The server holds one folder per package, named by
    ''' its number (the highest is the latest); the package lands in "FW Updates\&lt;number&gt;" with
    ''' a CreationDate file. The server's address and port come from the settings PackageFtpHost and
    ''' PackageFtpPort. The events are raised on the thread that called Start.
    ''' </summary>
    Public Class CompiledPackageDownloader

        ''' <summary>0 while connecting, then the percentage downloaded.</summary>
        Public Event DownloadingStateChanged(ByVal ProgressPercentage As Integer)
        ''' <summary>The work ended: the package folder (Nothing on failure) and its creation date.</summary>
        Public Event Done(ByVal PackageFolderPath As String, ByVal CreationDate As Date)

        Public Username As String
        Public Password As String

        Private WithEvents _Worker As New BackgroundWorker With {.WorkerReportsProgress = True}
        Private _State As String = ""
        Private _PrimaryErrorMessage As String = ""
        Private _SecondaryErrorMessage As String = ""

        ''' <summary>The package server's address: always the PackageFtpHost setting (a value set here is not used).</summary>
        Public Property Host As String
            Get
                Return My.Settings.PackageFtpHost
            End Get
            Set(value As String)
            End Set
        End Property

        ''' <summary>The package server's port: always the PackageFtpPort setting (a value set here is not used).</summary>
        Public Property Port As Integer
            Get
                Return My.Settings.PackageFtpPort
            End Get
            Set(value As Integer)
            End Set
        End Property

        ''' <summary>False while a download runs.</summary>
        Public ReadOnly Property WorkCompleted As Boolean
            Get
                Return Not _Worker.IsBusy
            End Get
        End Property

        ''' <summary>What the downloader is doing, as shown to the user.</summary>
        Public ReadOnly Property State As String
            Get
                Return _State
            End Get
        End Property

        Public ReadOnly Property PrimaryErrorMessage As String
            Get
                Return _PrimaryErrorMessage
            End Get
        End Property

        Public ReadOnly Property SecondaryErrorMessage As String
            Get
                Return _SecondaryErrorMessage
            End Get
        End Property

        ''' <summary>Starts looking for a newer package (nothing happens while a download runs).</summary>
        Public Sub Start()
            If _Worker.IsBusy Then Return
            _PrimaryErrorMessage = ""
            _SecondaryErrorMessage = ""
            _State = "Connecting to server"
            _Worker.RunWorkerAsync()
        End Sub

        Private Sub _Worker_DoWork(sender As Object, e As DoWorkEventArgs) Handles _Worker.DoWork
            _Worker.ReportProgress(0)
            Dim packages As String = Path.Combine(GetAppDataFolder(), "FW Updates")
            Using client As New FluentFTP.FtpClient(Host, Username, Password, Port)
                client.Config.ConnectTimeout = 10000
                client.Connect()
                Dim latest As Integer = 0
                For Each item In client.GetListing("/")
                    Dim n As Integer
                    If item.Type = FluentFTP.FtpObjectType.Directory AndAlso Integer.TryParse(item.Name, n) AndAlso n > latest Then latest = n
                Next
                If latest = 0 Then Throw New Exception("The server holds no package.")
                Dim target As String = Path.Combine(packages, latest.ToString)
                If Not File.Exists(Path.Combine(target, "CreationDate")) Then
                    ' The package goes to a side folder first, so a broken download is never taken for a package.
                    Dim partFolder As String = target & ".part"
                    Dim files = client.GetListing("/" & latest, FluentFTP.FtpListOption.Recursive).Where(Function(i) i.Type = FluentFTP.FtpObjectType.File).ToArray
                    Dim total As Long = Math.Max(1, files.Sum(Function(i) Math.Max(0L, i.Size)))
                    Dim done As Long = 0
                    For Each item In files
                        Dim local As String = Path.Combine(partFolder, item.FullName.Substring(("/" & latest).Length).TrimStart("/"c).Replace("/"c, Path.DirectorySeparatorChar))
                        Dim before As Long = done
                        client.DownloadFile(local, item.FullName, FluentFTP.FtpLocalExists.Overwrite, FluentFTP.FtpVerify.None,
                                            Sub(p) _Worker.ReportProgress(CInt(Math.Max(1, Math.Min(100, 100 * (before + p.TransferredBytes) / total)))))
                        done += Math.Max(0L, item.Size)
                    Next
                    If Not File.Exists(Path.Combine(partFolder, "CreationDate")) Then
                        File.WriteAllText(Path.Combine(partFolder, "CreationDate"), Date.Now.ToString(New Globalization.CultureInfo("it-IT")))
                    End If
                    If Directory.Exists(target) Then Directory.Delete(target, True)
                    Directory.Move(partFolder, target)
                End If
                e.Result = target
            End Using
        End Sub

        Private Sub _Worker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles _Worker.ProgressChanged
            _State = If(e.ProgressPercentage = 0, "Connecting to server", "Downloading data (" & e.ProgressPercentage & "%)")
            RaiseEvent DownloadingStateChanged(e.ProgressPercentage)
        End Sub

        Private Sub _Worker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _Worker.RunWorkerCompleted
            If e.Error IsNot Nothing Then
                _PrimaryErrorMessage = "Firmware package download failed."
                _SecondaryErrorMessage = e.Error.Message
                _State = _PrimaryErrorMessage
                RaiseEvent Done(Nothing, Date.MinValue)
                Return
            End If
            Dim folder As String = CStr(e.Result)
            Dim created As Date
            If Not Date.TryParse(File.ReadAllText(Path.Combine(folder, "CreationDate")), New Globalization.CultureInfo("it-IT"), Globalization.DateTimeStyles.None, created) Then
                created = Directory.GetCreationTime(folder)
            End If
            _State = "Package up to date"
            RaiseEvent Done(folder, created)
        End Sub

    End Class

End Namespace
