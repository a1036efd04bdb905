Imports System.IO.Compression
Imports MyClasses.CommunicationProtocols.EMP

Namespace Global.MyClasses

    Partial Public Class Mainframe

        Private _Emp As EmpClient
        Private _EmpUser As String
        Private _EmpPassword As String

        ''' <summary>
        ''' The EMP session, logged in as the user ValidateUser accepted, or else with the
        ''' credentials the program gave the FTP session.
        ''' </summary>
        Friend ReadOnly Property Emp As EmpClient
            Get
                If _Emp Is Nothing OrElse _Emp.Host <> _IpAddress OrElse _Emp.Port <> EmpPort Then
                    If _Emp IsNot Nothing Then _Emp.Disconnect()
                    Dim c As Net.NetworkCredential = _Mfr2Compatibility.FTP.PrimarySession.Credentials
                    _Emp = New EmpClient(If(_EmpUser, c.UserName), If(_EmpPassword, c.Password)) With {.Host = _IpAddress, .Port = EmpPort}
                End If
                Return _Emp
            End Get
        End Property

        ''' <summary>Checks a user of an EMP frame; later EMP calls go as that user.</summary>
        Public Sub ValidateUser(ByVal User As String, ByVal Password As String, ByRef IsValid As Boolean, ByRef CanChangePassword As Boolean)
            Dim Client As New EmpClient(User, Password) With {.Host = _IpAddress, .Port = EmpPort}
            Try
                Client.FileExists("/etc/passwd")
            Catch ex As Exception When Not (TypeOf ex Is IO.IOException OrElse TypeOf ex Is Net.Sockets.SocketException OrElse TypeOf ex Is TimeoutException)
                Client.Disconnect()
                IsValid = False
                CanChangePassword = False
                Exit Sub
            End Try
            IsValid = True
            CanChangePassword = Client.Access = "rw"
            If _Emp IsNot Nothing Then _Emp.Disconnect()
            _Emp = Client
            _EmpUser = User
            _EmpPassword = Password
        End Sub

#Region "Files"
        Public Function DownloadFile(ByVal Path As String) As Byte()
            If UseEmp Then Return Emp.GetFile(Path)
            Return _Mfr2Compatibility.FTP.PrimarySession.DownloadStream(Path, True)
        End Function

        Public Sub DownloadFile(ByVal RemotePath As String, ByVal LocalPath As String)
            IO.File.WriteAllBytes(LocalPath, DownloadFile(RemotePath))
        End Sub

        ''' <summary>Downloads a file and reports its completion to Progress (on Owner's thread when it is a control).</summary>
        Public Function DownloadFile(ByVal Path As String, ByVal Progress As AsyncProgress, ByVal Owner As Object) As Byte()
            Dim Data As Byte() = DownloadFile(Path)
            Report(Progress, Owner)
            Return Data
        End Function

        Public Sub UploadData(ByVal Data As Byte(), ByVal Path As String, ByVal Progress As AsyncProgress)
            If UseEmp Then
                Emp.PutFile(Path, Data)
            Else
                _Mfr2Compatibility.FTP.PrimarySession.UploadStream(Data, Path, True)
            End If
            Report(Progress, Nothing)
        End Sub

        Private Shared Sub Report(ByVal Progress As AsyncProgress, ByVal Owner As Object)
            If Progress Is Nothing Then Exit Sub
            If TypeOf Owner Is Control AndAlso DirectCast(Owner, Control).InvokeRequired Then
                DirectCast(Owner, Control).Invoke(Progress, 100)
            Else
                Progress(100)
            End If
        End Sub

        Public Function FileExists(ByVal Path As String) As Boolean
            If UseEmp Then Return Emp.FileExists(Path)
            Return _Mfr2Compatibility.FTP.PrimarySession.FileExists(Path, True)
        End Function

        Public Sub DeleteFile(ByVal Path As String, ByVal KeepConnected As Boolean)
            If UseEmp Then
                Emp.DeleteFile(Path)
            Else
                _Mfr2Compatibility.FTP.PrimarySession.DeleteFile(Path, KeepConnected)
            End If
        End Sub

        ''' <summary>The names of the entries of a folder.</summary>
        Public Function ListDirectory(ByVal Path As String) As String()
            If UseEmp Then Return Emp.List(Path).Select(Function(i) i.Name).ToArray
            Return _Mfr2Compatibility.FTP.PrimarySession.GetList(Path, True).Select(Function(i) i.Name).ToArray
        End Function

        ''' <summary>Runs a frame shell command (EMP, or the primary Telnet session) and returns its output without the prompt.</summary>
        Public Function SendSystemCommand(ByVal Command As String, ByVal Timeout As Integer, ByVal Progress As AsyncProgress) As String
            Dim Output As String
            If UseEmp Then
                Output = Emp.Exec(Command, Math.Max(Timeout, 1000))
            Else
                Dim Session As Compatibility.TelnetSession = _Mfr2Compatibility.Telnet.PrimarySession
                If Not Session.Connected Then
                    Dim c As Net.NetworkCredential = _Mfr2Compatibility.FTP.PrimarySession.Credentials
                    Session.Connect(c.UserName, c.Password)
                End If
                Output = Session.Write(Command, Timeout)
                Dim LastLf As Integer = Output.LastIndexOf(vbLf)
                Output = If(LastLf = -1, "", Output.Substring(0, LastLf + 1))
            End If
            Report(Progress, Nothing)
            Return Output
        End Function
#End Region

#Region "Backup, restore, update (EMP)"
        ''' <summary>The folders a backup of an EMP frame holds.</summary>
        Private Shared ReadOnly BackupFolders As String() = {"/user_flash", "/etc"}

        ''' <summary>Saves the frame's backup folders in a zip file.</summary>
        Public Sub Backup(ByVal FilePath As String)
            Using Archive As ZipArchive = ZipFile.Open(FilePath, ZipArchiveMode.Create)
                For Each Folder As String In BackupFolders
                    AddFolder(Archive, Folder)
                Next
            End Using
        End Sub

        Private Sub AddFolder(ByVal Archive As ZipArchive, ByVal Folder As String)
            For Each Item As EmpListItem In Emp.List(Folder)
                Dim Path As String = Folder & "/" & Item.Name
                If Item.IsDirectory Then
                    AddFolder(Archive, Path)
                Else
                    Dim Data As Byte() = Emp.GetFile(Path)
                    Using s As IO.Stream = Archive.CreateEntry(Path.TrimStart("/"c)).Open
                        s.Write(Data, 0, Data.Length)
                    End Using
                End If
            Next
        End Sub

        ''' <summary>
        ''' Writes back every file of a backup, then reboots the frame. A menu file keeps the frame's
        ''' network settings and read-only values, so a restore doesn't change the frame's address.
        ''' </summary>
        Public Sub Restore(ByVal FilePath As String)
            UploadArchive(FilePath, Nothing, True)
            Emp.Exec("reboot")
        End Sub

        Private Function KeepFrameValues(ByVal Path As String, ByVal Data As Byte()) As Byte()
            If Not Text.Encoding.UTF8.GetString(Data).StartsWith("BOARD") OrElse Not Emp.FileExists(Path) Then Return Data
            Dim Restored As New TextFile(Data), Current As New TextFile(Emp.GetFile(Path))
            For Each v As TextFile.TextFileVariable In Restored.Variables
                Dim i As Integer = Current.Variables.IndexOf(v.Name)
                If i <> -1 AndAlso (v.Name = "IP address" OrElse v.Name = "IP netmask" OrElse v.Name = "GW address" OrElse v.IsReadOnly) Then v.CurrentValue = Current.Variables.Item(i).CurrentValue
            Next
            Return Restored.GetBytes
        End Function

        ''' <summary>Writes each file of a zip archive to its path on the frame.</summary>
        Private Sub UploadArchive(ByVal FilePath As String, ByVal Progress As Action(Of Integer, String), Optional ByVal KeepAddress As Boolean = False)
            Using Archive As ZipArchive = ZipFile.OpenRead(FilePath)
                Dim Files As ZipArchiveEntry() = Archive.Entries.Where(Function(e) e.Name.Length > 0).ToArray
                For i As Integer = 0 To Files.Length - 1
                    If Progress IsNot Nothing Then Progress(i * 100 \ Files.Length, Files(i).FullName)
                    Using s As IO.Stream = Files(i).Open, m As New IO.MemoryStream
                        s.CopyTo(m)
                        Dim Data As Byte() = m.ToArray
                        If KeepAddress AndAlso Files(i).FullName.StartsWith("user_flash/menu/") AndAlso Files(i).Name.EndsWith(".txt") Then Data = KeepFrameValues("/" & Files(i).FullName, Data)
                        Emp.PutFile("/" & Files(i).FullName, Data)
                    End Using
                Next
            End Using
        End Sub

        ''' <summary>
        ''' Updates an EMP frame from a package (a zip of the files to write, each at its path on
        ''' the frame), then reboots it. Runs on a worker; Callback goes through Owner's thread
        ''' with State. A Percentage of -1 reports an error, 100 the end.
        ''' </summary>
        Public Sub UpdateAsync(ByVal PackagePath As String, ByVal Callback As UpdateProgress, ByVal Owner As Control, ByVal State As Object)
            Dim Notify = Sub(p As Integer, ip As Integer, t As String, m As String) Owner.Invoke(Callback, p, ip, t, m, State)
            Dim Worker As New Threading.Thread(
                Sub()
                    Try
                        Notify(0, -1, "Extracting package ...", IO.Path.GetFileName(PackagePath))
                        UploadArchive(PackagePath, Sub(p, f) Notify(p * 90 \ 100, p, "Uploading files ...", f))
                        Notify(90, -2, "Rebooting ...", "")
                        Emp.Exec("reboot")
                        Notify(100, -2, "Update complete.", "")
                    Catch ex As Exception
                        Notify(-1, -2, "", ex.Message)
                    End Try
                End Sub) With {.IsBackground = True}
            Worker.Start()
        End Sub
#End Region

    End Class

End Namespace
