' Backs up a remote unit over FTP into a local folder named after the unit's IP address under the
' application data folder. Each file is verified by comparing a locally computed MD5 with the
' output of md5sum run over the Telnet session. DownloadBackupFiles opens the Telnet session if
' needed and empties the local folder. It then lists and filters each backup directory, downloads
' and checks files one at a time, and finally writes their permissions to Permissions.txt.
' IsRemotePathInsideFolder vets each remote path before it is mapped to a local one, and
' RemoveFtpDirectoryRecursive deletes a remote tree depth first. The remaining helpers count local
' files, pick directories from a listing, drain a character buffer into a terminal pane, switch
' debug mode across the slot panels and set a board tab's alarm image.
Imports System.IO
Imports MyClasses.CommunicationProtocols.FtpClient
Imports MyClasses.Mainframe
Imports MyClasses.Mainframe.Board
Imports MyControls
Imports MiveTro.Common

Partial Public Class frmManager
    Inherits Form

    ''' <summary>
    ''' Returns True only after every listed entry is handled and Permissions.txt is written. Every
    ''' failure path re-enables the menu, closes whichever dialog is open and returns False, and all
    ''' paths after the connect step also disconnect Telnet. CancelEnabled only sets whether the
    ''' download dialog's cancel button is enabled.
    ''' </summary>
    Private Function DownloadBackupFiles(sender As GraphicMainframe, DialogTitle As String, folders() As BackupDirectory, CancelEnabled As Boolean) As Boolean
        'FTP download all the backup files and save them into %appdata%\tmp
        Dim FilesPermissions As New List(Of String)

        Dim Dlg As New dlgStatus
        Dlg.Text = DialogTitle
        ' The dialog is centred over this form. For example, a form at Left 100 with Width 800 and
        ' a dialog of Width 300 gives 100 + (800 - 300) / 2 = 350.
        Dlg.Left = Left + (Width - Dlg.Width) / 2
        Dlg.Top = Top + (Height - Dlg.Height) / 2
        Dlg.pct.Visible = True
        Dlg.lbl.Text = "Opening session ..."
        Dlg.pct.Image = My.Resources.connect
        Dlg.pBar.Visible = False
        ShowModal(Dlg, Me)
        DisableMenu()

        ' The connect is tried at most twice. The first exception only sets Retried and loops. The
        ' second shows that exception's message and returns False, before any local files are
        ' touched.
        If Not sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
            Dim Retried As Boolean = False
            While True
                Try
                    sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect("root", Mfr2SyremexPassword)
                    Exit While
                Catch ex As Exception
                    If Not Retried Then
                        Retried = True
                    Else
                        EnableMenu()
                        CloseForm(Dlg)
                        SetCursor(Me, Cursors.Default)
                        CMessageBox.Show("Error opening session: " & ex.Message, _ParentMainframe.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                End Try
            End While
        End If

        ' From here on, the dialog is changed through the Set helpers. DoEvents lets the dialog
        ' repaint before the blocking FTP listing starts.
        SetProgressBarStyle(Dlg.pBar, ProgressBarStyle.Marquee)
        SetVisible(Dlg.pBar, True)
        SetText(Dlg.lbl, "Retrieving file structure ...")
        SetImage(Dlg.pct, My.Resources.wait)
        Application.DoEvents()

        ' Clears the subfolders and files of the per-IP folder but keeps the folder itself, so the
        ' result holds only this run's files. A failed delete aborts the whole backup.
        If System.IO.Directory.Exists(GetAppDataFolder() & "\tmp\" & sender.AssociatedFrame.IpAddress) Then
            Dim di as New System.IO.DirectoryInfo(GetAppDataFolder() & "\tmp\" & sender.AssociatedFrame.IpAddress)
            For Each diChild As DirectoryInfo in di.GetDirectories()
                Try
                    My.Computer.FileSystem.DeleteDirectory(diChild.FullName, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch ex as Exception
                    EnableMenu()
                    CloseForm(Dlg)
                    SetCursor(Me, Cursors.Default)
                    CMessageBox.Show("Error while removing the '" & diChild.FullName & "' folder: " & ex.Message, _ParentMainframe.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Return False
                End Try
            Next
            for Each fiChild As FileInfo in di.GetFiles()
                Try
                    System.IO.File.Delete(fiChild.FullName)
                Catch ex as Exception
                    EnableMenu()
                    CloseForm(Dlg)
                    SetCursor(Me, Cursors.Default)
                    CMessageBox.Show("Error while removing the '" & fiChild.FullName & "' file: " & ex.Message, _ParentMainframe.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Return False
                End Try
            Next
        End If

        ' Retrieve the file structure
        Dim ListCollection As New List(Of FtpListItem)
        ' Listing a folder repeats until it succeeds or the user cancels. An error whose message
        ' contains "No such" leaves itemList empty, so that folder adds nothing and the backup
        ' goes on.
        For Each item As BackupDirectory in folders
            Dim itemList() As FtpListItem = Array.CreateInstance(GetType(FtpListItem), 0)
            While True
                Try
                    If item.Recursive Then
                        itemList = sender.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.GetList(item.Name, FtpListOption.Recursive, True)
                    Else
                        itemList = sender.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.GetList(item.Name, True)
                    End If
                    Exit While
                Catch ex As Exception
                    If ex.Message.Contains("No such") Then
                        Exit While
                    End If
                    If CMessageBox.Show("Error while retrieving file structure: " & ex.Message, _ParentMainframe.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                        Continue While
                    End If
                    EnableMenu()
                    CloseForm(Dlg)
                    SetCursor(Me, Cursors.Default)
                    sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Return False
                End Try
            End While

            ' Without recursion only file entries are kept. With Filters set to Nothing, every
            ' kept entry passes unfiltered.
            Dim FileAndFoldersList as New List(Of FtpListItem)
            For Each listEntry as FtpListItem in itemList
                ' Skip folders when recursive mode is not on
                If item.Recursive = False And listEntry.Type = FtpFileSystemObjectType.Directory Then
                    Continue For
                End If
                ' Perform filtering
                If item.Filters Is Nothing Then
                    FileAndFoldersList.Add(listEntry)
                    Continue For
                End If
                ' The filters are read in order and the first one that decides ends the loop. An
                ' Exclude filter drops the entry if its type and Name match, and otherwise falls
                ' through and adds the entry. An Include filter that does not match passes on to
                ' the next filter. An entry that meets no deciding filter, including when Filters
                ' is empty, is dropped.
                For Each flt As BackupFilter In item.Filters
                    If flt.Type = BackupFilter.FilterType.Exclude Then
                        If flt.EntryType = listEntry.Type AndAlso flt.Name = listEntry.Name Then
                            Exit For
                        End If
                    Else
                        ' Files are compared by FullName and directories by Path, both against the
                        ' folder name joined to the filter name. Folder "/etc" and filter "app"
                        ' give "/etc/app". The first filter that passes adds the entry once.
                        If flt.EntryType = FtpFileSystemObjectType.File Then
                            If listEntry.FullName <> item.Name & "/" & flt.Name Then
                                Continue For
                            End If
                        Else
                            If listEntry.Path <> item.Name & "/" & flt.Name Then
                                Continue For
                            End If
                        End If
                    End If
                    FileAndFoldersList.Add(listEntry)
                    Exit For
                Next
            Next
            ListCollection.AddRange(FileAndFoldersList)
        Next
        ' The listing dialog is closed before the download dialog opens, so only one modal status
        ' window is shown at a time.
        SetProgressBarStyle(Dlg.pBar, ProgressBarStyle.Blocks)
        SetProgressBarValue(Dlg.pBar, 0)
        CloseForm(Dlg)

        ' Download all of them
        Dim downloadDialog As New dlgRestore()
        downloadDialog.Text = DialogTitle
        downloadDialog.Left = Left + (Width - downloadDialog.Width) / 2
        downloadDialog.Top = Top + (Height - downloadDialog.Height) / 2
        downloadDialog.lblTitle.Text = "Backing up " & Me.Text & " ..."
        downloadDialog.lblFile.Text = ""
        downloadDialog.vbrTotal.MaxValue = 100
        downloadDialog.vbrTotal.Unit = "%"
        downloadDialog.vbrFile.ShowValue = False
        ShowModal(downloadDialog, Me)
        SetEnable(downloadDialog.btnCancel, CancelEnabled)

        For i As Integer = 0 To ListCollection.Count - 1
            Dim item As FtpListItem = ListCollection(i)
            ' Entries with a LinkTarget are skipped entirely. They get no local copy and no
            ' permissions line.
            If item.LinkTarget Is Nothing Then
                ' An entry whose path would resolve outside the per-IP folder is skipped silently,
                ' before anything is created for it on disk.
                If Not IsRemotePathInsideFolder(GetAppDataFolder() & "\tmp\" & sender.AssociatedFrame.IpAddress, item.FullName) Then
                    Continue For
                End If
                ' Each line is the owner, group and others values joined by CStr, a space, and the
                ' remote path. If those values convert to 7, 5 and 5, the line reads "755
                ' /etc/app".
                FilesPermissions.Add(CStr(item.OwnerPermissions) & CStr(item.GroupPermissions) & CStr(item.OthersPermissions) & " " & item.FullName)
                ' The parent folders come from the elements between the leading empty element and
                ' the last one. "/etc/app/run.sh" splits into "", "etc", "app", "run.sh", so j
                ' runs 1 to 2 and creates \etc and then \etc\app.
                Dim pathElements As String() = item.FullName.Split("/"c)
                Dim deltaDirectory As String = ""
                For j = 1 To pathElements.Length - 2
                    deltaDirectory &= "\" & pathElements(j)
                    If Not Directory.Exists(GetAppDataFolder() & "\tmp\" & sender.AssociatedFrame.IpAddress & deltaDirectory) Then
                        Directory.CreateDirectory(GetAppDataFolder() & "\tmp\" & sender.AssociatedFrame.IpAddress & deltaDirectory)
                    End If
                Next
                ' A directory entry only gets its local folder and skips the download, checksum
                ' and progress step.
                If item.Type = FtpFileSystemObjectType.Directory Then
                    Directory.CreateDirectory(GetAppDataFolder() & "\tmp\" & sender.AssociatedFrame.IpAddress & item.FullName.Replace("/", "\"))
                    Continue For
                End If

                SetValueBarValue(downloadDialog.vbrFile, 0)
                SetText(downloadDialog.lblFile, item.FullName)
                Application.DoEvents()
                ' Each pass downloads the file and then checks it. A hash mismatch that the user
                ' retries loops back here and downloads the same file again.
                While True
                    Try
                        sender.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadFile(item.FullName, GetAppDataFolder() & "\tmp\" & sender.AssociatedFrame.IpAddress & item.FullName, True)
                    Catch ex As Exception
                        If CMessageBox.Show("Error while downloading " & item.FullName & ": " & ex.Message, _ParentMainframe.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                            Continue While
                        End If
                        EnableMenu()
                        CloseForm(downloadDialog)
                        SetCursor(Me, Cursors.Default)
                        sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        Return False
                    End Try
                    ' Cancel is checked only after a download finishes, so the current file always
                    ' completes first.
                    If CancelClickedOnRestoreDialog Then
                        EnableMenu()
                        CloseForm(downloadDialog)
                        SetCursor(Me, Cursors.Default)
                        sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        Return False
                    End If

                    Dim MD5_response As String
                    While True
                        ' Check file integrity
                        sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum '" & item.FullName.Replace("'", "'\''") & "'", 120000)
                        ' While the command runs, the per-file bar advances one step per DoEvents
                        ' pass, up to 100, to show activity. It is then set to 100 once the reply
                        ' arrives.
                        Do
                            Application.DoEvents()
                            If downloadDialog.vbrFile.Value < 100 Then downloadDialog.vbrFile.Value += 1
                        Loop While Not sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete
                        SetValueBarValue(downloadDialog.vbrFile, 100)
                        Application.DoEvents()

                        ' A Telnet error is reported separately from a mismatch. Retrying resends
                        ' only the md5sum command, not the download.
                        If sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                            If CMessageBox.Show("Error while requesting MD5SUM of '" & item.FullName & "' file: " & sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, _ParentMainframe.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                                Continue While
                            Else
                                EnableMenu()
                                CloseForm(downloadDialog)
                                SetCursor(Me, Cursors.Default)
                                sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                                Return False
                            End If
                        End If

                        MD5_response = sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse

                        ' An empty reply sends md5sum again. Only a non-empty reply moves on to
                        ' the comparison.
                        If MD5_response.Length <> 0 Then
                            Exit While
                        End If
                    End While

                    ' md5sum output starts with the 32-digit hex hash followed by the file name,
                    ' so only the first 32 characters are compared. A shorter reply is compared
                    ' whole.
                    Dim Remote_MD5 As String = If(MD5_response.Length >= 32, MD5_response.Substring(0, 32), MD5_response)
                    ' BitConverter gives uppercase pairs such as "D4-1D-8C". Removing the dashes
                    ' and lowercasing gives "d41d8c", which matches md5sum's format.
                    Dim Local_MD5 As String = BitConverter.ToString(MD5.ComputeHash(File.ReadAllBytes(GetAppDataFolder() & "\tmp\" & sender.AssociatedFrame.IpAddress & item.FullName))).Replace("-", "").ToLower()

                    ' A mismatch asks whether to loop back and download the same file again.
                    If Remote_MD5 = Local_MD5 Then
                        Exit While
                    End If
                    If CMessageBox.Show("MD5SUM of '" & item.FullName & "' file does not match the downloaded copy", _ParentMainframe.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.Retry Then
                        EnableMenu()
                        CloseForm(downloadDialog)
                        SetCursor(Me, Cursors.Default)
                        sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        Return False
                    End If
                End While

                ' The total counts every listed entry, including directories and linked entries,
                ' but only files move the bar. A file at i = 3 of 8 entries gives CInt(4 / 8 *
                ' 100) = 50.
                SetValueBarValue(downloadDialog.vbrTotal, CInt((i + 1) / ListCollection.Count * 100))
                Wait(25)
            End If
        Next

        ' The session is closed before Permissions.txt is written. That file exists only when
        ' every entry went through without an abort.
        sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()

        File.WriteAllLines(GetAppDataFolder() & "\tmp\" & sender.AssociatedFrame.IpAddress & "\Permissions.txt", FilesPermissions.ToArray())

        EnableMenu()
        CloseForm(downloadDialog)
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the remote path element by element and resolves each prefix with Path.GetFullPath.
    ''' A ".." element that climbs above baseFolder at any step therefore returns False, even if
    ''' later elements climb back in. With base C:\a, "/x/../../b" fails at the prefix resolving to
    ''' C:\. Both paths end with "\" so that "C:\ab" is not treated as inside "C:\a", and the check
    ''' ignores case.
    ''' </summary>
    Private Function IsRemotePathInsideFolder(baseFolder As String, remotePath As String) As Boolean
        Dim basePath As String = Path.GetFullPath(baseFolder).TrimEnd("\"c, "/"c) & "\"
        Dim relativePath As String = ""
        For Each element As String In remotePath.Split("/"c)
            relativePath &= "\" & element
            Dim fullPath As String = Path.GetFullPath(baseFolder & relativePath).TrimEnd("\"c, "/"c) & "\"
            If Not fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Counts the files in di and all of its subfolders by adding into the function's implicit
    ''' return variable, which starts at 0. Two files plus a subfolder holding three gives 5.
    ''' </summary>
    Private Function GetFilesCount(di As DirectoryInfo) As Integer
        GetFilesCount += di.GetFiles.Length
        For Each diChild As DirectoryInfo In di.GetDirectories
            GetFilesCount += GetFilesCount(diChild)
        Next
    End Function

    ''' <summary>
    ''' Grows the result one slot per directory entry, keeping the listing order. If the listing has
    ''' no directories, the result is an empty array.
    ''' </summary>
    Private Function GetDirectoriesFromFtpList(list As FtpListItem()) As FtpListItem()
        Dim Directories() As FtpListItem = Array.CreateInstance(GetType(FtpListItem), 0)
        For Each lst As FtpListItem In list
            If lst.Type = FtpFileSystemObjectType.Directory Then
                Array.Resize(Directories, Directories.Length + 1)
                Directories(Directories.Length - 1) = lst
            End If
        Next
        Return Directories
    End Function

    ''' <summary>
    ''' Works depth first. It lists dirPath, deletes each file, recurses into every non-file entry,
    ''' and then removes dirPath itself once it is empty. Each FTP step can be retried from a
    ''' dialog. Cancel returns False at once, and the parent calls then stop too, leaving anything
    ''' already deleted gone.
    ''' </summary>
    Private Function RemoveFtpDirectoryRecursive(ftp As MyClasses.Mainframe.Compatibility.FtpSession, dirPath As String) As Boolean
        Dim list() As FtpListItem

        While True
            Try
                list = ftp.GetList(dirPath, True)
                Exit While
            Catch ex As Exception
                If CMessageBox.Show("Error while listing '" & dirPath & "' directory: " & ex.Message, _ParentMainframe.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    Continue While
                Else
                    Return False
                End If
            End Try
        End While

        For Each lst As FtpListItem In list
            If lst.Type = FtpFileSystemObjectType.File Then
                While True
                    Try
                        ftp.DeleteFile(lst.FullName, True)
                        Exit While
                    Catch ex As Exception
                        If CMessageBox.Show("Error while removing the '" & lst.FullName & "' file: " & ex.Message, _ParentMainframe.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                            Continue While
                        Else
                            Return False
                        End If
                    End Try
                End While
            Else
                If Not RemoveFtpDirectoryRecursive(ftp, lst.FullName) Then Return False
            End If
        Next

        While True
            Try
                ftp.RemoveDirectory(dirPath, True)
                Exit While
            Catch ex As Exception
                If CMessageBox.Show("Error while removing the '" & dirPath & "' directory: " & ex.Message, _ParentMainframe.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    Continue While
                Else
                    Return False
                End If
            End Try
        End While

        Return True
    End Function

    ''' <summary>
    ''' Runs until TerminalWriteEnable is False, moving one character at a time from the front of
    ''' TerminalBuffer to the update dialog's terminal pane. While TerminalWriteSuspend is True or
    ''' the buffer is empty, it keeps looping without writing. The body runs at least once, because
    ''' the condition is tested at the end.
    ''' </summary>
    Private Sub WriteToTerminalLoop()
        Do
            If TerminalWriteSuspend = False AndAlso TerminalBuffer.Length <> 0 Then
                Dim c As Char = TerminalBuffer.Substring(0, 1)
                TerminalBuffer = TerminalBuffer.Remove(0, 1)
                AddCharToTerminal(dlgUpdate.TerminalPane1, c)
            End If
        Loop While TerminalWriteEnable
    End Sub

    ''' <summary>
    ''' Copies the toolbar toggle into DebugMode and pushes it to every slot panel that exists.
    ''' Panels flagged WithoutControlSettings also get AdvancedMode and are reconnected and shown
    ''' again. The bar moves per slot, so 4 slots give 25, 50, 75 and 100. The routing and MIB
    ''' panels are updated after the dialog closes.
    ''' </summary>
    Private Sub SetDebugMode()
        DebugMode = tsbDebugMode.Checked
        dlgStatus.Left = Left + (Width - dlgStatus.Width) / 2
        dlgStatus.Top = Top + (Height - dlgStatus.Height) / 2
        If DebugMode Then
            dlgStatus.Message_FirstLine = "Entering Debug Mode ..."
        Else
            dlgStatus.Message_FirstLine = "Exiting Debug Mode ..."
        End If
        dlgStatus.pct.Image = My.Resources.wait
        dlgStatus.pct.Visible = True
        dlgStatus.pBar.Value = 0
        dlgStatus.Show()
        Application.DoEvents()
        For i As Integer = 0 To _SlotPanels.Length - 1
            dlgStatus.pBar.Value = CInt((i + 1) / _SlotPanels.Length * 100)
            Application.DoEvents()
            If _SlotPanels(i) IsNot Nothing Then
                If _SlotPanels(i).WithoutControlSettings Then
                    _SlotPanels(i).AdvancedMode = DebugMode
                    _SlotPanels(i).Connect(True)
                    _SlotPanels(i).ShowPanels()
                End If
                _SlotPanels(i).DebugMode = DebugMode
            End If
            Application.DoEvents()
        Next
        dlgStatus.Close()
        If _SignalRoutingPanel IsNot Nothing Then
            _SignalRoutingPanel.Internal = DebugMode
        End If
        If _MIBCompilerPanel IsNot Nothing Then
            _MIBCompilerPanel.ShowHiddenFields = DebugMode
        End If
        If _NewMibCompilerPanel IsNot Nothing Then
            _NewMibCompilerPanel.ShowHiddenFields = DebugMode
        End If
    End Sub

    ''' <summary>
    ''' Shows image index 2 on the board's tab when it is alarmed, and 1 otherwise. When the frame
    ''' has the alarm-list feature, the board's own flag decides. Otherwise, any alarmed variable on
    ''' the board is enough.
    ''' </summary>
    Private Sub SetTabLed(Location As BoardLocation)
        Dim Board As Board = _ParentMainframe.AssociatedFrame.GetBoard(Location)
        Dim IsAlarmed as Boolean = False
        If _ParentMainframe.AssociatedFrame.IsAlarmListFeaturePresent Then
            IsAlarmed = _ParentMainframe.AssociatedFrame.GetBoard(Location).IsAlarmed
        Else
            For Each variable As MenuVariable In Board.Variables
                If variable.IsAlarmed Then
                    IsAlarmed = True
                    Exit For
                End If
            Next
        End If
        If IsAlarmed Then
            SetTabItemImageIndex(GetTabFromBoardLocation(Location), 2)
        Else
            SetTabItemImageIndex(GetTabFromBoardLocation(Location), 1)
        End If
    End Sub
End Class
