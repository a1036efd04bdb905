' Runs the main form's one-time startup. It first works out whether the machine is on a particular
' domain and whether the program runs from Program Files, then prepares the per-user application
' data folder and configures the update downloader. Command-line modes can end the sequence early:
' "manager" hands off to a running copy, "install" migrates settings, and update or download runs
' relaunch the program and close it. Otherwise it shows the splash screen, loads e-mail alert
' settings, shows the form and runs the login loop against the serialized user list. It then sets
' menus by access type, may start the firmware package download, and opens a project given on the
' command line. Labels such as startup, continuelogin, login, loginok and enddownloadpackage join
' these stages, and bLoaded keeps the sequence from running a second time.
Imports System.ComponentModel
Imports System.IO.Compression
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports MyClasses
Imports MyClasses.EKSecurity
Imports ReadOnlyComboBox

Partial Public Class frmMain
    Inherits Form

#Region "Form Events"

    ''' <summary>
    ''' Any step that calls Close is followed by Exit Sub, so each later step can assume every
    ''' earlier step succeeded.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono raises Load again when a property set later (ShowInTaskbar in Shown) recreates the window.
        If bLoaded Then Exit Sub

        ' Internal needs both a domain join and that exact domain name. It picks the internal FTP
        ' settings and also shows the climate chamber button, the debug menu and the desktop
        ' shortcut copy.
        Dim Info As NetworkInformation = NetworkInformation.LocalComputer
        Internal = Info.Status = NetworkInformation.JoinStatus.Domain AndAlso Info.DomainName = "SYREMEXTEL"
        ' Where there is no Program Files folder (Mono on Linux gives ""), nothing is installed there.
        IsSetupInstallation = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) <> "" AndAlso Application.StartupPath.Contains(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles))
        ' Only setup installations that already have a USERS file get this check, because the
        ' file's rights may block later reads and writes by ordinary users.
        If IsSetupInstallation AndAlso IO.File.Exists(GetAppDataFolder() & "\USERS") Then

            'Patch for access denied

            Dim USERS As New IO.FileInfo(GetAppDataFolder() & "\USERS")
            ' Explicit and inherited rules are both read as SIDs, so each can be compared by value
            ' with the built-in Users SID.
            Dim accessRules = USERS.GetAccessControl().GetAccessRules(True, True, GetType(SecurityIdentifier))
            Dim currentUsersSid = New SecurityIdentifier(WellKnownSidType.BuiltinUsersSid, Nothing)
            Dim patched As Boolean = False
            For Each user As FileSystemAccessRule In accessRules
                ' The masked compare requires every Modify bit. A rule granting only Read and
                ' Write leaves some Modify bits unset and does not count as patched.
                If user.IdentityReference.Value = currentUsersSid.Value And user.AccessControlType = AccessControlType.Allow And (user.FileSystemRights And Security.AccessControl.FileSystemRights.Modify) = Security.AccessControl.FileSystemRights.Modify Then
                    patched = True
                    Exit For
                End If
            Next
            If Not patched Then
                ' WaitForExit blocks the load until the helper finishes, so the USERS file is not
                ' deserialized further down while its rights are still being changed.
                Process.Start(Application.StartupPath & "\OwnerPatch.exe").WaitForExit()
            End If
        End If

        ' The username label stays hidden until a login succeeds at loginok.
        lblUsername.Visible = False

        lblAcq.Text = ""

        ' The rectangle keeps a 3-pixel margin on each side. With Width 1000, ToolStrip.Bottom 25
        ' and SplitContainer1.Top 125, the result is Rectangle(3, 25, 994, 100).
        SummaryRect = New Rectangle(3, ToolStrip.Bottom, Width - 6, SplitContainer1.Top - ToolStrip.Bottom)

        'Reopen the Site Browser view
        ShowSiteBrowser()

        tsbClimChamber.Visible = Internal


        'Reopen last Project
        Try
            ' If the options fail to load, a message is shown and startup continues.
            GetOptions()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

        'Increase user objects quota
        Dim Win32HandleQuota As Integer
        Try
            ' GetValue returns 20000 when the value is absent and Nothing when the key is absent,
            ' and Nothing converts to 0. If it throws, the quota also stays 0, so the write below
            ' is attempted.
            Win32HandleQuota = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion\Windows", "USERProcessHandleQuota", 20000)
        Catch ex As Exception

        End Try
        If Win32HandleQuota < 20000 Then
            Try
                'Admin access required
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion\Windows", "USERProcessHandleQuota", 20000)
                ' UserObjectsLimit changes only when the registry write succeeds. Without
                ' administrator rights the write throws and the old limit is kept.
                UserObjectsLimit = 16000
            Catch ex As Exception
            End Try
        End If

        'Create App Data folder (if not exists in %AppData%\Syremex)
        Try
            ' The access rules are added only when the folder is created here. An existing folder
            ' keeps the rights it already has.
            If IO.Directory.Exists(GetAppDataFolder()) = False Then
                Dim di As IO.DirectoryInfo = IO.Directory.CreateDirectory(GetAppDataFolder)
                ' Folder rights are a Windows matter: elsewhere (Mono) the folder keeps its defaults.
                If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                Dim DirectoryAcl As DirectorySecurity = di.GetAccessControl()
                Dim CurrentUsersSid As New SecurityIdentifier(WellKnownSidType.BuiltinUsersSid, Nothing)
                ' The three Modify rules for Users cover three cases. The first is inherited only
                ' by files, the second only by subfolders, and the third applies to the folder
                ' itself.
                Dim fsaRule As New FileSystemAccessRule(CurrentUsersSid, FileSystemRights.Modify, InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow) 'Create File
                DirectoryAcl.AddAccessRule(fsaRule)
                fsaRule = New FileSystemAccessRule(CurrentUsersSid, FileSystemRights.Modify, InheritanceFlags.ContainerInherit, PropagationFlags.InheritOnly, AccessControlType.Allow) 'Create Sub-Directory
                DirectoryAcl.AddAccessRule(fsaRule)
                fsaRule = New FileSystemAccessRule(CurrentUsersSid, FileSystemRights.Modify, AccessControlType.Allow) 'Create Sub-Directory
                DirectoryAcl.AddAccessRule(fsaRule)
                di.SetAccessControl(DirectoryAcl)
                End If
            End If

            ' Each working subfolder is created on its own. A failure anywhere in this block shows
            ' an error and closes the form, because later steps write into these folders.
            If System.IO.Directory.Exists(GetAppDataFolder() & "\tmp") = False Then
                IO.Directory.CreateDirectory(GetAppDataFolder() & "\tmp")
            End If

            If System.IO.Directory.Exists(GetAppDataFolder() & "\temp") = False Then
                IO.Directory.CreateDirectory(GetAppDataFolder() & "\temp")
            End If

            'Create snmp tmp folder (if not exists in %AppData%\Syremex)
            If IO.Directory.Exists(GetAppDataFolder() & "\tmpSnmpDataBase") = False Then
                IO.Directory.CreateDirectory(GetAppDataFolder() & "\tmpSnmpDataBase")
            End If

            'Create Conditions Builder Path
            If IO.Directory.Exists(GetAppDataFolder() & "\Conditions Builder") = False Then
                IO.Directory.CreateDirectory(GetAppDataFolder() & "\Conditions Builder")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Close()
            Exit Sub
        End Try

        If Internal = False Then
            ' Outside the domain, the host and port come from application settings. Inside it,
            ' fixed values are used.
            Downloader.FtpAddress = My.Settings.UpdateFtpHost
            Downloader.FtpPort = My.Settings.UpdateFtpPort
            Downloader.Username = "updates@vendor.example"
            Downloader.Password = "<FTP_PASSWORD>"
        Else
            Downloader.FtpAddress = "192.168.1.19"
            Downloader.FtpPort = "21"
            Downloader.Username = "devuser"
            Downloader.Password = "<INTERNAL_FTP_PASSWORD>"
        End If

        If IO.File.Exists(GetAppDataFolder() & "\UPDATE.ini") = False Then
            Try
                ' If this write fails, the UPDATE.ini read further down also fails and jumps to
                ' startup, so both update flags stay False.
                CreateDefaultIniFile()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If

        ' The first argument selects a mode. "manager" and "install" are handled here; any other
        ' value is treated later as noupdate, download or a project path.
        If My.Application.CommandLineArgs.Count > 0 Then
            'If from Update Service
            If My.Application.CommandLineArgs(0) = "manager" Then
                Dim h As Integer
                Try
                    ' A non-zero handle means another copy with that window title is already
                    ' running.
                    h = FindWindow(vbNullString, "eNMS")
                Catch ex As EntryPointNotFoundException
                    ' No user32 window search here (Mono): the running copy is found by its loopback port.
                    h = BuildString.FindListener()
                    If h = 0 Then BS.Listen(Me)
                End Try
                ' With no running copy found, this process becomes the manager host. It shows
                ' frmManager, makes the main form invisible with Opacity 0 and sets bLoaded, then
                ' Exit Sub skips the splash, update and login steps.
                If h = 0 Then
                    Dim SiteFrame As GraphicMainframe = ManagerFrame(My.Application.CommandLineArgs.Skip(1).ToArray)
                    SiteFrame.StartRefresh()
                    Dim manager As New frmManager(Me, SiteFrame, False)
                    AddHandler manager.FormClosed, AddressOf manager_Closed
                    ' A manager that does not open (Login cancelled, no answer) goes as a closed one: the copy ends.
                    If manager.Show() Then ManagerForms.Add(manager) Else manager_Closed(manager, EventArgs.Empty)
                    Text = "eNMS"
                    Opacity = 0
                    bLoaded = True
                Else
                    ' With a running copy found, the remaining arguments are joined with spaces
                    ' and posted to handle h with message &H400, and then this copy closes.
                    BS.PostString(h, &H400, 0, String.Join(" ", My.Application.CommandLineArgs.Skip(1)))
                    Close()
                End If
                Exit Sub
            ElseIf My.Application.CommandLineArgs(0) = "install" Then
                ' Only the first process whose main window title contains the product name is
                ' awaited, so the new files are in place before that process is gone.
                Dim setup As Process = Nothing
                For Each p As Process In Process.GetProcesses
                    If Not String.IsNullOrEmpty(p.MainWindowTitle) Then
                        If p.MainWindowTitle.Contains("eNMS") Then
                            setup = p
                            Exit For
                        End If
                    End If
                Next
                If setup IsNot Nothing Then
                    'wait for main application closing
                    setup.WaitForExit()
                End If

                ' The file holds Major.Minor.Build, for example "4.6.0", with no revision number.
                IO.File.WriteAllText(GetAppDataFolder() & "\VERSION", My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build)
                'Upgrade application settings data
                If My.Application.Info.Version.Major = 4 AndAlso My.Application.Info.Version.Minor = 6 AndAlso My.Application.Info.Version.Build = 0 Then
                    Dim p As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Syremex\MST\"
                    If IO.Directory.Exists(p) Then
                        Try
                            CopyDirectory(p, GetAppDataFolder())
                        Catch ex As Exception
                            MsgBox("Error retrieving application configuration files." & vbCrLf & "Users and/or application update configuration may be lost.", MsgBoxStyle.Exclamation)
                        End Try
                        Try
                            IO.Directory.Delete(p, True)
                        Catch ex As Exception
                        End Try
                    End If
                End If
                ' Jumping to startup skips reading UPDATE.ini, so bAutoUpdate and bAutoFS stay
                ' False after an install run.
                GoTo startup
            End If
        End If

        Splash.Show()
        Application.DoEvents()

        Dim bAutoUpdate As Boolean
        Dim bAutoFS As Boolean
        Try
            ' The expected layout is three lines: the auto-update flag, the automatic firmware
            ' flag and an HH:mm time.
            Dim Options() As String = IO.File.ReadAllLines(GetAppDataFolder() & "\UPDATE.ini")
            If Options.Length <> 3 AndAlso Options.Length > 5 Then
                Using sw As New IO.StreamWriter(GetAppDataFolder() & "\UPDATE.ini")
                    sw.WriteLine(Options(0))
                    sw.WriteLine(Options(5))
                    If Options.Length = 8 Then
                        sw.Write(Options(7))
                    Else
                        sw.Write("08:00")
                    End If
                End Using
                Options = IO.File.ReadAllLines(GetAppDataFolder() & "\UPDATE.ini")
            End If
            ' The flags are parsed in order. If parsing fails partway, the flags already set keep
            ' their values when the catch jumps to startup.
            bAutoUpdate = Boolean.Parse(Options(0))
            frmUpdateconsole.chkSearch.Checked = bAutoUpdate
            bAutoFS = Boolean.Parse(Options(1))
            frmUpdateconsole.chkUpdateFirmware.Checked = bAutoFS
            ' "08:00" gives hour 8 and minute 0. A time with no colon makes index 1 throw, which
            ' lands in the catch below.
            UpdateHour = Options(2).Split(":")(0)
            UpdateMinute = Options(2).Split(":")(1)
            frmUpdateconsole.dtpFirmwareUpdate.Value = New Date(Now.Year, 1, 1, UpdateHour, UpdateMinute, 0)
        Catch ex As Exception
            MsgBox("Error reading " & GetAppDataFolder() & "\UPDATE.ini file.", MsgBoxStyle.Exclamation)
            GoTo startup
        End Try

        Dim CheckNoUpdate As Boolean = False

        'Search New Version
        If bAutoUpdate Then
            ' A "noupdate" argument turns the update search off for this run.
            If Not (My.Application.CommandLineArgs.Count > 0 AndAlso (My.Application.CommandLineArgs(0) = "noupdate" Or My.Application.CommandLineArgs(0) = "install")) Then
                Dim dir As String
                ' Only setup installations look for updates. The program folder is Program Files
                ' if the product folder exists there, and otherwise the ProgramFiles(x86) path.
                If IsSetupInstallation Then
                    If IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\eNMS") Then
                        dir = My.Computer.FileSystem.SpecialDirectories.ProgramFiles
                    Else
                        dir = Environment.GetEnvironmentVariable("ProgramFiles(x86)")
                    End If
                    Downloader.SearchNewVersion(My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build, dir)
                    'Evita di richiedere l'aggiornamento se chiuso eNMS con aggiornamento non scaricato
                    'Return: Aggiornamento scaricato ma non installato, non richiede shutdown forzato dell'eseguibile
                    If (My.Application.CommandLineArgs.Count = 0 OrElse My.Application.CommandLineArgs(0) <> "download") Then
                        Splash.lblMessage.Text = "Searching for eNMS update ..."
                        Splash.lblMessage.Invalidate()
                        Application.DoEvents()
                        ' With no connection, startup continues silently. CheckNoUpdate is set
                        ' only when the server was reached and had nothing newer, so the splash
                        ' screen can report that.
                        If Downloader.ConnectionAvailable Then
                            If Downloader.NewVersionLocalized Then
                                'Request to user to update
                                Splash.lblMessage.Text = "Update available."
                                Wait(100)
                                If MsgBox("Version " & Downloader.NewVersionName & " of eNMS is now available." & vbCrLf & _
                                          "Do you want to download and install it?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    Splash.Close()
                                    ' The program relaunches itself with "download" and forwards
                                    ' the first argument unless it is a mode keyword, so a project
                                    ' path given on the command line survives the restart.
                                    Dim psi As New ProcessStartInfo
                                    psi.FileName = Application.ExecutablePath
                                    psi.Arguments = "download"
                                    If My.Application.CommandLineArgs.Count > 0 AndAlso (My.Application.CommandLineArgs(0) <> "noupdate" AndAlso My.Application.CommandLineArgs(0) <> "install" AndAlso My.Application.CommandLineArgs(0) <> "download") Then
                                        psi.Arguments &= " " & My.Application.CommandLineArgs(0)
                                    End If
                                    Try
                                        Process.Start(psi)
                                        Close()
                                        Exit Sub
                                    Catch ex As Exception
                                        If TypeOf (ex) Is Win32Exception Then
                                            Dim win32 As Win32Exception = CType(ex, Win32Exception)
                                            ' Errors with this code are not shown; any other error
                                            ' is reported. After the catch, control falls through
                                            ' to the download below inside this same process.
                                            If win32.ErrorCode <> -2147467259 Then
                                                MsgBox(ex.Message, MsgBoxStyle.Critical)
                                            End If
                                        Else
                                            MsgBox(ex.Message, MsgBoxStyle.Critical)
                                        End If
                                        Splash.Show()
                                    End Try
                                Else
                                    GoTo startup
                                End If
                            Else
                                'No new version available (only check)
                                CheckNoUpdate = True
                                GoTo startup
                            End If
                        Else
                            GoTo startup
                        End If
                    End If
                    'Download and install update
                    Splash.Close()
                    ' If the download fails, the update steps end and control reaches startup.
                    Downloader.Download()
                    If Downloader.SuccessfullyDonwloaded Then
                        ' The 4-second pause comes before the setup program is started.
                        Wait(4000)
                        Try
                            ' A setup file under the program folder is run from the Update
                            ' subfolder. It receives the executable path, plus /o and the second
                            ' argument when one is present.
                            If Downloader.SetupFilePath.Contains(Application.StartupPath) Then
                                Dim args As String = Application.ExecutablePath
                                If My.Application.CommandLineArgs.Count > 1 Then
                                    args &= " /o" & My.Application.CommandLineArgs(1)
                                End If
                                Process.Start(Application.StartupPath & "\Update\Setup.exe", args)
                                Close()
                                Exit Sub
                            Else
                                'System file update, ask for restart
                                If My.Application.CommandLineArgs.Count > 1 Then
                                    ' For a passive install, the project argument is saved to
                                    ' openarg instead, and this process closes.
                                    IO.File.WriteAllText(GetAppDataFolder() & "\openarg", My.Application.CommandLineArgs(1))
                                End If
                                Process.Start(Downloader.SetupFilePath, "/passive")
                                Close()
                                Exit Sub
                            End If
                        Catch ex As Exception
                            If TypeOf (ex) Is Win32Exception Then
                                Dim win32 As Win32Exception = CType(ex, Win32Exception)
                                If win32.ErrorCode <> -2147467259 Then
                                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                                End If
                            Else
                                MsgBox(ex.Message, MsgBoxStyle.Critical)
                            End If
                            Splash.Show()
                        End Try
                    End If
                End If
            End If
        End If

startup:

        ' On the internal domain, the desktop shortcut is replaced with a fresh copy of the Start
        ' menu shortcut. A failed copy is ignored.
        If Internal Then
            If IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.Desktop & "\eNMS Interno.appref-ms") Then
                IO.File.Delete(My.Computer.FileSystem.SpecialDirectories.Desktop & "\eNMS Interno.appref-ms")
            End If
            Try
                IO.File.Copy(My.Computer.FileSystem.SpecialDirectories.Programs & "\Syremex\eNMS.appref-ms", My.Computer.FileSystem.SpecialDirectories.Desktop & "\eNMS Interno.appref-ms")
            Catch ex As Exception
            End Try
        End If

        If CheckNoUpdate Then
            Splash.lblMessage.Text = "No update available. Loading ..."
        Else
            Splash.lblMessage.Text = "Loading ..."
        End If
        Application.DoEvents()

        ' The scheduler timer ticks once a second.
        Common.tmrScheduler.Interval = 1000

        sfdProject.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        ' Gpath starts as an empty GraphicsPath array rather than Nothing.
        Gpath = CType(Array.CreateInstance(GetType(Drawing2D.GraphicsPath), 0), Drawing2D.GraphicsPath())

        dlgEmailAlert.trvFrames.Nodes.Clear()
        dlgEmailAlert.lstRecipients.Items.Clear()
        Dim ProjectSet As Boolean = False
        ' The file layout is host, port, username, encoded password and sender address. Any line
        ' starting with the two literal characters \r after that is a recipient, and Substring(2)
        ' removes those characters.
        If IO.File.Exists(GetAppDataFolder() & "\EmailAlert.ini") Then
            Dim lines() As String
            Try
                lines = IO.File.ReadAllLines(GetAppDataFolder() & "\EmailAlert.ini")
                dlgEmailAlert.txtServerHost.Text = lines(0)
                dlgEmailAlert.ntbServerPort.Text = lines(1)
                ' An empty username line means the server needs no authentication.
                dlgEmailAlert.chkServerAuthentication.Checked = lines(2).Length <> 0
                dlgEmailAlert.txtUsername.Text = lines(2)
                dlgEmailAlert.txtPassword.Text = Base64Encryption.Decode(lines(3))
                dlgEmailAlert.txtSenderAddress.Text = lines(4)
                For Each line As String In lines
                    If line.StartsWith("\r") Then
                        dlgEmailAlert.lstRecipients.Items.Add(line.Substring(2))
                    End If
                Next
                ' ProjectSet records that the settings came from this file. Once a project opens
                ' further down, they are saved into it and the file is deleted.
                ProjectSet = True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If

        Text = "eNMS - Unsaved Project"

        Location = New Point(0, 0)
        ' The form fills the screen's working area, starting at the top-left corner.
        Size = My.Computer.Screen.WorkingArea.Size

        Wait(1000)
        Splash.Close()
        Show()
        Activate()

        Wait(100)

        ' The advice appears on every setup-installation start until the user ticks the checkbox.
        ' The checkbox then writes an empty marker file.
        If IsSetupInstallation AndAlso Not IO.File.Exists(GetAppDataFolder() & "\NoSecurityAdvice") Then
            dlgSecurityAdvise.ShowDialog()
            If dlgSecurityAdvise.chkDontShowAgain.Checked Then
                Try
                    System.IO.File.WriteAllBytes(GetAppDataFolder() & "\NoSecurityAdvice", New Byte() {})
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End If
        End If

        ' On first run, two default accounts are serialized. Control jumps past the read below,
        ' because the in-memory list is already filled.
        If Not IO.File.Exists(GetAppDataFolder() & "\USERS") Then 'Create a default user 
            Dim DefaultUser As New User
            DefaultUser.Username = "admin"
            DefaultUser.Password = "admin"
            DefaultUser.AccessType = User.UserType.Admin
            eNMSUsers.Add(DefaultUser)
            Dim ReadOnlyUser As New User
            ReadOnlyUser.Username = "rwuser"
            ReadOnlyUser.Password = "rwuserpwd"
            ReadOnlyUser.AccessType = User.UserType.Admin
            eNMSUsers.Add(ReadOnlyUser)
            Dim bf As New BinaryFormatter
            Dim strm As System.IO.FileStream
            Try
                strm = System.IO.File.Open(GetAppDataFolder() & "\USERS", IO.FileMode.OpenOrCreate)
                bf.Serialize(strm, eNMSUsers)
                GoTo continuelogin
            Catch ex As Exception
                MsgBox("Error creating default user: " & ex.Message, MsgBoxStyle.Critical)
                GoTo continuelogin
            Finally
                If strm IsNot Nothing Then strm.Close()
            End Try
        End If

        Dim fmt As New BinaryFormatter
        ' The binder controls which types the BinaryFormatter may resolve while reading the user
        ' list.
        fmt.Binder = New OwnTypesBinder
        Dim stream As System.IO.FileStream

        Try
            stream = System.IO.File.Open(GetAppDataFolder() & "\USERS", IO.FileMode.Open)
            ' The program cannot run without a readable user list, so a failed read closes the
            ' form.
            eNMSUsers = CType(fmt.Deserialize(stream), UserCollection)
        Catch ex As Exception
            MsgBox("Error retrieving user list: " & ex.Message, MsgBoxStyle.Critical)
            Close()
            Exit Sub
        Finally
            If stream IsNot Nothing Then stream.Close()
        End Try

        ' A user list from an older file that lacks the second default account gets it added and
        ' written back.
        If eNMSUsers.User("rwuser") Is Nothing Then
            Dim ReadOnlyUser As New User
            ReadOnlyUser.Username = "rwuser"
            ReadOnlyUser.Password = "rwuserpwd"
            ReadOnlyUser.AccessType = User.UserType.Admin
            eNMSUsers.Add(ReadOnlyUser)
            Try
                stream = System.IO.File.Open(GetAppDataFolder() & "\USERS", IO.FileMode.OpenOrCreate)
                fmt.Serialize(stream, eNMSUsers)
            Catch ex As Exception
                MsgBox("Error creating default user: " & ex.Message, MsgBoxStyle.Critical)
            Finally
                stream.Close()
            End Try
        End If

continuelogin:

        ' Runs outside a setup installation skip the dialog and log in automatically as an
        ' administrator with the built-in account.
        If Not IsSetupInstallation Then
            LoggedUser = New User
            LoggedUser.Username = SyremexUsername
            LoggedUser.Password = SyremexPassword
            LoggedUser.AccessType = User.UserType.Admin
        Else

login:

            ' The password box is cleared before each attempt. Cancel closes the program.
            dlgLogin.txtPassword.Clear()

            If dlgLogin.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Close()
                Exit Sub
            ElseIf dlgLogin.txtUsername.Text = SyremexUsername Then
                ' The built-in account accepts either of two passwords. The second one is empty
                ' until a stored user with a particular password has logged in during this
                ' process.
                If dlgLogin.txtPassword.Text = SyremexPassword OrElse dlgLogin.txtPassword.Text = Mfr2SyremexPassword Then
                    LoggedUser = New User With {.Username = SyremexUsername, .Password = dlgLogin.txtPassword.Text, .AccessType = User.UserType.Admin}
                Else
                    GoTo passworderror
                End If
            Else

                ' The first stored user whose username and password both match is logged in. Only
                ' the Operator access type makes the session read-only.
                For Each u As User In eNMSUsers
                    If u.Username = dlgLogin.txtUsername.Text AndAlso u.Password = dlgLogin.txtPassword.Text Then
                        LoggedUser = u
                        _ReadOnly = LoggedUser.AccessType = User.UserType.Operator
                        If u.Password = "apollo" Then
                            Mfr2SyremexPassword = "apollo"
                        End If
                        GoTo loginok
                    End If
                Next

' A wrong password or an unknown user arrives here, and the loop returns to the dialog.
passworderror:

                MsgBox("Username or password not valid.", MsgBoxStyle.Exclamation)
                GoTo login
            End If

        End If

loginok:

        lblUsername.Text = "     " & LoggedUser.Username
        lblUsername.Visible = True

        ' The update package labels are placed in a row after the username label, with gaps of 9
        ' and 3 pixels.
        lblUpdatePkgDate.Left = lblUsername.Right + 9
        lblUpdatePkgDownload.Left = lblUpdatePkgDate.Right + 3

        ' _ReadOnly is set only by the stored-user branch. The built-in and automatic logins keep
        ' every configuration menu enabled.
        tsmiScheduler.Enabled = Not _ReadOnly
        tsmiAlarms.Enabled = Not _ReadOnly
        tsmiEmailAlert.Enabled = Not _ReadOnly
        tsmiAcousticAlert.Enabled = Not _ReadOnly
        tsmiSecurityManagement.Enabled = Not _ReadOnly
        tsbSecurityManagement.Enabled = Not _ReadOnly
        tsmiBoardManager.Enabled = Not _ReadOnly
        tsmiFrameConfig.Enabled = Not _ReadOnly
        tsmiModemPerformances.Enabled = Not _ReadOnly

        ' The scheduler picture sits 61 pixels above the form's bottom edge.
        pctScheduler.Top = Height - 61

        ' The debug menu appears for the "root" username or on the internal domain.
        tsmiDebugMode.Visible = LoggedUser.Username = "root" OrElse Internal

        tsmiBitrateBandwidthCalculator.Visible = IsSetupInstallation

        'Startup completed
        bLoaded = True

        ' This step runs only when the automatic firmware flag was read from UPDATE.ini.
        If bAutoFS Then

            Dim latestpackage As String = GetAppDataFolder() & "\FW Updates"

            If Not IO.Directory.Exists(latestpackage) Then
                Try
                    IO.Directory.CreateDirectory(latestpackage)
                Catch ex As Exception
                    ' If the package folder cannot be created, every package step is skipped.
                    GoTo enddownloadpackage
                End Try
            End If

            ' The latest package is the subfolder with the largest numeric name. Names that do not
            ' parse give 0 and are ignored; for example, folders "7", "12" and "old" give 12.
            Dim lastVersion As UShort = 0
            Dim lastDir() As String
            lastDir = IO.Directory.GetDirectories(latestpackage)
            If lastDir.Length > 0 Then
                For Each d As String In lastDir
                    Dim n As Integer
                    Integer.TryParse(My.Computer.FileSystem.GetName(d), n)
                    If n > lastVersion Then
                        lastVersion = n
                    End If
                Next
            End If

            If lastVersion > 0 Then
                Dim PackageCreationDate As DateTime
                If IO.File.Exists(latestpackage & "\" & lastVersion & "\CreationDate") Then
                    ' The CreationDate text is parsed with Italian culture, so dates are day
                    ' first. If the file is absent, the folder's creation time is used instead.
                    PackageCreationDate = DateTime.Parse(IO.File.ReadAllText(latestpackage & "\" & lastVersion & "\CreationDate"), New Globalization.CultureInfo("it-IT"))
                Else
                    PackageCreationDate = IO.Directory.GetCreationTime(latestpackage & "\" & lastVersion)
                End If
                lblUpdatePkgDate.Text = StrDup(5, " ") & Format(PackageCreationDate, "dd/MM/yyyy")
                lblUpdatePkgDate.Visible = True
            End If

            ' Host and credentials are chosen by Internal, in the same way as the update
            ' downloader.
            If Internal = False Then
                Me.CompiledPackageDownloader.Host = My.Settings.PackageFtpHost
                Me.CompiledPackageDownloader.Port = My.Settings.PackageFtpPort
                Me.CompiledPackageDownloader.Username = "swrevision@vendor.example"
                Me.CompiledPackageDownloader.Password = "<PACKAGE_FTP_PASSWORD>"
            Else
                Me.CompiledPackageDownloader.Host = "192.168.1.19"
                Me.CompiledPackageDownloader.Port = "21"
                Me.CompiledPackageDownloader.Username = "devuser"
                Me.CompiledPackageDownloader.Password = "<INTERNAL_FTP_PASSWORD>"
            End If

            ' The package download and the firmware update timer both start only on this automatic
            ' firmware path.
            Me.CompiledPackageDownloader.Start()
            lblUpdatePkgDownload.Visible = True

            tmrFirmwareUpdate.Start()

        End If

enddownloadpackage:

        'open project if passed as argument
        If My.Application.CommandLineArgs.Count <> 0 AndAlso _
            Not ((My.Application.CommandLineArgs(0) = "noupdate" Or My.Application.CommandLineArgs(0) = "install") _
            And My.Application.CommandLineArgs.Count = 1) _
            AndAlso My.Application.CommandLineArgs(0) <> "download" Then
            Dim f As String
            ' The path is the first argument unless that is a mode keyword. For example, "noupdate
            ' C:\a.prj" opens the second argument.
            If My.Application.CommandLineArgs(0) <> "noupdate" AndAlso My.Application.CommandLineArgs(0) <> "install" Then
                f = My.Application.CommandLineArgs(0)
            Else
                f = My.Application.CommandLineArgs(1)
            End If
            ' The openarg file left by a passive install is deleted here and is not read.
            If IO.File.Exists(GetAppDataFolder() & "\openarg") Then
                IO.File.Delete(GetAppDataFolder() & "\openarg")
            End If
            If OpenProject(f) Then
                CurrentProjectFilePath = f
                ' The scheduler runs once at once, then on its timer, and the project scheduler
                ' starts.
                tmrScheduler_Tick(Me, Nothing)
                tmrScheduler.Start()
                Common.StartProjectScheduler()
                tsmiCloseProject.Enabled = True
                tsmiProjectSecurity.Enabled = Not _ReadOnly
                tsbProjectSecurity.Enabled = Not _ReadOnly
                tsmiScheduler.Enabled = Not _ReadOnly
                tsmiAcousticAlert.Enabled = Not _ReadOnly
                tsmiEmailAlert.Enabled = Not _ReadOnly
                tsmiOptions.Enabled = True
                tsmiSaveAs.Enabled = True
                ' E-mail settings read from EmailAlert.ini are saved with the project. The file is
                ' deleted afterwards, and a failed delete is ignored.
                If ProjectSet Then
                    SaveProject(CurrentProjectFilePath)
                    Try
                        IO.File.Delete(GetAppDataFolder() & "\EmailAlert.ini")
                    Catch ex As Exception
                    End Try
                End If
            End If
        Else
            ' With no project argument, the startup timer runs instead.
            tmrShowAtStartup.Start()
        End If
    End Sub


#End Region

End Class
