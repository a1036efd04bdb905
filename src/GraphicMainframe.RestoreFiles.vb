' Restores a saved file tree from local folders to a mainframe: each file is sent to /tmp over
' FTP, copied to its final place with a telnet cp, and checked with md5sum. It is then removed
' from /tmp and given the mode recorded in a permission list. Menu files and ekmfr_parameters.conf
' are not overwritten blindly: the device's current copy is downloaded, merged with the backup
' values, and the merged bytes are uploaded instead. RestoreFiles recurses into subfolders,
' creating remote folders that the FTP listing lacks. Progress accumulates in restoredFileCount
' and _RestorePercentage across all recursive calls, so totFileCount must be the file count of the
' whole tree. QuoteShellArgument wraps every path placed in a telnet command.
Imports System.IO
Imports System.Security.Cryptography
Imports MyClasses.CommunicationProtocols.FtpClient
Imports MyControls

Partial Public Class GraphicMainframe
    Inherits GraphicEquipment

    ''' <summary>
    ''' Returns False when the user cancels, or declines a retry on a folder listing or mkdir, or
    ''' when WaitCommand fails; every such path stops the whole restore. A declined retry on a
    ''' single file only skips that file, which still counts toward progress. Returns True once
    ''' every folder and subfolder has been walked.
    ''' </summary>
    Private Function RestoreFiles(ByVal localDirectories As DirectoryInfo(), ByVal PermissionList As String, ByVal totFileCount As Integer,
                                  ByVal CancelEnabled As Boolean,
                                  ByVal dlgRestore As dlgRestore, ByVal backupMfr As String) As Boolean
        ' The dialog's Cancel button follows CancelEnabled; CancelClickedOnRestoreDialog is polled
        ' between steps rather than interrupting a transfer.
        If dlgRestore IsNot Nothing Then SetEnable(dlgRestore.btnCancel, CancelEnabled)
        ' DoEvents runs only on the UI thread; when InvokeRequired is True the call came from
        ' another thread and pumping messages there would be meaningless.
        If Not InvokeRequired Then Application.DoEvents()

        ' WaitInterval counts attempts in each retry loop below: the first failure is retried
        ' silently and the user is only asked Retry/Cancel from the second failure on.
        Dim WaitInterval As Integer = 0

        For Each localDirectory As DirectoryInfo In localDirectories
            Dim remoteDirectory As String = localDirectory.FullName.Substring(localDirectory.FullName.IndexOf(AssociatedFrame.IpAddress) + AssociatedFrame.IpAddress.Length).Replace("\", "/")

            Dim FtpList As FtpListItem() = Nothing
            ' Retries the listing until it succeeds; choosing Cancel closes the dialog and aborts
            ' the entire restore, not just this folder.
            While (True)
                Try
                    FtpList = AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.GetList(remoteDirectory, True)
                    Exit While
                Catch ex As Exception
                    If CMessageBox.Show("Error requesting remote file list: " & ex.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                        If dlgRestore IsNot Nothing Then CloseForm(dlgRestore)
                        Return False
                    End If
                End Try
            End While

            ' Kept so that subfolders already present on the device are not re-created by mkdir
            ' after the files are done.
            Dim childRemoteDirectories As FtpListItem() = GetDirectoriesFromFtpList(FtpList)

            For Each localFile As System.IO.FileInfo In localDirectory.GetFiles
                ' These three files are skipped when the board reports no Sw Rev variable or a
                ' revision below 1.83.
                If (localFile.Name = "passwd" OrElse localFile.Name = "lighttpd.conf" OrElse localFile.Name = "lighttpd.names") AndAlso (AssociatedFrame.MainBoard.Variables.Item("Sw Rev") Is Nothing OrElse AssociatedFrame.SwRev.IsLowerThen("1.83")) Then GoTo NextLocalFile

                ' Same IP-based mapping as the folder, giving the absolute device path the file is
                ' finally copied to.
                Dim remoteFile As String = localFile.FullName.Substring(localFile.FullName.IndexOf(AssociatedFrame.IpAddress) + AssociatedFrame.IpAddress.Length).Replace("\", "/")

                'Skip File not supported
                If backupMfr <> AssociatedFrame.MainBoard.BoardName AndAlso Not (
                    remoteFile.Contains("/user_flash/menu") OrElse
                    remoteFile.Contains("/user_flash/si_table") OrElse
                    remoteFile.Contains("/user_flash/SnmpDataBase") OrElse
                remoteFile.Contains("/user_flash/TablePidFilter") OrElse
                    remoteFile.Contains("/usr/etc/ppp_") OrElse
                remoteFile.Contains("/usr/etc/smsd.conf") OrElse
                remoteFile.Contains("/usr/mux")) Then
                    ' When the backup came from a board whose name differs from the current main
                    ' board, only files under the listed paths are restored; anything else jumps
                    ' here and is counted as done without being sent.
                    GoTo NextLocalFile
                End If

                ' Resets the per-file bar and shows the destination path before work on this file
                ' starts.
                If dlgRestore IsNot Nothing Then
                    SetText(dlgRestore.lblFile, remoteFile)
                    SetValueBarValue(dlgRestore.vbrFile, 0)
                    If Not InvokeRequired Then Application.DoEvents()
                End If
                ' Expected checksum of what will land in flash, as lowercase hex without dashes to
                ' match md5sum output. The merge branches below replace it with the hash of the
                ' bytes they actually upload.
                Dim remoteMD5 As String = BitConverter.ToString(MD5.ComputeHash(File.ReadAllBytes(localFile.FullName))).Replace("-", "").ToLower

                ' Menu files named ekmfr.txt or containing "slot" are merged variable by variable,
                ' so the device keeps values the backup must not change.
                If remoteFile.Contains("/user_flash/menu") AndAlso (localFile.Name = "ekmfr.txt" OrElse localFile.Name.Contains("slot")) Then
                    Dim localMenuFile As MyClasses.Mainframe.TextFile
                    Try
                        ' A backup file that cannot be parsed is reported and skipped; nothing is
                        ' sent for it.
                        localMenuFile = New MyClasses.Mainframe.TextFile(localFile.FullName)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                        GoTo NextLocalFile
                    End Try

                    Dim fileStream As Byte() = Array.CreateInstance(GetType(Byte), 0)

                    Dim pos As Integer = remoteFile.LastIndexOf("/")
                    ' The device's live copy is read from the Current subfolder: remoteFile
                    ' /user_flash/menu/slot3.txt gives Source /user_flash/menu/Current/slot3.txt.
                    Dim Source As String = "/user_flash/menu/Current" + remoteFile.Substring(pos)

                    WaitInterval = 0
                    ' Starts an asynchronous download and polls until ProgressPercentage reaches
                    ' 100 or AsyncException is set, pumping messages so the dialog stays
                    ' responsive.
                    While (True)
                        AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStreamAsync(Source)
                        Do
                            If Not InvokeRequired Then Application.DoEvents()
                        Loop While AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage <> 100 AndAlso AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing
                        If AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing Then Exit While

                        WaitInterval += 1
                        If WaitInterval > 1 Then
                            ' From the second failure on, an FTP 550 reply skips the file without
                            ' asking; other errors prompt, and anything but Retry skips the file.
                            If AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message.Contains("[550]") OrElse
                           CMessageBox.Show("Error downloading " + Source + ": " + AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                                GoTo NextLocalFile
                            End If
                        End If
                    End While

                    ' StreamAsync holds the bytes of the download that just completed.
                    Dim bytes As Byte() = AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.StreamAsync
                    Dim remoteMenuFile As MyClasses.Mainframe.TextFile
                    Try
                        remoteMenuFile = New MyClasses.Mainframe.TextFile(bytes)
                    Catch ex As Exception
                        CMessageBox.Show("Error parsing " + Source + ": " + ex.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        GoTo NextLocalFile
                    End Try

                    ' The remote file's Sw Rev, if present, is set from the main board's current
                    ' value before the backup values are copied in.
                    If remoteMenuFile.Variables.Item("Sw Rev") IsNot Nothing Then remoteMenuFile.Variables.Item("Sw Rev").CurrentValue = AssociatedFrame.MainBoard.Variables.Item("Sw Rev").CurrentValue

                    Try
                        For Each variable As MyClasses.Mainframe.TextFile.TextFileVariable In remoteMenuFile.Variables
                            ' IP address, netmask and gateway are never taken from the backup, nor
                            ' are read-only variables, so restoring does not change the frame's
                            ' network settings.
                            If variable.Name = "IP address" OrElse variable.Name = "IP netmask" OrElse variable.Name = "GW address" OrElse variable.IsReadOnly Then Continue For
                            ' Variables are matched by name: a device variable missing from the
                            ' backup keeps its current value. Backup-only variables are dropped,
                            ' because only the device file's variable set is written back.
                            Dim localPos As Integer = localMenuFile.Variables.IndexOf(variable.Name)
                            If localPos <> -1 Then variable.CurrentValue = localMenuFile.Variables.Item(localPos).CurrentValue
                        Next
                    Catch ex As Exception
                        CMessageBox.Show("Error restoring " + remoteFile + " fields: " + ex.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        GoTo NextLocalFile
                    End Try

                    Try
                        ' Rebuilds the file as bytes, one Asc value per character and an LF after
                        ' every line, so the result always ends with LF.
                        For Each line As String In remoteMenuFile.GetLines
                            For Each ch As Char In line
                                Array.Resize(fileStream, fileStream.Length + 1)
                                fileStream(fileStream.Length - 1) = Asc(ch)
                            Next
                            Array.Resize(fileStream, fileStream.Length + 1)
                            fileStream(fileStream.Length - 1) = Asc(vbLf)
                        Next
                    Catch ex As Exception
                        CMessageBox.Show("Error creating " + remoteFile + " stream: " + ex.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        GoTo NextLocalFile
                    End Try

                    WaitInterval = 0
                    While (True)
                        ' The merged bytes go to /tmp under the local file name; the telnet cp
                        ' below moves them into flash.
                        AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStreamAsync(fileStream, "/tmp/" + localFile.Name)
                        Do
                            If Not InvokeRequired Then Application.DoEvents()
                        Loop While AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage <> 100 AndAlso AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing
                        If AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing Then Exit While

                        WaitInterval += 1
                        If WaitInterval > 1 AndAlso
                            CMessageBox.Show("Error uploading " + localFile.Name + " file: " + AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                            GoTo NextLocalFile
                        End If
                    End While

                    ' The checksum must match the merged stream, not the backup file, since that
                    ' stream is what was uploaded.
                    remoteMD5 = BitConverter.ToString(MD5.ComputeHash(fileStream)).Replace("-", "").ToLower
                ElseIf localFile.Name = "ekmfr_parameters.conf" Then
                    'Open local file
                    Dim localLines As String() = File.ReadAllLines(localFile.FullName)

                    'Download remote configuration
                    WaitInterval = 0
                    ' Unlike the menu branch, a 550 reply skips the file even on the first
                    ' failure, before any retry.
                    Do
                        AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStreamAsync("/user_flash/user_etc/ekmfr_parameters.conf")
                        Do
                            If Not InvokeRequired Then Application.DoEvents()
                        Loop While AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage <> 100 AndAlso AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing
                        If AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing Then Exit Do
                        If AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message.Contains("[550]") Then GoTo NextLocalFile

                        WaitInterval += 1
                        If WaitInterval > 1 AndAlso
                           CMessageBox.Show("Error downloading ekmfr_parameters.conf: " + AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                            GoTo NextLocalFile
                        End If
                    Loop

                    'Create Array from Downloaded Configuration 
                    Dim remoteConfigurationString As String = ""
                    ' Turns the downloaded bytes into a string, one Chr per byte.
                    Dim bytes As Byte() = AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.StreamAsync
                    For Each b As Byte In bytes
                        remoteConfigurationString += Chr(b)
                    Next

                    'Restoring fields
                    Dim remoteLines As String() = remoteConfigurationString.Split(vbLf)
                    Dim restoredLines As New List(Of String)
                    ' Comments and blank lines come from the device file unchanged. For each
                    ' key=value line, the first backup line with the same key replaces it,
                    ' otherwise the device line stays. Keys only in the backup are not added.
                    ' Example: device "mode=1" with backup "mode=2" gives "mode=2".
                    For Each remoteLine As String In remoteLines
                        If remoteLine.StartsWith("#") OrElse remoteLine.Length = 0 Then
                            restoredLines.Add(remoteLine)
                            Continue For
                        End If

                        ' The key is the text before the first '='; the backup side is compared
                        ' the same way.
                        Dim key As String = remoteLine.Split("=")(0)
                        Dim remoteValue As String = remoteLine.Split("=")(1)

                        For Each localLine As String In localLines
                            If localLine.StartsWith("#") OrElse localLine.Length = 0 Then
                                Continue For
                            End If
                            If localLine.Split("=")(0) = key Then
                                restoredLines.Add(localLine)
                                GoTo NextLine
                            End If
                        Next
                        restoredLines.Add(remoteLine)
' Reached only when no backup line matched, after the device line was kept.
NextLine:
                    Next

                    'Conversion List to String
                    remoteConfigurationString = ""

                    ' Joins with LF and then drops the last one, so a device file ending in LF,
                    ' whose split leaves a trailing empty entry, keeps its final LF. Split always
                    ' yields at least one entry, so the string is never empty before the trim.
                    For Each line As String In restoredLines
                        remoteConfigurationString += line + vbLf
                    Next
                    'remove last Lf
                    remoteConfigurationString = remoteConfigurationString.Substring(0, remoteConfigurationString.Length - 1)

                    'Conversion String to Array
                    Dim fileStream As Byte() = Array.CreateInstance(GetType(Byte), 0)
                    ' Same one-byte-per-character encoding as the menu branch.
                    For Each ch As Char In remoteConfigurationString
                        Array.Resize(fileStream, fileStream.Length + 1)
                        fileStream(fileStream.Length - 1) = Asc(ch)
                    Next


                    'Upload local fields into remote file
                    WaitInterval = 0
                    While (True)
                        ' Same /tmp staging as the menu branch, with the merged configuration
                        ' bytes.
                        AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStreamAsync(fileStream, "/tmp/" + localFile.Name)
                        Do
                            If Not InvokeRequired Then Application.DoEvents()
                        Loop While AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage <> 100 AndAlso AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing
                        If AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing Then Exit While

                        WaitInterval += 1
                        If WaitInterval > 1 AndAlso
                            CMessageBox.Show("Error uploading " + localFile.Name + " file: " + AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                            GoTo NextLocalFile
                        End If
                    End While

                    ' Hash of the merged configuration, which is what md5sum on the device must
                    ' report.
                    remoteMD5 = BitConverter.ToString(MD5.ComputeHash(fileStream)).Replace("-", "").ToLower
                Else

                    ' Ordinary files are uploaded straight from disk to /tmp.
                    WaitInterval = 0
                    While (True)
' Also re-entered when the flash checksum does not match, so the upload and copy are redone.
RetryUpload:
                        Try
                            ' The third argument is passed as True on every attempt; a thrown
                            ' exception counts as a failed attempt.
                            AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadFile(localFile.FullName, "/tmp/" + localFile.Name, True)
                        Catch ex As Exception
                            WaitInterval += 1
                            If WaitInterval > 1 Then
                                If CMessageBox.Show("Error uploading " + localFile.Name + " file: " + ex.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                                    GoTo NextLocalFile
                                End If
                            End If
                            ' Jumps to the end of the loop body, so the While starts another
                            ' upload attempt.
                            GoTo NextUploadAttempt
                        End Try

                        ' Computed only after a successful upload, from the same local bytes that
                        ' were sent.
                        remoteMD5 = BitConverter.ToString(MD5.ComputeHash(File.ReadAllBytes(localFile.FullName))).Replace("-", "").ToLower
                        Exit While
NextUploadAttempt:
                    End While

                End If

                ' A cancel here leaves the uploaded copy in /tmp; nothing has been written to
                ' flash yet.
                If (CancelClickedOnRestoreDialog) Then Return False

                'Copy from RAM to flash
                WaitInterval = 0
                Dim result As String
                ' WaitInterval is bumped before each attempt, so a first failure (value 1) retries
                ' silently and later ones prompt.
                While (True)
                    WaitInterval += 1
                    ' Both paths are single-quoted so spaces or quotes in names cannot split the
                    ' shell command; the timeout is 60 seconds.
                    AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cp " + QuoteShellArgument("/tmp/" + localFile.Name) + " " + QuoteShellArgument(remoteFile), 60000)
                    Do
                        If Not InvokeRequired Then Application.DoEvents()
                    Loop While Not AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete
                    If AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                        ' On Mfr1 frames a timeout is not treated as failure: WaitCommand waits
                        ' for cp to finish, and any error from it aborts the whole restore.
                        If AssociatedFrame.IsMfr1 AndAlso AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                            Try
                                WaitCommand("cp", AssociatedFrame, dlgRestore)
                            Catch ex As Exception
                                CMessageBox.Show(ex.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                If dlgRestore IsNot Nothing Then CloseForm(dlgRestore)
                                Return False
                            End Try
                        Else
                            If WaitInterval > 1 Then
                                If CMessageBox.Show("Error copying '" + localFile.Name + "' file to flash: " + AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                                    GoTo NextLocalFile
                                End If
                            End If
                            Continue While
                        End If
                    End If
                    ' The shell prompt's trailing '#' is stripped; an empty response means cp
                    ' printed nothing and is taken as success, while any text is shown as the
                    ' error.
                    result = AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Trim.TrimEnd("#")
                    If result.Length <= 0 Then Exit While
                    If WaitInterval > 1 AndAlso
                        CMessageBox.Show("Error copying '" + localFile.Name + "' file to flash: " + result, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                        GoTo NextLocalFile
                    End If
                End While
                If dlgRestore IsNot Nothing Then
                    SetValueBarValue(dlgRestore.vbrFile, 50)
                    If Not InvokeRequired Then Application.DoEvents()
                End If

                'Request MD5SUM
                WaitInterval = 0
                Dim mfrMd5 As String
                While (True)
                    WaitInterval += 1
                    ' The checksum is read back from flash, not from /tmp, so it confirms the
                    ' final copy.
                    AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum " + QuoteShellArgument(remoteFile), 30000)
                    Do
                        If Not InvokeRequired Then Application.DoEvents()
                    Loop While Not AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete
                    If AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                        If AssociatedFrame.IsMfr1 AndAlso AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                            Try
                                WaitCommand("md5sum", AssociatedFrame, dlgRestore)
                            Catch ex As Exception
                                CMessageBox.Show(ex.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                If dlgRestore IsNot Nothing Then CloseForm(dlgRestore)
                                Return False
                            End Try
                        Else
                            If WaitInterval > 1 Then
                                If CMessageBox.Show("Error requesting MD5SUM of '" + localFile.Name + "' file: " + AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                                    GoTo NextLocalFile
                                End If
                            End If
                            Continue While
                        End If
                    End If
                    mfrMd5 = AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse
                    ' An empty reply is simply sent again, with no prompt and no attempt limit.
                    If mfrMd5.Length = 0 Then Continue While
                    Exit While
                End While
                ' md5sum prints the 32-character hex digest first, followed by the file name, so
                ' only those characters are compared with remoteMD5.
                If mfrMd5.Substring(0, 32) <> remoteMD5 Then
                    GoTo RetryUpload
                Else
                    If dlgRestore IsNot Nothing Then
                        SetValueBarValue(dlgRestore.vbrFile, 75)
                        If Not InvokeRequired Then Application.DoEvents()
                    End If
                    'Get Permissions from PermissionList
                    Dim curIndex As Integer = PermissionList.IndexOf(remoteFile)
                    ' PermissionList must hold four characters directly before each path. Those
                    ' four are sent to chmod verbatim ahead of the quoted path, so they carry the
                    ' mode and any separating space. The path found is the first occurrence in the
                    ' list.
                    Dim permission As String = PermissionList.Substring(curIndex - 4, 4 + remoteFile.Length)

                    'overwrite Permission for exceptions
                    If remoteFile.Contains("/usr/mux") Then
                        ' The rewrite affects only the chmod target, since the copy and checksum
                        ' already used the original path.
                        remoteFile = remoteFile.Replace("/usr/mux", "/user_flash/mux")
                        permission = permission.Replace("/usr/mux", "/user_flash/mux")
                    End If

                    'Remove from RAM
                    WaitInterval = 0
                    ' Deletes the staged copy in /tmp; on Mfr1 a timeout is resolved by
                    ' WaitCommand and ends the loop.
                    While (True)
                        WaitInterval += 1
                        Try
                            AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("rm " + QuoteShellArgument("/tmp/" + localFile.Name), 60000)
                        Catch ex As Exception
                            If AssociatedFrame.IsMfr1 AndAlso ex.Message.Contains("Timeout") Then
                                Try
                                    WaitCommand("rm", AssociatedFrame, dlgRestore)
                                    Exit While
                                Catch ex_TMO As Exception
                                    CMessageBox.Show(ex_TMO.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    If dlgRestore IsNot Nothing Then CloseForm(dlgRestore)
                                    Return False
                                End Try
                            End If

                            ' Any non-timeout error, or a timeout on other frame types, is retried
                            ' silently once and then prompted.
                            If WaitInterval > 1 Then
                                If CMessageBox.Show("Error removing " + localFile.Name + " from RAM: " + ex.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                                    GoTo NextLocalFile
                                End If
                            End If
                            GoTo NextRemoveAttempt
                        End Try

                        Exit While
NextRemoveAttempt:
                    End While

                    If dlgRestore IsNot Nothing Then
                        SetValueBarValue(dlgRestore.vbrFile, 90)
                        If Not InvokeRequired Then Application.DoEvents()
                    End If

                    'Set permissions (Chmod)
                    WaitInterval = 0
                    While (True)
                        WaitInterval += 1
                        Try
                            ' chmod gets five seconds; as with cp, an empty trimmed response is
                            ' success and any text is an error.
                            result = AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("chmod " + permission.Substring(0, 4) + QuoteShellArgument(permission.Substring(4)), 5000).Trim.TrimEnd("#")
                        Catch ex As Exception
                            If AssociatedFrame.IsMfr1 AndAlso ex.Message.Contains("Timeout") Then
                                Try
                                    WaitCommand("chmod", AssociatedFrame, dlgRestore)
                                    Exit While
                                Catch ex_TMO As Exception
                                    CMessageBox.Show(ex_TMO.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    If dlgRestore IsNot Nothing Then CloseForm(dlgRestore)
                                    Return False
                                End Try
                            End If
                            If WaitInterval > 1 Then
                                If CMessageBox.Show("Error assigning permission to '" + localFile.Name + "' file: " + ex.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                                    GoTo NextLocalFile
                                End If
                            End If
                            GoTo NextChmodAttempt
                        End Try

                        If (result.Length <= 0) Then Exit While

                        If WaitInterval > 1 AndAlso
                            CMessageBox.Show("Error assigning permission to '" + localFile.Name + "' file: " + result, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                            GoTo NextLocalFile
                        End If
NextChmodAttempt:
                    End While


                    If dlgRestore IsNot Nothing Then
                        SetValueBarValue(dlgRestore.vbrFile, 100)
                        ' A short pause so the full per-file bar is visible before it resets.
                        Wait(100)
                    End If
                    ' Checked again after the slowest steps, so a cancel takes effect before the
                    ' next file.
                    If CancelClickedOnRestoreDialog Then Return False
                End If
' Every file reaches this point, including skipped or failed ones, so the total bar reaches 100
' when totFileCount equals the files in the tree.
NextLocalFile:
                restoredFileCount += 1
                ' VB's / divides in floating point before the assignment, so 3 of 12 files gives
                ' 25 rather than 0.
                _RestorePercentage = restoredFileCount / totFileCount * 100
                If dlgRestore IsNot Nothing Then
                    SetValueBarValue(dlgRestore.vbrTotal, _RestorePercentage)
                    SetValueBarValue(dlgRestore.vbrFile, 0)
                    Wait(25)
                End If
            Next

            ' A local subfolder whose name appears in the remote listing goes straight to
            ' recursion; otherwise it is created first.
            For Each localChildDir As DirectoryInfo In localDirectory.GetDirectories
                For Each remoteChildDir As FtpListItem In childRemoteDirectories
                    If remoteChildDir.Name = localChildDir.Name Then GoTo RestoreChildDirectory
                Next

                'Create missing remote directory
                WaitInterval = 0
                While (True)
                    WaitInterval += 1
                    Try
                        ' A mkdir failure is retried silently once and then prompted. Declining
                        ' aborts the whole restore, because the files below it would have nowhere
                        ' to go.
                        AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("mkdir " + QuoteShellArgument(remoteDirectory + "/" + localChildDir.Name), 5000)
                    Catch ex As Exception
                        If WaitInterval > 1 Then
                            If CMessageBox.Show("Error creating '" + remoteDirectory + "/" + localChildDir.Name + "' directory: " + ex.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                                GoTo NextMkdirAttempt
                            End If
                            If dlgRestore IsNot Nothing Then CloseForm(dlgRestore)
                            Return False
                        End If
                        GoTo NextMkdirAttempt
                    End Try

                    Exit While
NextMkdirAttempt:
                End While
RestoreChildDirectory:
                ' Recurses with a one-element array. The shared counters keep advancing, and a
                ' False from any depth ends every level.
                If Not RestoreFiles(New DirectoryInfo() {localChildDir}, PermissionList, totFileCount, CancelEnabled, dlgRestore, backupMfr) Then Return False
            Next
        Next

        ' Reached only after every folder and subfolder has been processed without an abort.
        Return True
    End Function

    ''' <summary>
    ''' Wraps a value in single quotes and turns each embedded quote into '\'' (close, escaped
    ''' quote, reopen). For example, it's becomes 'it'\''s', and Nothing becomes ''.
    ''' </summary>
    Private Shared Function QuoteShellArgument(ByVal value As String) As String
        Return "'" + If(value, "").Replace("'", "'\''") + "'"
    End Function

End Class
