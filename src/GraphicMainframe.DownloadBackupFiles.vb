' Backs up a frame's files over FTP into a local folder named after its IP address, checking every
' downloaded file against a hash that the frame computes over Telnet. DownloadBackupFiles first
' opens the Telnet session as root and empties the local folder. It then lists and filters the
' remote folders, downloads and verifies each kept entry, closes Telnet and writes
' Permissions.txt. IsLocalPathInside keeps every remote path inside that local folder. Progress
' dialogs appear only when an owner form is given, while error and retry prompts appear in either
' case.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography
Imports MyClasses.CommunicationProtocols
Partial Public Class GraphicMainframe
    Inherits GraphicEquipment


    ''' <summary>
    ''' Returns True after every kept entry is downloaded and verified and Permissions.txt is
    ''' written. Any cancel, failed cleanup or refused retry returns False. CancelEnabled only sets
    ''' whether the progress dialog's Cancel button is enabled.
    ''' </summary>
    Private Function DownloadBackupFiles(OwnerForm As Form, folders() As BackupDirectory, CancelEnabled As Boolean) As Boolean
        Dim dlgS As dlgStatus
        Dim dlgP As dlgRestore
        Dim perms As New List(Of String)

        If OwnerForm IsNot Nothing Then
            '
            ' Launch the progress dialog
            '
            dlgS = New dlgStatus

            dlgS.Text = "Backing-up " & GraphProperties.Label
            ' Centers the dialog over the owner. For example, an owner at Left 100 and 800 wide
            ' with a 300-wide dialog gives 100 + 250 = 350.
            dlgS.Left = OwnerForm.Left + (OwnerForm.Width - dlgS.Width) / 2
            dlgS.Top = OwnerForm.Top + (OwnerForm.Height - dlgS.Height) / 2
            dlgS.pct.Visible = True
            dlgS.lbl.Text = "Opening session ..."
            dlgS.pct.Image = My.Resources.connect
            dlgS.pBar.Visible = False

            ShowModal(dlgS, OwnerForm)
        End If

        If Not AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
            ' The first failed connect is retried once without a prompt. A second failure shows
            ' the error and returns False.
            Dim bError As Boolean = False

            Do
                Try
                    AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect("root", Common.Mfr2SyremexPassword)
                Catch ex As Exception
                    If Not bError Then
                        bError = True
                        Continue Do
                    Else
                        If OwnerForm IsNot Nothing Then CloseForm(dlgS)
                        MyControls.CMessageBox.Show("Error opening session: " & ex.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                    Return False
                End Try

                Exit Do
            Loop
        End If

        If OwnerForm IsNot Nothing Then
            SetProgressBarStyle(dlgS.pBar, ProgressBarStyle.Marquee)
            SetVisible(dlgS.pBar, True)
            SetText(dlgS.lbl, "Retrieving file structure ...")
            SetImage(dlgS.pct, My.Resources.wait)
            ' Messages are pumped only on the control's own thread, so the dialog can repaint.
            If Not InvokeRequired Then Application.DoEvents()
        End If

        '
        ' Clean-up the local temporary directory
        '
        If Directory.Exists(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress) Then
            ' Everything under the folder is removed, so it ends up holding only this run's files
            ' and Permissions.txt. Any delete failure aborts before the listing starts.
            Dim di As New DirectoryInfo(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress)

            '
            ' Delete all existing sub-directories
            '
            For Each dirI In di.GetDirectories
                Try
                    My.Computer.FileSystem.DeleteDirectory(dirI.FullName, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch ex As Exception
                    If OwnerForm IsNot Nothing Then CloseForm(dlgS)
                    MyControls.CMessageBox.Show("Error while removing the '" & dirI.FullName & "' folder: " & ex.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    Return False
                End Try
            Next

            '
            ' Delete all existing files in the root directory
            '
            For Each fileI In di.GetFiles
                Try
                    File.Delete(fileI.FullName)
                Catch ex As Exception
                    If OwnerForm IsNot Nothing Then CloseForm(dlgS)
                    MyControls.CMessageBox.Show("Error while removing the '" & fileI.FullName & "' file: " & ex.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    Return False
                End Try
            Next
        End If

        '
        ' Retrieve the file list
        '
        Dim allItems As New List(Of FtpClient.FtpListItem)
        For Each folderI As BackupDirectory In folders
            ' Starts empty, so a folder whose listing error contains "No such" adds no items and
            ' the backup goes on.
            Dim Items() As FtpClient.FtpListItem = Array.CreateInstance(GetType(FtpClient.FtpListItem), 0)
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42106 ' Function doesn't return a value on all code paths
            Do
                Try
                    If folderI.Recursive Then
                        Items = AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.GetList(folderI.Name, FtpClient.FtpListOption.Recursive, True)
                    Else
                        Items = AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.GetList(folderI.Name, True)
                    End If
                Catch ex As Exception
                    If ex.Message.Contains("No such") Then
                        Exit Do
                    Else
                        If OwnerForm IsNot Nothing Then CloseForm(dlgS)
                        ' Retry lists the same folder again, and Cancel returns False.
                        If MyControls.CMessageBox.Show("Error while retrieving file structure: " & ex.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                            Continue Do
                        Else
                            Return False
                        End If
                    End If
                End Try

                Exit Do
            Loop
#Enable Warning BC42106 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

            Dim fItems As New List(Of FtpClient.FtpListItem)

            For Each itemI In Items
                ' A non-recursive folder keeps only the entries that are not directories.
                If Not folderI.Recursive And itemI.Type = FtpClient.FtpFileSystemObjectType.Directory Then Continue For

                If folderI.Filters Is Nothing Then
                    fItems.Add(itemI)
                Else
                    ' Filters are checked in order. An Exclude filter with the same entry type and
                    ' name ends the scan for this item. Otherwise the filter adds the item, unless
                    ' it is an Include filter whose path does not match.
                    For Each filterI In folderI.Filters
                        If filterI.Type = BackupFilter.FilterType.Exclude Then
                            If filterI.EntryType = itemI.Type AndAlso filterI.Name = itemI.Name Then Exit For
                        Else
                            If filterI.EntryType = FtpClient.FtpFileSystemObjectType.File Then
                                ' For example, folder "/etc" with a file filter "a.conf" matches
                                ' the FullName "/etc/a.conf". A directory filter compares the
                                ' item's Path instead.
                                If itemI.FullName <> folderI.Name & "/" & filterI.Name Then Continue For
                            Else
                                If itemI.Path <> folderI.Name & "/" & filterI.Name Then Continue For
                            End If
                        End If

                        '
                        ' If we are here, add our item's name
                        '
                        fItems.Add(itemI)
                    Next
                End If
            Next

            allItems.AddRange(fItems)
        Next

        If OwnerForm IsNot Nothing Then
            SetProgressBarStyle(dlgS.pBar, ProgressBarStyle.Blocks)
            SetProgressBarValue(dlgS.pBar, 0)
            CloseForm(dlgS)

            dlgP = New dlgRestore

            dlgP.Text = "Backing-up " & GraphProperties.Label
            dlgP.Left = OwnerForm.Left + (OwnerForm.Width - dlgP.Width) / 2
            dlgP.Top = OwnerForm.Top + (OwnerForm.Height - dlgP.Height) / 2
            dlgP.lblTitle.Text = "Backing up " & Me.Text & " ..."
            dlgP.lblFile.Text = ""
            dlgP.vbrTotal.MaxValue = 100
            dlgP.vbrTotal.Unit = "%"
            dlgP.vbrFile.ShowValue = False

            ShowModal(dlgP, OwnerForm)
            SetEnable(dlgP.btnCancel, CancelEnabled)
        End If

        ' Matches names such as "slot3.txt", which must pass the end-marker check below.
        Dim regSlot As New Regex("slot\d.txt")
        For i As Integer = 0 To allItems.Count - 1
            Dim item As FtpClient.FtpListItem = allItems.Item(i)
            ' Link entries are neither recorded in the permissions list nor downloaded.
            If item.LinkTarget IsNot Nothing Then Continue For
            ' Entries whose local path would resolve outside the backup folder are skipped
            ' entirely.
            If Not IsLocalPathInside(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress, item.FullName) Then Continue For

            ' Each line holds the owner, group and others permissions joined together, then a
            ' space and the remote full name.
            perms.Add(item.OwnerPermissions & item.GroupPermissions & item.OthersPermissions & " " & item.FullName)

            '
            ' Create local directories
            '
            Dim toks() As String = item.FullName.Split("/")
            Dim cLocPath As String = ""

            For j As Integer = 1 To toks.Length - 2
                cLocPath &= "\" & toks(j)
                If Not Directory.Exists(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress & cLocPath) Then Directory.CreateDirectory(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress & cLocPath)
            Next

            If item.Type = FtpClient.FtpFileSystemObjectType.Directory Then
                Directory.CreateDirectory(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress & item.FullName.Replace("/", "\"))
            Else
                '
                ' Download the remote file locally
                '
                If OwnerForm IsNot Nothing Then
                    SetValueBarValue(dlgP.vbrFile, 0)
                    SetText(dlgP.lblFile, item.FullName)
                    If Not InvokeRequired Then Application.DoEvents()
                End If

                ' Repeats until the remote and local hashes match and the end check passes. A hash
                ' mismatch falls through to Loop and downloads the file again.
                Do
                    Try
                        AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadFile(item.FullName, GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress & item.FullName, True)
                    Catch ex As Exception
                        If OwnerForm IsNot Nothing Then CloseForm(dlgP)
                        If MyControls.CMessageBox.Show("Error while downloading " & item.FullName & ": " & ex.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                            Continue Do
                        Else
                            Return False
                        End If
                    End Try

                    '
                    ' Check if operation was canceled
                    '
                    If CancelClickedOnRestoreDialog Then
                        Return False
                    End If

                    '
                    ' Make sure our file is valid
                    ' This is done by comparing the MD5 values computed on the mainframe versus
                    ' locally.
                    '
                    Dim sMD5 As String, cMD5 As String
                    Do
                        ' Runs md5sum on the frame. While waiting, the file bar rises by 1 on each
                        ' pass, up to 100, as a sign of activity.
                        AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum " & QuoteShellArgument(item.FullName), 120000)
                        Do
                            If Not InvokeRequired Then Application.DoEvents()
                            If OwnerForm IsNot Nothing Then
                                If dlgP.vbrFile.Value < 100 Then SetValueBarValue(dlgP.vbrFile, dlgP.vbrFile.Value + 1)
                            End If
                        Loop While Not AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete
                        If OwnerForm IsNot Nothing Then
                            SetValueBarValue(dlgP.vbrFile, 100)
                            If Not InvokeRequired Then Application.DoEvents()
                        End If
                        If AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                            If MyControls.CMessageBox.Show("Error while requesting MD5SUM of '" & item.FullName & "' file: " & AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                                Continue Do
                            Else
                                If OwnerForm IsNot Nothing Then CloseForm(dlgP)
                                AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                                Return False
                            End If
                        End If
                        sMD5 = AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse
                        ' An empty response sends the command again.
                        If sMD5.Length = 0 Then Continue Do

                        Exit Do
                    Loop

                    ' The first 32 characters of the md5sum output are the hex digest.
                    sMD5 = sMD5.Substring(0, 32)
                    ' BitConverter gives text like "9E-10-AB". Removing the dashes and lowercasing
                    ' gives "9e10ab", the form md5sum prints.
                    cMD5 = BitConverter.ToString(MD5.ComputeHash(File.ReadAllBytes(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress & item.FullName))).Replace("-", "").ToLower

                    If sMD5 = cMD5 Then
                        '
                        ' Verify our file also ends with End and other things
                        '
                        Try
                            ' Any exception while reading or checking the file is caught and
                            ' ignored, and the file is then accepted.
                            Dim fLines() As String = File.ReadAllLines(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress & item.FullName)
                            Dim iLast As Integer = fLines.Length - 1
                            Do While fLines(iLast) = ""
                                iLast -= 1
                            Loop

                            ' A file of the tab-separated menu format ends with a whole VAR line (9 fields).
                            If regSlot.IsMatch(item.Name) AndAlso fLines(iLast) <> "end" AndAlso fLines(iLast).Split(vbTab).Length < 9 Then
                                If OwnerForm IsNot Nothing Then CloseForm(dlgP)
                                ' Retry continues the outer download loop, so the file is fetched
                                ' again. Cancel returns False.
                                If MsgBox("Error: " & item.FullName & " is not valid (end marker missing).", MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel, GraphProperties.Label) = MsgBoxResult.Retry Then
                                    Continue Do
                                Else
                                    Return False
                                End If
                            End If
                        Catch ex As Exception

                        End Try

                        ' Leaves the download loop only when the hashes match.
                        Exit Do
                    End If
                Loop

                ' Counts every entry in the list, including directories, links and skipped paths.
                ' For example, the 3rd of 12 entries gives (3 / 12) * 100 = 25.
                _BackupPercentage = ((i + 1) / allItems.Count) * 100
                If OwnerForm IsNot Nothing Then
                    SetValueBarValue(dlgP.vbrTotal, _BackupPercentage)
                    Wait(25)
                End If
            End If
        Next

        AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()

        ' Written at the root of the local folder, with one line per recorded entry in listing
        ' order.
        File.WriteAllLines(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress & "\Permissions.txt", perms.ToArray)

        If OwnerForm IsNot Nothing Then CloseForm(dlgP)

        Return True
    End Function

    ''' <summary>
    ''' Returns True only when every prefix of the remote path, and the whole path, resolves inside
    ''' baseFolder. GetFullPath collapses ".." segments, and the comparisons ignore case.
    ''' </summary>
    Private Function IsLocalPathInside(baseFolder As String, remotePath As String) As Boolean
        Dim root As String = Path.GetFullPath(baseFolder).TrimEnd("\"c)
        Dim rootPrefix As String = root & Path.DirectorySeparatorChar
        Dim toks() As String = remotePath.Split("/"c)
        Dim cLocPath As String = ""

        For j As Integer = 1 To toks.Length - 1
            cLocPath &= "\" & toks(j)
            Dim full As String = Path.GetFullPath(baseFolder & cLocPath)
            ' A prefix passes if it is below root or equal to root itself.
            If Not full.StartsWith(rootPrefix, StringComparison.OrdinalIgnoreCase) AndAlso Not full.TrimEnd("\"c).Equals(root, StringComparison.OrdinalIgnoreCase) Then Return False
        Next

        Dim target As String = Path.GetFullPath(baseFolder & remotePath.Replace("/", "\"))
        ' The full path must also be inside the root, with the same test as for each prefix.
        Return target.StartsWith(rootPrefix, StringComparison.OrdinalIgnoreCase) OrElse target.TrimEnd("\"c).Equals(root, StringComparison.OrdinalIgnoreCase)
    End Function
End Class
