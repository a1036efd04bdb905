' Uploads a list of update files to a remote device over FTP, checks each copy with md5sum over
' Telnet, copies it to its destination folder, deletes the temporary copy and sets its
' permissions. UpdateFiles takes each file through a fixed sequence: rewrite an ekmfr.txt file
' with the frame's network settings, upload to /tmp, verify the /tmp copy, create missing
' destination folders, cp to the destination, verify the destination copy, rm the /tmp copy, then
' chmod 777. Each Telnet command uses the same pattern: WriteAsync, then poll with DoEvents while
' echoing output to the dialog terminal until AsyncComplete or an error message appears, then
' inspect AsyncErrorMessage and AsyncResponse. The terminal text is rewritten to the log file
' after most steps. Any failure the user does not retry closes the dialog and returns False.
' QuoteShellArgument makes every remote path a single shell word.
Imports System.Net.NetworkInformation
Imports System.Security.AccessControl
Imports System.Threading
Imports MiveTro.CommonCommunicationProtocols
Imports MyClasses.Mainframe
Imports MyClasses.CommunicationProtocols
Imports ImageButton
Imports MyControls
Imports MyControls.ReadOnlyComboBox
Imports Update_Downloader.UpdatePackage
Imports Renci

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " System control Functions "
#Region " Update Functions "
#Region " General "
    ''' <summary>
    ''' Returns True once every file has passed all steps. Each failure path closes dlgUpdate before
    ''' returning False, and most of them also append the error text to LogFile. The Telnet and FTP
    ''' sessions of mfr.AssociatedFrame must already be usable, because the Telnet session is only
    ''' reconnected inside the md5sum steps.
    ''' </summary>
    Private Function UpdateFiles(ByVal mfr As GraphicMainframe, Files As List(Of UpdatePackage.File),
                                 ByVal dlgUpdate As dlgUpdate, ByVal LogFile As String) As Boolean

        SetText(dlgUpdate.lbl1, "Updating files ...")
        SetText(dlgUpdate.lbl2, "")
        SetImage(dlgUpdate.pct, My.Resources.upload)
        ' Each file moves the bar five times: after the upload, the /tmp hash check, cp, the
        ' destination hash check and chmod. A hash mismatch first steps the bar back by one so
        ' that repeating the step does not overshoot. For example, 3 files give a maximum of 15.
        SetProgressBarMaximum(dlgUpdate.pBar, Files.Count * 5)
        SetProgressBarValue(dlgUpdate.pBar, 0)
        Application.DoEvents()
        ' One MD5 provider serves every file. Its output is compared with the remote md5sum
        ' digest.
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
        For n As Byte = 0 To Files.Count - 1
            ' Name may start with backslashes, which are trimmed, so ContainerFolder must end with
            ' a separator. For example, "C:\pkg\" plus "\bin\app" gives "C:\pkg\bin\app", and f is
            ' "app".
            Dim localFile As String = Files(n).ContainerFolder & Files(n).Name.TrimStart("\"c)
            Dim f As String = My.Computer.FileSystem.GetName(Files(n).Name)
            ' The file's IP address, netmask and gateway values are replaced with the main board's
            ' current values. The file is rewritten before the hash is computed, so the uploaded
            ' bytes and the expected digest both reflect the new values.
            If localFile.EndsWith("ekmfr.txt") Then
                Dim txt As New TextFile(localFile)
                txt.Variables("IP address").CurrentValue = mfr.AssociatedFrame.MainBoard.Variables("IP address").CurrentValue
                txt.Variables("IP netmask").CurrentValue = mfr.AssociatedFrame.MainBoard.Variables("IP netmask").CurrentValue
                txt.Variables("GW address").CurrentValue = mfr.AssociatedFrame.MainBoard.Variables("GW address").CurrentValue
                IO.File.Delete(localFile)
                Dim fp As New IO.StreamWriter(localFile)
                ' Each line ends with a bare LF instead of CRLF, so the device receives Unix line
                ' endings.
                For Each l In txt.GetLines
                    fp.Write(l & ControlChars.Lf)
                Next
                fp.Flush()
                fp.Close()
            End If
            ' The staging path uses only the file name under /tmp. Files are processed one after
            ' another, and each staging copy is removed before the next file starts.
            Dim b_Path As String = "/tmp/" & f
            ' The digest is formatted as 32 lowercase hex digits without dashes, the same form
            ' md5sum prints. This lets it be compared directly with the start of the remote
            ' response. The same digest checks both the /tmp copy and the destination copy.
            Dim hash As String = BitConverter.ToString(md5.ComputeHash(System.IO.File.ReadAllBytes(localFile))).Replace("-", "").ToLower
            ' j counts consecutive empty or too-short md5sum responses. tmpMismatch and
            ' flashMismatch count digest mismatches for this file. All three are declared inside
            ' the loop, so each file starts from zero.
            Dim j As Byte = 0
            Dim tmpMismatch As Byte = 0
            Dim flashMismatch As Byte = 0
            AddLineToTerminal(dlgUpdate.TerminalPane1, "Uploading " & f & " ... ")
            ' The log is overwritten with the full terminal text, so it mirrors the terminal. On
            ' failure the error text is appended after it.
            IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
' toptmp is also the target when the /tmp digest does not match, so a mismatch re-uploads the
' file. On an exception, Retry repeats the upload and Cancel aborts the whole update.
toptmp:     Try
                mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadFile(localFile, b_Path, True)
            Catch ex As Exception
                If CMessageBox.Show("Error uploading " & Files(n).Name & " file: " & ex.Message, mfr.GraphProperties.Label, _
                                    MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then GoTo toptmp
                CloseForm(dlgUpdate)
                IO.File.AppendAllText(LogFile, ex.Message)
                Return False
            End Try
            ' Appends "done" to the "Uploading ..." line instead of starting a new line.
            SetLastLineOnTerminal(dlgUpdate.TerminalPane1, dlgUpdate.TerminalPane1.LastLine & "done")
            AddLineToTerminal(dlgUpdate.TerminalPane1, "")
            AddLineToTerminal(dlgUpdate.TerminalPane1, "")
            SetProgressBarValue(dlgUpdate.pBar, dlgUpdate.pBar.Value + 1)
            Application.DoEvents()
            IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
            j = 0
' Asks the device for the digest of the staging copy. Every retry path for this check comes back
' to this label and re-sends the command.
toptmp2:    mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum " & QuoteShellArgument(b_Path), 15000)
' Polling loop: pumps UI messages and echoes the latest output, with the "# " prompt text
' stripped, to the terminal. It loops until the command completes or an error message is set.
waittmp2:   Application.DoEvents()
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                For Each c As Char In mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                    AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                Next
            End If
            If Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete AndAlso Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then GoTo waittmp2
            IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
            ' Error handling has three cases. A dropped connection is reopened with the stored
            ' credentials and the command is re-sent. A timeout is passed to WaitCommandOnUpdate,
            ' and if that throws, the update aborts; if it returns, the response checks below run.
            ' Any other error gets Retry or Cancel.
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                    Try
                        mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Common.Mfr2SyremexPassword)
                    Catch ex As Exception
                        If CMessageBox.Show("Error while requesting md5sum of " & f & ": " & ex.Message, mfr.GraphProperties.Label, _
                                MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then GoTo toptmp2
                        CloseForm(dlgUpdate)
                        IO.File.AppendAllText(LogFile, ex.Message)
                        Return False
                    End Try
                    GoTo toptmp2
                ElseIf mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                    Try
                        WaitCommandOnUpdate("md5sum", mfr.AssociatedFrame, dlgUpdate)
                    Catch ex As Exception
                        CMessageBox.Show(ex.Message, mfr.GraphProperties.Label, _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        CloseForm(dlgUpdate)
                        IO.File.AppendAllText(LogFile, ex.Message)
                        Return False
                    End Try
                Else
                    If CMessageBox.Show("Error requesting md5sum of " & f & ": " & mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, mfr.GraphProperties.Label, _
                            MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then
                        GoTo toptmp2
                    Else
                        IO.File.AppendAllText(LogFile, mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                        CloseForm(dlgUpdate)
                        Return False
                    End If
                End If
            End If
            ' An empty response first waits and re-sends; the second one asks the user. For
            ' example, j goes 0 to 1, there is a wait and a re-send, then j goes 1 to 2 and the
            ' prompt appears. Retry resets j to 0.
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length = 0 Then
                j = j + 1
                If j = 2 Then
                    If CMessageBox.Show("Error requesting md5sum of " & f & ": no response.", mfr.GraphProperties.Label, _
                        MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then
                        j = 0
                        GoTo toptmp2
                    Else
                        CloseForm(dlgUpdate)
                        IO.File.AppendAllText(LogFile, "no response.")
                        Return False
                    End If
                Else
                    Wait(3000)
                    GoTo toptmp2
                End If
            ElseIf mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 32 Then
                j = j + 1
                If j = 2 Then
                    If CMessageBox.Show("Error requesting md5sum of " & f & ": wrong response.", mfr.GraphProperties.Label, _
                        MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then
                        j = 0
                        GoTo toptmp2
                    Else
                        CloseForm(dlgUpdate)
                        IO.File.AppendAllText(LogFile, "wrong response.")
                        Return False
                    End If
                Else
                    GoTo toptmp2
                End If
            ElseIf mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Contains("No such file") Then
                GoTo toptmp2
            End If
            ' md5sum prints the digest first, so the first 32 characters are compared with the
            ' local hash. The first mismatch undoes the upload's progress step and uploads again
            ' from toptmp. The second mismatch for this file aborts, because tmpMismatch is not
            ' reset by the re-upload.
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Substring(0, 32) <> hash Then
                tmpMismatch = tmpMismatch + 1
                If tmpMismatch = 2 Then
                    CloseForm(dlgUpdate)
                    CMessageBox.Show("Error uploading " & f & " file: MD5SUM no match.", mfr.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    IO.File.AppendAllText(LogFile, "no match.")
                    Return False
                Else
                    SetProgressBarValue(dlgUpdate.pBar, dlgUpdate.pBar.Value - 1)
                    GoTo toptmp
                End If
            End If
            AddLineToTerminal(dlgUpdate.TerminalPane1, "")
            SetProgressBarValue(dlgUpdate.pBar, dlgUpdate.pBar.Value + 1)
            IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
            ' Creates any missing folders along DestinationPath, one level at a time. For
            ' "/opt/app/bin/", folders is {"opt","app","bin"}. With k=0, "/opt" is listed and
            ' searched for "app"; with k=1, "/opt/app" is listed and searched for "bin". Only the
            ' folders below the first component are checked and created.
            Dim folders As String() = Files(n).DestinationPath.Trim("/"c).Split("/"c)
            Dim c_Path As String = ""
            For k As Integer = 0 To folders.Length - 2
                c_Path &= "/" & folders(k)
                Dim listItems() As MyClasses.CommunicationProtocols.FtpClient.FtpListItem
toplist3:       Try
                    ' If the listing fails, Retry lists the same directory again and Cancel
                    ' aborts.
                    listItems = mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.GetList(c_Path, True)
                Catch ex As Exception
                    If CMessageBox.Show("Error listing " & c_Path & " directory: " & ex.Message, mfr.GraphProperties.Label, _
                            MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then GoTo toplist3
                    CloseForm(dlgUpdate)
                    IO.File.AppendAllText(LogFile, ex.Message)
                    Return False
                End Try
                For Each l As MyClasses.CommunicationProtocols.FtpClient.FtpListItem In listItems
                    ' Any entry with a matching name counts as present, and the loop moves on to
                    ' the next level without running mkdir.
                    If l.Name = folders(k + 1) Then GoTo nextfolder3
                Next
' Creates the missing folder. This step has no reconnect branch: only timeouts go to
' WaitCommandOnUpdate, and other errors get Retry or Cancel.
topcd3:         mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("mkdir " & QuoteShellArgument(c_Path & "/" & folders(k + 1)), 5000)
waitcd3:        Application.DoEvents()
                If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                    For Each c As Char In mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                        AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                    Next
                End If
                If Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete AndAlso Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then GoTo waitcd3
                If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                        Try
                            WaitCommandOnUpdate("mkdir", mfr.AssociatedFrame, dlgUpdate)
                        Catch ex As Exception
                            CMessageBox.Show(ex.Message, mfr.GraphProperties.Label, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            CloseForm(dlgUpdate)
                            IO.File.AppendAllText(LogFile, ex.Message)
                            Return False
                        End Try
                    Else
                        If CMessageBox.Show("Error creating " & c_Path & "/" & folders(k + 1) & " directory:" & mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, mfr.GraphProperties.Label, _
                                MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then
                            GoTo topcd3
                        Else
                            CloseForm(dlgUpdate)
                            IO.File.AppendAllText(LogFile, mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                            Return False
                        End If
                    End If
                End If
                ' A successful mkdir leaves at most two characters of output, so anything longer
                ' is treated as an error message. The text shown is every character except the
                ' final one.
                If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 2 Then
                    Dim errormessage As String = ""
                    For e As Integer = 0 To mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length - 2
                        errormessage &= mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Chars(e)
                    Next
                    If CMessageBox.Show("Error creating " & c_Path & "/" & folders(k + 1) & " directory:" & errormessage, mfr.GraphProperties.Label, _
                                    MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then GoTo topcd3
                    CloseForm(dlgUpdate)
                    IO.File.AppendAllText(LogFile, errormessage)
                    Return False
                Else
                    AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                    IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
                End If
' Jump target for a folder that already exists. Execution continues with the next level.
nextfolder3:
            Next
            ' DestinationPath is concatenated directly with the file name, so it must end with
            ' "/".
            Dim r_Path As String = Files(n).DestinationPath & f
' Copies the verified staging file to its destination. This command has a much larger timeout than
' the other commands. A destination mismatch also returns here to copy again from the
' still-present /tmp file.
toptmp3:    mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cp " & QuoteShellArgument(b_Path) & " " & QuoteShellArgument(r_Path), 240000)
waittmp3:   Application.DoEvents()
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                For Each c As Char In mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                    AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                Next
            End If
            If Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete AndAlso Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then GoTo waittmp3
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                    Try
                        WaitCommandOnUpdate("cp", mfr.AssociatedFrame, dlgUpdate)
                    Catch ex As Exception
                        CMessageBox.Show(ex.Message, mfr.GraphProperties.Label, _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        CloseForm(dlgUpdate)
                        IO.File.AppendAllText(LogFile, ex.Message)
                        Return False
                    End Try
                Else
                    If CMessageBox.Show("Error copying " & f & " file to flash:" & mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage & vbNewLine & _
                        "Press Retry to copy the file again.", mfr.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then
                        GoTo toptmp3
                    Else
                        CloseForm(dlgUpdate)
                        IO.File.AppendAllText(LogFile, mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                        Return False
                    End If
                End If
            End If
            ' Output longer than two characters is treated as a cp error, with the last two
            ' characters dropped from the message. Retry repeats the copy.
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 2 Then
                Dim errormessage As String = mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Substring(0, mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length - 2)
                If CMessageBox.Show("Error copying " & f & " file to flash:" & errormessage & vbNewLine & _
                    "Press Retry to copy the file again.", mfr.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then
                    GoTo toptmp3
                Else
                    CloseForm(dlgUpdate)
                    Return False
                End If
            Else
                AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                SetProgressBarValue(dlgUpdate.pBar, dlgUpdate.pBar.Value + 1)
                IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
                ' Resets j so the destination md5sum check starts its own count of empty or short
                ' responses.
                j = 0
            End If
' Verifies the destination copy against the same local hash. The reconnect, timeout, empty and
' too-short handling works the same way as the /tmp check.
toptmp4:    mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum " & QuoteShellArgument(r_Path), 15000)
waittmp4:   Application.DoEvents()
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                For Each c As Char In mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                    AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                Next
            End If
            If Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete AndAlso Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then GoTo waittmp4
            IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                    Try
                        mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Common.Mfr2SyremexPassword)
                    Catch ex As Exception
                        If CMessageBox.Show("Error requesting md5sum of " & f & " file: " & ex.Message, mfr.GraphProperties.Label, _
                                MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then GoTo toptmp4
                        CloseForm(dlgUpdate)
                        IO.File.AppendAllText(LogFile, ex.Message)
                        Return False
                    End Try
                    GoTo toptmp4
                ElseIf mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                    Try
                        WaitCommandOnUpdate("md5sum", mfr.AssociatedFrame, dlgUpdate)
                    Catch ex As Exception
                        CMessageBox.Show(ex.Message, mfr.GraphProperties.Label, _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        CloseForm(dlgUpdate)
                        IO.File.AppendAllText(LogFile, ex.Message)
                        Return False
                    End Try
                Else
                    ' On Retry the command is re-sent. Otherwise the error is appended to the log,
                    ' and the dialog is closed before returning False.
                    If CMessageBox.Show("Error requesting md5sum of " & f & " file: " & mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, mfr.GraphProperties.Label, _
                            MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then GoTo toptmp4 Else _
                         IO.File.AppendAllText(LogFile, mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    CloseForm(dlgUpdate)
                    Return False
                End If
            End If
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length = 0 Then
                j = j + 1
                If j = 2 Then
                    If CMessageBox.Show("Error requesting md5sum of " & f & " file: no response.", mfr.GraphProperties.Label, _
                        MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then
                        j = 0
                        GoTo toptmp4
                    Else
                        CloseForm(dlgUpdate)
                        IO.File.AppendAllText(LogFile, "no response.")
                        Return False
                    End If
                Else
                    Wait(3000)
                    GoTo toptmp4
                End If
            ElseIf mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 32 Then
                j = j + 1
                If j = 2 Then
                    If CMessageBox.Show("Error requesting md5sum of " & f & " file: wrong response.", mfr.GraphProperties.Label, _
                        MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then
                        j = 0
                        GoTo toptmp4
                    Else
                        CloseForm(dlgUpdate)
                        IO.File.AppendAllText(LogFile, "wrong response.")
                        Return False
                    End If
                Else
                    GoTo toptmp4
                End If
            ElseIf mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Contains("No such file") Then
                GoTo toptmp4
            End If
            ' The first mismatch undoes the cp progress step and copies again from toptmp3. This
            ' works because the /tmp copy is removed only after this check passes. A second
            ' mismatch for this file aborts.
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Substring(0, 32) <> hash Then
                flashMismatch = flashMismatch + 1
                If flashMismatch = 2 Then
                    CloseForm(dlgUpdate)
                    CMessageBox.Show("Error copying " & f & " file to flash: MD5SUM no match." & vbNewLine & "Press Retry to copy the file again.", mfr.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    IO.File.AppendAllText(LogFile, "no match.")
                    Return False
                Else
                    SetProgressBarValue(dlgUpdate.pBar, dlgUpdate.pBar.Value - 1)
                    GoTo toptmp3
                End If
            Else
                AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                SetProgressBarValue(dlgUpdate.pBar, dlgUpdate.pBar.Value + 1)
                IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
            End If
' Deletes the staging copy only after both digest checks have passed.
toptmp6:    mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("rm " & QuoteShellArgument(b_Path), 5000)
waittmp6:   Application.DoEvents()
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                For Each c As Char In mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                    AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                Next
            End If
            If Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete AndAlso Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then GoTo waittmp6
            IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                    Try
                        WaitCommandOnUpdate("rm", mfr.AssociatedFrame, dlgUpdate)
                    Catch ex As Exception
                        CMessageBox.Show(ex.Message, mfr.GraphProperties.Label, _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        CloseForm(dlgUpdate)
                        IO.File.AppendAllText(LogFile, ex.Message)
                        Return False
                    End Try
                Else
                    If CMessageBox.Show("Error removing " & f & " file from ram: " & mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, mfr.GraphProperties.Label, _
                        MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then
                        GoTo toptmp6
                    Else
                        CloseForm(dlgUpdate)
                        IO.File.AppendAllText(LogFile, mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                        Return False
                    End If
                End If
            End If
            ' For this step an empty response is a failure that aborts without offering a retry.
            ' Any non-empty response is taken as success.
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length = 0 Then
                CloseForm(dlgUpdate)
                CMessageBox.Show("Error removing " & f & " file from ram: no response.", mfr.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            Else
                AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
' Sets mode 777 on the destination file. The path is built the same way as r_Path.
toptmp7:        mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("chmod 777 " & QuoteShellArgument(Files(n).DestinationPath & f), 5000)
waittmp7:       Application.DoEvents()
                If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                    For Each c As Char In mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                        AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                    Next
                End If
                If Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete AndAlso Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then GoTo waittmp7
                IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
                If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                        Try
                            WaitCommandOnUpdate("chmod", mfr.AssociatedFrame, dlgUpdate)
                        Catch ex As Exception
                            CMessageBox.Show(ex.Message, mfr.GraphProperties.Label, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            CloseForm(dlgUpdate)
                            IO.File.AppendAllText(LogFile, ex.Message)
                            Return False
                        End Try
                    Else
                        If CMessageBox.Show("Error assigning permissions to " & f & " file: " & mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, mfr.GraphProperties.Label, _
                                MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Retry Then
                            GoTo toptmp7
                        Else
                            CloseForm(dlgUpdate)
                            IO.File.AppendAllText(LogFile, mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                            Return False
                        End If
                    End If
                End If
                ' As with mkdir, output longer than two characters is treated as an error, with
                ' the final character dropped. Here it aborts immediately without offering a
                ' retry.
                If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 2 Then
                    Dim errormessage As String = ""
                    For e As Integer = 0 To mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length - 2
                        errormessage &= mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Chars(e)
                    Next
                    CloseForm(dlgUpdate)
                    CMessageBox.Show("Error assigning permissions to " & f & " file:" & errormessage, mfr.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    IO.File.AppendAllText(LogFile, errormessage)
                    Return False
                Else
                    AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                    ' Fifth and last progress step for this file.
                    SetProgressBarValue(dlgUpdate.pBar, dlgUpdate.pBar.Value + 1)
                    IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
                End If
            End If
        Next
        ' Reached only after every file has passed all steps. The bar maximum is reset, the image
        ' is hidden and there is a short wait before returning True.
        SetProgressBarMaximum(dlgUpdate.pBar, 100)
        SetVisible(dlgUpdate.pct, False)
        Wait(300)
        Return True
    End Function

    ''' <summary>
    ''' Wraps the value in single quotes so spaces and shell metacharacters stay literal on the
    ''' device. Each embedded quote becomes '\'' (close the quote, add an escaped quote, reopen the
    ''' quote). For example, it's becomes 'it'\''s'.
    ''' </summary>
    Private Shared Function QuoteShellArgument(ByVal value As String) As String
        Return "'" & value.Replace("'", "'\''") & "'"
    End Function
#End Region
#End Region
#End Region
End Class
