' Drives an update of a connected device over a Telnet shell session and an FTP session, moving
' through fixed stages: staging the flashcp and flash_eraseall tools in /tmp, saving network
' settings into a jffs2 partition, then uploading, md5-checking and flashing kernel, file system
' and matrix images. Each shell command is sent with WriteAsync and polled with
' Application.DoEvents until AsyncComplete or AsyncErrorMessage is set, and its output is echoed
' into the dialog's terminal pane. After most steps the log file is rewritten from its starting
' text plus the whole terminal text. Stages hand control forward through labels, and GoTo jumps
' back to a label for retries.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Syremex"

#Region "Update2 Mfr2"

    ''' <summary>
    ''' Returns 0 when every requested stage finished and the network backup either succeeded or was
    ''' not needed because no file system image was given. Returns 4 when the stages finished but
    ''' the backup was skipped or abandoned. Failures return 1 before the kernel is flashed. After a
    ''' kernel flash, file system failures return 3 and matrix failures return 2, except a matrix
    ''' flash session error, which returns 3. A failed file system erase returns 2 in either case.
    ''' Each image is optional, and a Nothing file skips its stage.
    ''' </summary>
    Private Function UpdateEkMfr2(ByVal EkMfr2 As UpdatePackage.EKMFR2, ByVal CurrentFileSystemRev As MyClasses.FirmwareRevision, ByVal dlgUpdate As dlgUpdate, ByVal LogFile As String) As Integer

        ' UdLContent holds the log as it was on entry. Every later WriteAllText writes this
        ' snapshot followed by the full terminal text, so the log can be rewritten on every poll
        ' without the terminal output being written twice.
        Dim UdLContent As String = IO.File.ReadAllText(LogFile)

        ' KernelUpdated is form-level state. It is cleared here and set only after an uploaded
        ' kernel image passes its md5 check. That check comes before flashing, so KernelUpdated
        ' can be True even when the flash itself later fails.
        KernelUpdated = False

        SetText(dlgUpdate, UpdateFormText)
        SetVisible(dlgUpdate.pBar, True)
        SetProgressBarValue(dlgUpdate.pBar, 0)
        SetText(dlgUpdate.lbl2, "Collecting files")
        SetImage(dlgUpdate.pct, My.Resources.wait)
        SetVisible(dlgUpdate.pct, True)
        ' Centers the dialog over the main form. With Me.Left 100, Me.Width 800 and a 400-wide
        ' dialog, Left becomes 100 + (800 - 400) / 2 = 300. CInt rounds the half pixel left over
        ' when the width difference is odd.
        SetLeft(dlgUpdate, CInt(Me.Left + ((Me.Width - dlgUpdate.Width) / 2)))
        SetTop(dlgUpdate, CInt(Me.Top + ((Me.Height - dlgUpdate.Height) / 2)))

        ' The dialog may already be open from an earlier call, so it is shown only when hidden.
        If Not dlgUpdate.Visible Then
            Call ShowUpdateDialog(dlgUpdate)
        End If

        ' Pumps pending window messages so the dialog paints before the Telnet work begins. The
        ' same call inside every polling loop keeps the form responsive while those loops spin.
        Application.DoEvents()

        SetEnable(dlgUpdate.lnkMoreDetails, True)

        Dim Retry, i As Integer

        ' Response holds echoed text for short commands and the accumulated flashcp or
        ' flash_eraseall output in the flash loops. RcdResponse is used only by the kernel md5
        ' loop.
        Dim Response As String
        Dim RcdResponse As String
        ' CurrentSvn and NewSvn hold kernel numbers parsed from /proc/version and from the kernel
        ' image file name.
        Dim CurrentSvn As Integer
        Dim NewSvn As Integer

        '================================================================================

        Dim FullPath As String
        ' FileNameMd5, FileMD5 and TempPath are reassigned by each image stage. They hold the
        ' space-free remote name, the local lowercase hex digest and the /tmp path on the device.
        Dim FileNameMd5 As String
        Dim FileMD5 As String
        Dim TempPath As String
        Dim UsableRam As Integer

        '================================================================================

        Dim NewFSRev As MyClasses.FirmwareRevision
        Dim Received As String
        Dim RcvChar As Char
        ' indexB and PercentComplete drive the flash read loops. indexB counts the characters
        ' already echoed, and PercentComplete holds the last percentage parsed from the terminal.
        Dim indexB As Integer
        Dim PercentComplete As Integer
        Dim Start As DateTime
        Dim MaxBusyTime As TimeSpan

        '================================================================================

        If Not UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
            ' Connects the Telnet session only if it is not already open. A failed Connect asks
            ' Retry or Cancel. Retry loops back to Connect, while Cancel appends the session's
            ' AsyncErrorMessage to the log and returns 1. Exit Do is reached only when Connect
            ' returns without throwing.
            Do
                Try
                    UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Common.Mfr2SyremexPassword)
                Catch ex As Exception
                    If MyControls.CMessageBox.Show("Error opening connection", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                        Continue Do
                    Else
                        File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                        Return 1
                    End If
                End Try
                Exit Do
            Loop
        End If

        Retry = 0

        ' This is the first of four staging commands, which copy flashcp and flash_eraseall from
        ' /usr/bin into /tmp and make them executable. The flash and erase stages later run them
        ' as /tmp/flashcp and /tmp/flash_eraseall. All four steps share one retry rule. Retry is 1
        ' on the first pass, so a first error loops silently. From the second error on, the user
        ' picks Retry or Cancel, and Cancel logs the error and returns 1.
        Do
            Retry += 1
            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cp /usr/bin/flashcp /tmp/.", 5000)

            Do
                Application.DoEvents()
                ' Output is echoed only once AsyncResponse holds something. The shell prompt "# "
                ' is removed from the hot response text before each character goes to the terminal
                ' pane.
                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                    Response = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                    For Each c As Char In Response
                        AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                    Next
                End If
                ' The log is flushed on every poll, so the file on disk tracks the terminal while
                ' a command is still running.
                File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)
            Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

            ' The inner loop ends on either completion or an error. Only a non-empty
            ' AsyncErrorMessage counts as failure; text the command printed is not inspected here.
            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If Retry > 1 AndAlso MyControls.CMessageBox.Show("Error copying flashcp file to RAM: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    Return 1
                Else
                    Continue Do
                End If
            End If
            Exit Do
        Loop

        ' The bar moves to 33, 66 and 99 after the first three staging steps, and the fourth step
        ' leaves it at 99. An empty terminal line separates each command's output.
        SetProgressBarValue(dlgUpdate.pBar, 33)
        AddLineToTerminal(dlgUpdate.TerminalPane1, "")
        File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

        '================================================================================

        Retry = 0

        Do
            Retry += 1
            ' Same pattern as the copy above: chmod 777 on the copied flashcp so it can run from
            ' /tmp.
            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("chmod 777 /tmp/flashcp", 5000)

            Do
                Application.DoEvents()
                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                    Response = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                    For Each c As Char In Response
                        AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                    Next
                End If
                File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)
            Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If Retry > 1 AndAlso MyControls.CMessageBox.Show("Error assigning permission to flashcp file: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    Return 1
                Else
                    Continue Do
                End If
            End If
            Exit Do
        Loop

        SetProgressBarValue(dlgUpdate.pBar, 66)
        AddLineToTerminal(dlgUpdate.TerminalPane1, "")
        File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

        '================================================================================

        Retry = 0

        Do
            Retry += 1
            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cp /usr/bin/flash_eraseall /tmp/.", 5000)

            Do
                Application.DoEvents()
                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                    Response = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                    For Each c As Char In Response
                        AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                    Next
                End If
                File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)
            Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If Retry > 1 AndAlso MyControls.CMessageBox.Show("Error copying flash_eraseall file to RAM: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    Return 1
                Else
                    Continue Do
                End If
            End If
            Exit Do
        Loop

        SetProgressBarValue(dlgUpdate.pBar, 99)
        AddLineToTerminal(dlgUpdate.TerminalPane1, "")

        '================================================================================

        Retry = 0

        Do
            Retry += 1
            ' The last staging step makes flash_eraseall executable for the erase stage that
            ' follows the file system flash.
            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("chmod 777 /tmp/flash_eraseall", 5000)

            Do
                Application.DoEvents()
                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                    Response = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                    For Each c As Char In Response
                        AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                    Next
                End If
                File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)
            Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If Retry > 1 AndAlso MyControls.CMessageBox.Show("Error assigning permission to flash_eraseall file: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    Return 1
                Else
                    Continue Do
                End If
            End If
            Exit Do
        Loop

        '================================================================================

        Dim Ok As Boolean = False
        ' Ok tracks only the network backup. It starts False and becomes True when the backup's
        ' md5 matches, or when no file system image was given. At the end it alone decides between
        ' 0 and 4.
        Dim NetSectionFound As Boolean
        Dim NetList2 As List(Of String)
        Dim NewAddressFile As String
        Dim Bytes() As Byte
        Dim DelMD5 As String
        Dim NewMD5 As String

        If Not EkMfr2.FileSystemFile Is Nothing Then
            ' The new file system revision comes from the image file name. ".squashfs" is removed
            ' and the piece between the first and second underscore is kept, so
            ' "rootfs_2.01.squashfs" gives "2.01". A name without an underscore throws
            ' IndexOutOfRangeException here. NewFSRev is assigned only on this path. It is read
            ' again at mfr2_fs, which reaches that comparison only when a file system image
            ' exists, so this line has always run first.
            NewFSRev = New MyClasses.FirmwareRevision(My.Computer.FileSystem.GetName(EkMfr2.FileSystemFile).Replace(".squashfs", "").Split("_")(1))


            ' The backup runs only when the new revision is 1.99 or higher. For lower revisions
            ' nothing is saved and Ok stays False, so a run that otherwise succeeds returns 4.
            If NewFSRev.IsGreaterOrEqualsTo("1.99") Then

                SetText(dlgUpdate.lbl2, "Save current network config ...")
                SetProgressBarValue(dlgUpdate.pBar, 0)
                Application.DoEvents()

                ' Creates the mount point for the flash partition that will hold address_backup.
                ' From here on, each failure appends its text to the log and shows an OK/Cancel
                ' message. OK abandons the backup and jumps to MFR2 with Ok still False; Cancel
                ' returns 1.
                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("mkdir /tmp/ufs2", 5000)

                Do
                    Application.DoEvents()
                    If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                        Response = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                        For Each c As Char In Response
                            AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                        Next
                    End If
                    File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

                Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    If MessageBox.Show(GetFailureMessageOnIpAddressBackup(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage), UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.Cancel Then
                        GoTo MFR2
                    Else
                        Return 1
                    End If
                End If

                ' The backup bar moves in quarters: 25 after mkdir, 50 after mount, 75 after the
                ' upload and 100 once the md5 matches.
                SetProgressBarValue(dlgUpdate.pBar, 100 * (1 / 4))

                ' Mounts /dev/mtdblock3 as jffs2 on /tmp/ufs2, so a file moved there lands on that
                ' partition.
                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("mount -t jffs2 /dev/mtdblock3 /tmp/ufs2", 5000)

                Do
                    Application.DoEvents()
                    If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                        Response = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                        For Each c As Char In Response
                            AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                        Next
                    End If
                    File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

                Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    If MessageBox.Show(GetFailureMessageOnIpAddressBackup(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage), UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.Cancel Then
                        GoTo MFR2
                    Else
                        Return 1
                    End If
                End If

                ' A successful mount prints nothing. Any output left after the prompt is removed
                ' is therefore treated as a mount error and shown as the failure text.
                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Replace("# ", "").Length > 0 Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse)
                    If MessageBox.Show(GetFailureMessageOnIpAddressBackup(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Replace("# ", "")), UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.Cancel Then
                        GoTo MFR2
                    Else
                        Return 1
                    End If
                End If

                SetProgressBarValue(dlgUpdate.pBar, 100 * (2 / 4))

                ' Collects the network settings from the main board's text file. Scanning starts
                ' after the first line beginning ">Network", keeps each following line that begins
                ' ">>", and stops at the next line that begins with a single ">". For the lines
                ' ">Network", ">>a", ">>b", ">Other", the list holds ">>a" and ">>b". Without a
                ' ">Network" line the list stays empty and the uploaded content is empty.
                Dim FileS As String() = UpdatingFrame.AssociatedFrame.MainBoard.GetTextFile.GetLines
                NetList2 = New List(Of String)
                NetSectionFound = False

                For Each FileCnt As String In FileS
                    If Not NetSectionFound Then
                        If FileCnt.StartsWith(">Network") Then
                            NetSectionFound = True
                        End If
                    ElseIf FileCnt.StartsWith(">>") Then
                        NetList2.Add(FileCnt)
                    ElseIf FileCnt.StartsWith(">") Then
                        Exit For
                    End If
                Next

                NewAddressFile = ""

                For Each Cnt As String In NetList2

                    If Cnt.Contains("@") Then
                        Dim FirstIndex As Integer = Cnt.IndexOf("@")
                        Dim SpaceAfterAt As Integer = Cnt.IndexOf("(") - FirstIndex - 1
                        Cnt = Cnt.Replace("@", "^")
                        Cnt = Cnt.Insert(FirstIndex + 1, StrDup(15 - SpaceAfterAt, " "))
                    End If

                    ' Lines are joined with bare line feeds, and every line, including the last,
                    ' is followed by vbLf.
                    NewAddressFile = NewAddressFile & Cnt & vbLf
                Next

                ' These UTF-8 bytes are both uploaded and hashed locally at the md5 step, so the
                ' comparison covers exactly what was sent.
                Bytes = System.Text.Encoding.UTF8.GetBytes(NewAddressFile)

                AddLineToTerminal(dlgUpdate.TerminalPane1, "Uploading address_backup ... ")
                Application.DoEvents()

                File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

                ' Upload retry: the first FTP exception retries silently, and the second shows
                ' OK/Cancel. OK abandons the backup through MFR2 and Cancel returns 1. The file
                ' goes to /tmp first and is moved into the mounted partition afterwards.
                Retry = 0
                Do
                    Retry += 1

                    UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStreamAsync(Bytes, "/tmp/address_backup")

                    ' Waits until the FTP session reports 100 percent or stores an exception.
                    Do
                        Application.DoEvents()
                    Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage = 100 OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing

                    If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then
                        If Retry > 1 Then
                            File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message)
                            If MessageBox.Show(GetFailureMessageOnIpAddressBackup(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message), UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.Cancel Then
                                GoTo MFR2
                            Else
                                Return 1
                            End If
                        Else
                            Continue Do
                        End If
                    End If

                    Exit Do
                Loop

                SetProgressBarValue(dlgUpdate.pBar, 100 * (3 / 4))


                ' Moves the uploaded file onto the mounted partition. This wait loop echoes
                ' nothing while polling; the full AsyncResponse is echoed once the command ends.
                ' As with mount, any output left after mv beyond the prompt counts as failure.
                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("mv /tmp/address_backup /tmp/ufs2/address_backup", 5000)

                Do
                    Application.DoEvents()
                Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

                For Each c As Char In UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse
                    AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                Next

                File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)


                Application.DoEvents()

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    If MessageBox.Show(GetFailureMessageOnIpAddressBackup(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage), UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.Cancel Then
                        GoTo MFR2
                    Else
                        Return 1
                    End If
                End If

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Replace("# ", "").Length > 0 Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse)
                    If MessageBox.Show(GetFailureMessageOnIpAddressBackup(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Replace("# ", "")), UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.Cancel Then
                        GoTo MFR2
                    Else
                        Return 1
                    End If
                End If

                ' Local digest: BitConverter gives "AB-CD-..." pairs, and removing the dashes and
                ' lowering the case yields 32 lowercase hex characters. That is the same form
                ' md5sum prints at the start of its output.
                FileMD5 = BitConverter.ToString(MD5.ComputeHash(Bytes)).Replace("-", "").ToLower

                ' The check reads the file back from the mounted partition, not from /tmp, so it
                ' confirms what the move wrote there.
                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum /tmp/ufs2/address_backup", 30000)

                Do
                    Application.DoEvents()
                Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

                For Each c As Char In UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse
                    AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                Next
                File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

                Application.DoEvents()

                ' The checks run in this order: session error, empty output, output shorter than
                ' 32 characters, then the digest compare. OK on any failure deletes
                ' /tmp/ufs2/address_backup and continues to MFR2 with Ok False, while Cancel returns 1.
                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    If MessageBox.Show(GetFailureMessageOnIpAddressBackup(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage), UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.Cancel Then
                        Try
                            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile("/tmp/ufs2/address_backup", True)
                        Catch ex As Exception
                        End Try
                    Else
                        Return 1
                    End If
                ElseIf UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 1 Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse)
                    If MessageBox.Show(GetFailureMessageOnIpAddressBackup(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse), UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.Cancel Then
                        Try
                            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile("/tmp/ufs2/address_backup", True)
                        Catch ex As Exception
                        End Try
                    Else
                        Return 1
                    End If
                ElseIf UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 32 Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse)
                    If MessageBox.Show(GetFailureMessageOnIpAddressBackup(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse), UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.Cancel Then
                        Try
                            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile("/tmp/ufs2/address_backup", True)
                        Catch ex As Exception
                        End Try
                    Else
                        Return 1
                    End If
                Else
                    ' md5sum prints the digest first, so the first 32 characters are the remote
                    ' digest. Responses under 32 characters were caught above, so Substring cannot
                    ' run past the end.
                    DelMD5 = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Substring(0, 32)
                    If DelMD5 <> FileMD5 Then
                        File.AppendAllText(LogFile, "MD5SUM mismatch.")
                        If MessageBox.Show(GetFailureMessageOnIpAddressBackup("MD5SUM mismatch."), UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.Cancel Then
                            Try
                                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile("/tmp/ufs2/address_backup", True)
                            Catch ex As Exception
                            End Try
                        Else
                            Return 1
                        End If
                    Else
                        ' Only this branch completes the backup. The bar goes to 100, "done" is
                        ' appended to the "Uploading address_backup ... " line, and Ok becomes
                        ' True.
                        SetProgressBarValue(dlgUpdate.pBar, 100)
                        SetLastLineOnTerminal(dlgUpdate.TerminalPane1, dlgUpdate.TerminalPane1.LastLine & "done")
                        AddLineToTerminal(dlgUpdate.TerminalPane1, "")

                        Application.DoEvents()
                        File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

                        Ok = True

                    End If
                End If

            End If
        Else
            ' Without a file system image the backup is skipped and counts as done, so a fully
            ' successful run returns 0.
            Ok = True
        End If

' Every backup outcome joins here: normal completion, a skipped backup, or a failure where the
' user pressed OK.
MFR2:

        '================================================================================

        Dim Percentage As Double = 0.0
        ' Response is reset because the kernel stage reuses it, first for echo text and then for
        ' the accumulated flashcp output.
        Response = ""
        Dim LastLine As String = ""
        ' KernelFlashed stays False unless the kernel flash command completes without error text
        ' or a session error. Later stages choose their failure codes from it.
        Dim KernelFlashed As Boolean = False

        SetProgressBarValue(dlgUpdate.pBar, 0)

        ' The kernel stage runs only when a kernel image is given; otherwise control falls through
        ' to mfr2_fs.
        If Not EkMfr2.KernelFile Is Nothing Then

            SetText(dlgUpdate.lbl2, "Verifying Kernel version ...")
            Application.DoEvents()

            Retry = 0
            Do
                Retry += 1

                ' Reads the running kernel's version string, retried with the same silent-first
                ' rule as the staging commands.
                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cat /proc/version", 5000)

                Do
                    Application.DoEvents()
                    If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                        Response = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                        For Each c As Char In Response
                            Try
                                AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                            Catch ex As Exception
                            End Try
                        Next
                    End If
                    File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)
                Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    If Retry > 1 AndAlso MyControls.CMessageBox.Show("Error reading current Kernel version: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                        File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                        Return 1
                    Else
                        Continue Do
                    End If
                End If
                Exit Do
            Loop

            ' The current kernel number is the text between "svn" and the next "(", trimmed; for
            ' "... svn1234 (build) ..." that is "1234". A response without "svn" shows an error
            ' and returns 1. With no "(" after it, the Substring length goes negative and throws,
            ' and non-numeric text makes CInt throw.
            Received = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse

            Dim svn As Integer = Received.IndexOf("svn")
            If svn = -1 Then
                MyControls.CMessageBox.Show("Error reading current Kernel version: incorrect response.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return 1
            Else
                Dim bracket As Integer = Received.IndexOf("(", svn)
                CurrentSvn = CInt(Received.Substring(svn + 3, bracket - svn - 3).Trim)
            End If

            ' The new kernel number is the piece of the image file name between the first and
            ' second underscore, converted with CInt, so "kernel_1300" gives 1300. That piece must
            ' be a whole number or CInt throws.
            NewSvn = CInt(My.Computer.FileSystem.GetName(EkMfr2.KernelFile).Split("_")(1))

            SetVisible(dlgUpdate.pBar, True)
            SetProgressBarValue(dlgUpdate.pBar, 0)

            ' Equal numbers skip the kernel stage and a higher new number proceeds. A lower one
            ' asks, and No skips. A skipped kernel leaves KernelFlashed False, so later failures
            ' return 1, except the erase step's 2.
            If NewSvn = CurrentSvn Then

                GoTo mfr2_fs

            ElseIf NewSvn > CurrentSvn Then

            Else

                If MyControls.CMessageBox.Show("Current Kernel revision is more recent." & vbNewLine & "Continue anyway?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then
                    GoTo mfr2_fs
                End If
            End If


            ' ContainerFolder is joined to the file name by plain concatenation, so it must
            ' already end with a path separator.
            FullPath = EkMfr2.ContainerFolder & My.Computer.FileSystem.GetName(EkMfr2.KernelFile)
            FileMD5 = BitConverter.ToString(MD5.ComputeHash(IO.File.ReadAllBytes(FullPath))).Replace("-", "").ToLower

            ' The remote name drops spaces. The same name is used for the /tmp path and for the
            ' terminal's upload lines.
            FileNameMd5 = My.Computer.FileSystem.GetName(EkMfr2.KernelFile).Replace(" ", "")
            TempPath = "/tmp/" & FileNameMd5

            SetText(dlgUpdate.lbl2, "Updating Kernel")

            Retry = 0
' This label is the target for upload retries and digest-mismatch retries. Retry is not reset on
' the jump back, so only the first FTP failure retries without asking. Free memory is checked
' again on every pass.
mfr2_kernel_upload:


            AddLineToTerminal(dlgUpdate.TerminalPane1, "Checking free memory ... ")
            Application.DoEvents()

            Try
                ' GetUsableRam is compared directly with the image's length in bytes. An image
                ' larger than that value stops the update with 1 before anything is uploaded, and
                ' an exception from the check also returns 1.
                UsableRam = UpdatingFrame.GetUsableRam()
            Catch ex As Exception
                MsgBox("Error checking for free memory.", MsgBoxStyle.Exclamation, UpdatingFrame.GraphProperties.Label)
                Return 1
            End Try

            If New FileInfo(FullPath).Length > UsableRam Then
                MyControls.CMessageBox.Show("Free memory lacking on frame.", UpdatingFrame.GraphProperties.Label)
                Return 1
            End If

            SetLastLineOnTerminal(dlgUpdate.TerminalPane1, dlgUpdate.TerminalPane1.LastLine & "done")
            AddLineToTerminal(dlgUpdate.TerminalPane1, "Uploading " & FileNameMd5 & " ... ")

            Application.DoEvents()
            File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadFileAsync(FullPath, TempPath)

            Do
                ' The upload fills the first fifth of the bar: 50 percent uploaded shows 10, and
                ' 100 percent shows 20. The terminal's last line is rewritten in place with the
                ' percentage, with a Wait(100) between polls.
                SetProgressBarValue(dlgUpdate.pBar, CInt(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage * (1 / 5)))
                SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & FileNameMd5 & " (" & CStr(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage) & "%)")
                Wait(100)

            Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage = 100 OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing

            ' On an FTP exception Retry is bumped. The first failure prints an error note, resets
            ' the bar and uploads again without asking. Later failures ask Retry or Cancel, and
            ' Cancel logs the message and returns 1.
            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then
                Retry += 1
                If Retry > 1 Then
                    If MyControls.CMessageBox.Show("Error uploading " & FileNameMd5 & " file: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                        File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message)
                        Return 1
                    Else
                        GoTo mfr2_kernel_upload
                    End If
                Else
                    SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & FileNameMd5 & ": error. Retry now.")
                    AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                    SetProgressBarValue(dlgUpdate.pBar, 0)

                    GoTo mfr2_kernel_upload
                End If
            End If

            ' After the loop the bar is set to 20 whatever the last polled value was, and the
            ' final percentage is written once more.
            SetProgressBarValue(dlgUpdate.pBar, 20)
            SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & FileNameMd5 & " (" & CStr(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage) & "%)")

            AddLineToTerminal(dlgUpdate.TerminalPane1, "")
            Application.DoEvents()
            File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

            ' Remote md5 check. Retry counts errors of every kind together, so only the first
            ' error retries silently. After that, a session error or empty output asks Retry or
            ' Cancel, and Cancel deletes the staged file and returns 1. A short response that the
            ' user declines to retry exits the loop, which also deletes the file and returns 1.
            Retry = 0

            Do

                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum " & TempPath, 30000)

                Do
                    Application.DoEvents()
                    ' Here the hot response is read on every pass without first checking
                    ' AsyncResponse, and each character is echoed as it arrives.
                    RcdResponse = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                    For Each c As Char In RcdResponse
                        AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                    Next
                    File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)
                Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    Retry += 1
                    If Retry > 1 Then
                        If MyControls.CMessageBox.Show("Error requesting md5sum of " & FileNameMd5 & " file: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                            File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                            Try
                                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                            Catch ex As Exception
                            End Try
                            Return 1
                        Else
                            Continue Do
                        End If
                    Else
                        Continue Do
                    End If
                End If

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 1 Then
                    Retry += 1
                    If Retry > 1 Then
                        If MyControls.CMessageBox.Show("Error requesting md5sum of " & FileNameMd5 & " file: no response.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                            Try
                                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                            Catch ex As Exception
                            End Try
                            Return 1
                        Else
                            Continue Do
                        End If
                    Else
                        Continue Do
                    End If
                End If

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 32 Then
                    Retry += 1
                    If Retry > 1 AndAlso
                        MyControls.CMessageBox.Show("Error requesting md5sum of " & FileNameMd5 & " file: wrong response.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                        Exit Do
                    End If
                Else
                    ' A response of 32 or more characters jumps out of the loop straight to the
                    ' digest comparison.
                    GoTo mfr2_kernel_uploaded
                End If

            Loop

            ' Reached only by the Exit Do after a declined short-response retry.
            Try
                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
            Catch ex As Exception
            End Try

            Return 1

mfr2_kernel_uploaded:

            ' A mismatch offers Retry or Cancel, and the message includes the remote digest. Retry
            ' goes back to mfr2_kernel_upload and uploads the whole image again. Cancel deletes
            ' the staged file and returns 1.
            NewMD5 = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Substring(0, 32)

            If NewMD5 <> FileMD5 Then

                If MyControls.CMessageBox.Show("Error uploading " & FileNameMd5 & " file: MD5SUM mismatch." & vbCrLf & NewMD5, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    GoTo mfr2_kernel_upload
                Else
                    Try
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                    Catch ex As Exception
                    End Try
                    Return 1
                End If

            Else
                AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                SetProgressBarValue(dlgUpdate.pBar, 25)
                Application.DoEvents()
                File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)
            End If

            KernelUpdated = True

' Target for flash retries after a flashcp failure. The staged image in /tmp is flashed again
' without being uploaded again.
KernelFlash:

            Percentage = 0
            ' Writes the image to /dev/mtd6 with verbose output. Unlike the short commands, the
            ' output is collected with the session's Read calls, so the percentage lines can be
            ' parsed while they stream.
            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("/tmp/flashcp -v " & TempPath & " /dev/mtd6", 0)
            Response = ""
            PercentComplete = 0

            Start = Now
            MaxBusyTime = TimeSpan.FromSeconds(20)

            ' indexB counts the characters of Response already echoed. Each pass therefore prints
            ' only new text, even though Response keeps growing across passes.
            indexB = 0

            Do

                Application.DoEvents()

                ' The Integer length converts to Boolean, so any non-empty error message ends the
                ' loop.
                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length Then Exit Do 'the loop

                ' A Read that throws is treated as no data for this pass.
                Try
                    Received = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Read
                Catch ex As Exception
                    Received = Nothing
                End Try

                If Received IsNot Nothing Then
                    Response = Response & Received

                    ' Echoes one character at a time. Whenever the session reports bytes
                    ' available, it reads more and appends them, so data arriving mid-echo is
                    ' printed in the same pass.
                    Do While indexB < Response.Length

                        RcvChar = Response(indexB)
                        AddCharToTerminal(dlgUpdate.TerminalPane1, RcvChar)
                        indexB += 1

                        If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AvailableBytes Then
                            Try
                                Received = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Read
                            Catch ex As Exception
                                Received = Nothing
                            End Try
                            If Received IsNot Nothing Then
                                Response = Response & Received
                            End If
                        End If

                    Loop

                End If

                ' When the terminal's current line is empty, as it is right after a newline, the
                ' line before it is used. Progress parsing therefore sees the last printed line,
                ' which needs at least two lines in the pane.
                If dlgUpdate.TerminalPane1.LastLine.Length Then
                    LastLine = dlgUpdate.TerminalPane1.LastLine
                Else
                    LastLine = dlgUpdate.TerminalPane1.Lines(dlgUpdate.TerminalPane1.Lines.Count - 2)
                End If

                ' TryParse needs the text after the last '(' and before the trailing '%' to be an
                ' integer. When it fails it sets PercentComplete to 0.
                If LastLine.TrimEnd(")"c).EndsWith("%") Then
                    Integer.TryParse(LastLine.Substring(LastLine.LastIndexOf("(") + 1).TrimEnd(")"c).TrimEnd("%"c), PercentComplete)
                End If

                ' Maps flashcp's three phases onto one 0 to 67 scale, each phase adding a third of
                ' its own percentage: Erasing 0 to 33, Writing 17 to 50, Verifying 34 to 67. A
                ' Verifying line at 100 percent ends the loop at once.
                If LastLine.StartsWith("Erasing") Then
                    Percentage = Math.Floor(PercentComplete / 3)
                ElseIf LastLine.StartsWith("Writing") Then
                    Percentage = 17 + Math.Floor(PercentComplete / 3)
                ElseIf LastLine.StartsWith("Verifying") Then
                    Percentage = 34 + Math.Floor(PercentComplete / 3)
                    If PercentComplete = 100 Then
                        Exit Do
                    End If
                End If

                ' The kernel flash fills 25 to about 75 of the bar. Writing at 60 percent gives 17
                ' + 20 = 37, and 25 + 37 × 0.75 = 52.75, shown as 53. Math.Min caps the value at
                ' 100.
                SetProgressBarValue(dlgUpdate.pBar, CInt(Math.Min(25 + Percentage * 0.75, 100)))

            Loop Until Response.EndsWith("# ") Or Response.Contains("ERROR") Or Response.Contains("Error") Or Response.Contains("error")

            ' Any of the three error spellings anywhere in the accumulated output counts as a
            ' flash failure. Retry sends "killall flashcp" and jumps to KernelFlash to run the
            ' flash again. Cancel deletes the staged image and returns 1.
            If Response.Contains("ERROR") Or Response.Contains("Error") Or Response.Contains("error") Then
                If MyControls.CMessageBox.Show("Error flashing Kernel.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("killall flashcp", 5000)
                    GoTo KernelFlash
                Else
                    Try
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                    Catch ex As Exception
                    End Try
                    Return 1
                End If
            End If

            ' A session error, which also ended the read loop early, gets the same Retry or Cancel
            ' choice.
            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If MyControls.CMessageBox.Show("Error flashing Kernel: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("killall flashcp", 5000)
                    GoTo KernelFlash
                Else
                    Try
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                    Catch ex As Exception
                    End Try
                    Return 1
                End If
            End If

            ' From here, failures in the file system stages return 3 instead of 1. Matrix failures
            ' return 2, or 3 for a matrix flash session error.
            KernelFlashed = True

            AddLineToTerminal(dlgUpdate.TerminalPane1, "")
            File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

            ' The staged kernel image is removed from /tmp once flashed; the outcome of rm is not
            ' checked.
            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("rm " & TempPath, 5000)

            Do
                Application.DoEvents()
                Response = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                For Each c As Char In Response
                    AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                Next
                File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

            Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

            AddLineToTerminal(dlgUpdate.TerminalPane1, "")

            File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

        End If

' File system stage. Without an image it goes straight to the matrix stage. An image older than
' CurrentFileSystemRev asks whether to continue, and No skips to the matrix stage. An equal
' revision proceeds, unlike the kernel stage, which skips on equal numbers.
mfr2_fs:
        If EkMfr2.FileSystemFile Is Nothing Then
            GoTo mfr2_matrix
        ElseIf NewFSRev.IsLowerThen(CurrentFileSystemRev) Then
            If MyControls.CMessageBox.Show("Current File System revision is more recent." & vbNewLine & "Continue anyway?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then
                GoTo mfr2_matrix
            End If
        End If

        ' Builds the local path, the digest and the space-free remote name exactly as the kernel
        ' stage does.
        FullPath = EkMfr2.ContainerFolder & My.Computer.FileSystem.GetName(EkMfr2.FileSystemFile)
        FileMD5 = BitConverter.ToString(MD5.ComputeHash(IO.File.ReadAllBytes(FullPath))).Replace("-", "").ToLower

        FileNameMd5 = My.Computer.FileSystem.GetName(EkMfr2.FileSystemFile).Replace(" ", "")
        TempPath = "/tmp/" & FileNameMd5

        SetText(dlgUpdate.lbl2, "Updating File System ...")

        SetProgressBarValue(dlgUpdate.pBar, 0)

        Retry = 0
' Retry target shared by upload failures and digest mismatches. Each pass rechecks free memory.
' Failures here return 1, or 3 once the kernel has been flashed.
mfr2_fs_upload:

        AddLineToTerminal(dlgUpdate.TerminalPane1, "Checking free memory ... ")
        Application.DoEvents()

        Try
            UsableRam = UpdatingFrame.GetUsableRam()
        Catch ex As Exception
            MsgBox("Error checking for free memory.", MsgBoxStyle.Exclamation, UpdatingFrame.GraphProperties.Label)
            If Not KernelFlashed Then
                Return 1
            Else
                Return 3
            End If
        End Try

        If New FileInfo(FullPath).Length > UsableRam Then
            MyControls.CMessageBox.Show("Free memory lacking on frame.", UpdatingFrame.GraphProperties.Label)
            If Not KernelFlashed Then
                Return 1
            Else
                Return 3
            End If
        End If

        SetLastLineOnTerminal(dlgUpdate.TerminalPane1, dlgUpdate.TerminalPane1.LastLine & "done")
        AddLineToTerminal(dlgUpdate.TerminalPane1, "Uploading " & FileNameMd5)
        Application.DoEvents()
        File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)
        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadFileAsync(FullPath, TempPath)

        Do
            ' The file system upload fills only 0 to 10 of the bar, so 50 percent uploaded shows
            ' 5. The bar is set to 10 once the upload completes.
            SetProgressBarValue(dlgUpdate.pBar, CInt(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage * (1 / 10)))
            SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & FileNameMd5 & " (" & CStr(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage) & "%)")
            Wait(100)
        Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage = 100 OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing

        If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then
            Retry += 1
            If Retry > 1 Then
                If MyControls.CMessageBox.Show("Error uploading " & FileNameMd5 & " file: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message)
                    If Not KernelFlashed Then
                        Return 1
                    Else
                        Return 3
                    End If
                Else
                    GoTo mfr2_fs_upload
                End If
            Else
                SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & FileNameMd5 & ": error. Retry now.")
                AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                SetProgressBarValue(dlgUpdate.pBar, 0)
                GoTo mfr2_fs_upload
            End If
        End If

        SetProgressBarValue(dlgUpdate.pBar, 10)
        SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & FileNameMd5 & " (" & CStr(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage) & "%)")

        AddLineToTerminal(dlgUpdate.TerminalPane1, "")
        Application.DoEvents()
        File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

        Retry = 0
' md5 retries jump back to this label instead of looping. Retry, reset just above, therefore
' accumulates across jumps, so only the first error retries without asking.
mfr2_fs_uploaded:


        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum " & TempPath, 30000)

        Do
            Application.DoEvents()
            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Length > 0 Then
                Response = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                For Each c As Char In Response
                    AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                Next
            End If
            File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)
        Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

        If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
            Retry += 1
            If Retry > 1 Then
                If MyControls.CMessageBox.Show("Error requesting md5sum of " & FileNameMd5 & " file: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    Try
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                    Catch ex As Exception
                    End Try
                    If Not KernelFlashed Then
                        Return 1
                    Else
                        Return 3
                    End If
                Else
                    GoTo mfr2_fs_uploaded
                End If
            Else
                GoTo mfr2_fs_uploaded
            End If
        End If

        If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 1 Then
            Retry += 1
            If Retry > 1 Then
                If MyControls.CMessageBox.Show("Error requesting md5sum of " & FileNameMd5 & " file: no response.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                    Try
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                    Catch ex As Exception
                    End Try
                    If Not KernelFlashed Then
                        Return 1
                    Else
                        Return 3
                    End If
                Else
                    GoTo mfr2_fs_uploaded
                End If
            Else
                GoTo mfr2_fs_uploaded
            End If
        End If

        If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 32 Then
            Retry += 1
            If Retry > 1 Then
                If MyControls.CMessageBox.Show("Error requesting md5sum of " & FileNameMd5 & " file: wrong response.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                    Try
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                    Catch ex As Exception
                    End Try
                    If Not KernelFlashed Then
                        Return 1
                    Else
                        Return 3
                    End If
                Else
                    GoTo mfr2_fs_uploaded
                End If
            Else
                GoTo mfr2_fs_uploaded
            End If
        End If

        ' Same comparison as for the kernel: the first 32 characters of the md5sum output against
        ' the local digest. Retry on a mismatch uploads the image again from mfr2_fs_upload.
        NewMD5 = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Substring(0, 32)

        If NewMD5 <> FileMD5 Then

            If MyControls.CMessageBox.Show("Error uploading " & FileNameMd5 & " file: MD5SUM mismatch." & vbCrLf & NewMD5, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                GoTo mfr2_fs_upload
            Else
                Try
                    UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                Catch ex As Exception
                End Try
                If Not KernelFlashed Then
                    Return 1
                Else
                    Return 3
                End If
            End If
        End If

        AddLineToTerminal(dlgUpdate.TerminalPane1, "")
        SetProgressBarValue(dlgUpdate.pBar, 15)
        Application.DoEvents()
        File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

' Flashes the file system image to /dev/mtd1, passing -1 as the command's second argument. In this
' loop, reading and progress parsing happen only on passes where the session reports bytes
' available.
mfr2_fs_flash:
        Percentage = 0
        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("/tmp/flashcp -v " & TempPath & " /dev/mtd1", -1)

        Response = ""
        PercentComplete = 0

        Start = Now
        MaxBusyTime = TimeSpan.FromSeconds(20)

        indexB = 0

        Do

            Application.DoEvents()

            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length Then Exit Do 'the loop

            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AvailableBytes Then

                Try
                    Received = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Read
                Catch ex As Exception
                End Try

                If Received IsNot Nothing Then
                    Response = Response & Received

                    Do While indexB < Response.Length

                        RcvChar = Response(indexB)
                        AddCharToTerminal(dlgUpdate.TerminalPane1, RcvChar)
                        indexB += 1

                        If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AvailableBytes Then
                            Try
                                Received = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Read
                            Catch ex As Exception
                            End Try
                            If Received IsNot Nothing Then
                                Response = Response & Received
                            End If
                        End If

                    Loop
                End If

                If dlgUpdate.TerminalPane1.LastLine.Length Then
                    LastLine = dlgUpdate.TerminalPane1.LastLine
                Else
                    LastLine = dlgUpdate.TerminalPane1.Lines(dlgUpdate.TerminalPane1.Lines.Count - 2)
                End If

                If LastLine.Contains("%") Then
                    ' Takes the text after the first "(" and trims ")" and "%", so "Writing data:
                    ' 512k/1024k (50%)" gives 50. A line with "%" but no "(" throws
                    ' IndexOutOfRangeException, and non-numeric text makes CInt throw, whereas the
                    ' kernel loop uses TryParse.
                    PercentComplete = CInt(LastLine.Split("(")(1).Trim(")").Trim("%"))
                End If

                ' The phases map to 1 to 34, 34 to 67 and 67 to 100, and a Verifying line at 100
                ' percent ends the loop.
                If LastLine.StartsWith("Erasing") Then
                    Percentage = 1 + Math.Floor(PercentComplete / 3)
                ElseIf LastLine.StartsWith("Writing") Then
                    Percentage = 34 + Math.Floor(PercentComplete / 3)
                ElseIf LastLine.StartsWith("Verifying") Then
                    Percentage = 67 + Math.Floor(PercentComplete / 3)
                    If PercentComplete = 100 Then
                        Exit Do
                    End If
                End If

                ' The flash fills 15 to 75 of the bar. Writing at 50 percent gives 34 + 16 = 50,
                ' and 15 + 50 × 0.6 = 45.
                SetProgressBarValue(dlgUpdate.pBar, CInt(15 + (Percentage * 0.6)))

                Application.DoEvents()
            End If

        Loop Until Response.EndsWith("# ") Or Response.Contains("ERROR") Or Response.Contains("Error") Or Response.Contains("error")

        ' Error text in the output offers Retry or Cancel. Retry kills flashcp and reflashes from
        ' mfr2_fs_flash. Cancel deletes the staged image and returns 1, or 3 after a kernel flash.
        If Response.Contains("ERROR") Or Response.Contains("Error") Or Response.Contains("error") Then

            If MyControls.CMessageBox.Show("Error flashing File Sytem.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("killall flashcp", 5000)
                GoTo mfr2_fs_flash
            Else
                Try
                    UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                Catch ex As Exception
                End Try
                If Not KernelFlashed Then
                    Return 1
                Else
                    Return 3
                End If
            End If
        End If

        If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then

            If MyControls.CMessageBox.Show("Error flashing File Sytem: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("killall flashcp", 5000)
                GoTo mfr2_fs_flash
            Else
                ' This path closes the update dialog before returning, unlike the error-text path
                ' above.
                CloseForm(dlgUpdate)
                Try
                    UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                Catch ex As Exception
                End Try
                If Not KernelFlashed Then
                    Return 1
                Else
                    Return 3
                End If
            End If
        End If

        AddLineToTerminal(dlgUpdate.TerminalPane1, "")
        ' The bar is at 75 once the file system is written; the erase step fills 75 to 100.
        SetProgressBarValue(dlgUpdate.pBar, 75)
        Application.DoEvents()
        File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

' Erases /dev/mtd2 with flash_eraseall after the file system is written. On Cancel, both failure
' checks close the dialog and return 2, whether or not the kernel was flashed. Retry reruns the
' erase from this label.
mfr2_fs_erase:

        Percentage = 0
        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("/tmp/flash_eraseall /dev/mtd2", -1)

        Response = ""
        PercentComplete = 0

        indexB = 0

        Do

            Application.DoEvents()

            ' Unlike the flashcp loops, the erase loop does not stop on a phase line. It ends only
            ' at the prompt, on error text or on a session error.
            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then Exit Do

            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AvailableBytes Then
                Try
                    Received = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Read
                Catch ex As Exception
                End Try

                If Received IsNot Nothing Then
                    Response = Response & Received

                    Do While indexB < Response.Length

                        RcvChar = Response(indexB)
                        AddCharToTerminal(dlgUpdate.TerminalPane1, RcvChar)
                        indexB += 1

                        If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AvailableBytes Then
                            Try
                                Received = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Read
                            Catch ex As Exception
                            End Try
                            If Received IsNot Nothing Then
                                Response = Response & Received
                            End If
                        End If

                    Loop
                End If

                If dlgUpdate.TerminalPane1.LastLine.Length Then
                    LastLine = dlgUpdate.TerminalPane1.LastLine
                Else
                    LastLine = dlgUpdate.TerminalPane1.Lines(dlgUpdate.TerminalPane1.Lines.Count - 2)
                End If

                ' The progress text is expected as a number, a space, then "% complete", so the
                ' three characters ending two before "%" hold the number. For "-- 45 % complete"
                ' the slice is " 45", trimmed to 45, and the bar shows 75 + 45 × 0.25 = 86.25,
                ' displayed as 86. A three-digit value such as 100 fills the slice exactly.
                i = LastLine.IndexOf("% complete")
                If i <> -1 Then
                    Percentage = CDbl(LastLine.Substring(i - 4, 3).Trim)
                    SetProgressBarValue(dlgUpdate.pBar, CInt(Math.Min(75 + (Percentage * 0.25), 100)))
                End If

            End If

        Loop Until Response.EndsWith("# ") Or Response.Contains("ERROR") Or Response.Contains("Error") Or Response.Contains("error")

        If Response.Contains("ERROR") Or Response.Contains("Error") Or Response.Contains("error") Then
            If MyControls.CMessageBox.Show("Error erasing old File Sytem.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                CloseForm(dlgUpdate)
                Return 2
            Else
                GoTo mfr2_fs_erase
            End If
        End If

        If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then

            If MyControls.CMessageBox.Show("Error erasing old File Sytem: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                CloseForm(dlgUpdate)
                Return 2
            Else
                GoTo mfr2_fs_erase
            End If
        End If

' The matrix stage runs whenever a matrix image is given, including after a skipped file system.
' It has no free-memory check. Its failures return 1 before a kernel flash and 2 after one, except
' the flash session error below, which returns 3.
mfr2_matrix:
        If Not EkMfr2.MatrixFile Is Nothing Then
            FullPath = EkMfr2.ContainerFolder & My.Computer.FileSystem.GetName(EkMfr2.MatrixFile)
            FileMD5 = BitConverter.ToString(MD5.ComputeHash(IO.File.ReadAllBytes(FullPath))).Replace("-", "").ToLower

            FileNameMd5 = My.Computer.FileSystem.GetName(EkMfr2.MatrixFile).Replace(" ", "")
            TempPath = "/tmp/" & FileNameMd5

            SetText(dlgUpdate.lbl2, "Updating Matrix ...")

            SetProgressBarValue(dlgUpdate.pBar, 0)

            Retry = 0
mfr2_matrix_upload:

            AddLineToTerminal(dlgUpdate.TerminalPane1, "Uploading " & FileNameMd5)
            Application.DoEvents()
            File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadFileAsync(FullPath, TempPath)

            Do
                ' The upload fills 0 to 10 of the bar, which then jumps to 20 once the upload is
                ' done.
                SetProgressBarValue(dlgUpdate.pBar, CInt(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage * (1 / 10)))
                SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & FileNameMd5 & " (" & CStr(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage) & "%)")
                Wait(100)
            Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage = 100 OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing

            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then
                Retry += 1
                If Retry > 1 Then
                    If MyControls.CMessageBox.Show("Error uploading " & FileNameMd5 & " file: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                        File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message)
                        If Not KernelFlashed Then
                            Return 1
                        Else
                            Return 2
                        End If
                    Else
                        GoTo mfr2_matrix_upload
                    End If
                Else
                    SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & FileNameMd5 & ": error. Retry now.")
                    AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                    SetProgressBarValue(dlgUpdate.pBar, 0)
                    GoTo mfr2_matrix_upload
                End If
            End If

            SetProgressBarValue(dlgUpdate.pBar, 20)
            SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & FileNameMd5 & " (" & CStr(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage) & "%)")

            AddLineToTerminal(dlgUpdate.TerminalPane1, "")
            Application.DoEvents()
            File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

            Retry = 0


            ' Same md5 polling as the file system stage, but written as a loop. Continue Do
            ' reissues md5sum, and Exit Do leaves once at least 32 characters have arrived. Retry
            ' counts all error kinds together, so only the first one retries silently.
            Do
                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum " & TempPath, 30000)

                Do
                    Application.DoEvents()
                    If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Length > 0 Then
                        Response = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                        For Each c As Char In Response
                            AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                        Next
                    End If
                    File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)
                Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    Retry += 1
                    If Retry > 1 Then
                        If MyControls.CMessageBox.Show("Error requesting md5sum of " & FileNameMd5 & " file: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                            File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                            Try
                                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                            Catch ex As Exception
                            End Try
                            If Not KernelFlashed Then
                                Return 1
                            Else
                                Return 2
                            End If
                        Else
                            Continue Do
                        End If
                    Else
                        Continue Do
                    End If
                End If

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 1 Then
                    Retry += 1
                    If Retry > 1 Then
                        If MyControls.CMessageBox.Show("Error requesting md5sum of " & FileNameMd5 & " file: no response.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                            Try
                                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                            Catch ex As Exception
                            End Try
                            If Not KernelFlashed Then
                                Return 1
                            Else
                                Return 2
                            End If
                        Else
                            Continue Do
                        End If
                    Else
                        Continue Do
                    End If
                End If

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 32 Then
                    Retry += 1
                    If Retry > 1 Then
                        If MyControls.CMessageBox.Show("Error requesting md5sum of " & FileNameMd5 & " file: wrong response.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                            Try
                                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                            Catch ex As Exception
                            End Try
                            If Not KernelFlashed Then
                                Return 1
                            Else
                                Return 2
                            End If
                        Else
                            Continue Do
                        End If
                    Else
                        Continue Do
                    End If
                Else
                    Exit Do
                End If
            Loop

            ' A mismatch offers Retry, which uploads again from mfr2_matrix_upload, or Cancel,
            ' which deletes the staged file and returns 1 or 2.
            NewMD5 = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Substring(0, 32)

            If NewMD5 <> FileMD5 Then


                If MyControls.CMessageBox.Show("Error uploading " & FileNameMd5 & " file: MD5SUM mismatch." & vbCrLf & NewMD5, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    GoTo mfr2_matrix_upload
                Else
                    Try
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                    Catch ex As Exception
                    End Try
                    If Not KernelFlashed Then
                        Return 1
                    Else
                        Return 2
                    End If
                End If
            End If

            AddLineToTerminal(dlgUpdate.TerminalPane1, "")
            ' A bar at 30 marks a verified matrix upload, and the flash fills the rest.
            SetProgressBarValue(dlgUpdate.pBar, 30)
            Application.DoEvents()
            File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

mfr2_matrix_flash:

            Percentage = 0
            ' Flashes the matrix image to /dev/mtd5 with the same phase mapping as the file system
            ' flash, but the bar runs from 30 to 100. Writing at 50 percent gives 50, and 30 + 50
            ' × 0.7 = 65.
            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("/tmp/flashcp -v " & TempPath & " /dev/mtd5", -1)
            Response = ""
            PercentComplete = 0

            Start = Now
            MaxBusyTime = TimeSpan.FromSeconds(20)

            indexB = 0

            Do

                Application.DoEvents()

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length Then Exit Do 'the loop

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AvailableBytes Then

                    Try
                        Received = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Read
                    Catch ex As Exception
                    End Try

                    If Received IsNot Nothing Then
                        Response = Response & Received

                        Do While indexB < Response.Length

                            RcvChar = Response(indexB)
                            AddCharToTerminal(dlgUpdate.TerminalPane1, RcvChar)
                            indexB += 1

                            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AvailableBytes Then
                                Try
                                    Received = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Read
                                Catch ex As Exception
                                End Try
                                If Received IsNot Nothing Then
                                    Response = Response & Received
                                End If
                            End If

                        Loop
                    End If

                    If dlgUpdate.TerminalPane1.LastLine.Length Then
                        LastLine = dlgUpdate.TerminalPane1.LastLine
                    Else
                        LastLine = dlgUpdate.TerminalPane1.Lines(dlgUpdate.TerminalPane1.Lines.Count - 2)
                    End If

                    If LastLine.Contains("%") Then
                        PercentComplete = CInt(LastLine.Split("(")(1).Trim(")").Trim("%"))
                    End If

                    If LastLine.StartsWith("Erasing") Then
                        Percentage = 1 + Math.Floor(PercentComplete / 3)
                    ElseIf LastLine.StartsWith("Writing") Then
                        Percentage = 34 + Math.Floor(PercentComplete / 3)
                    ElseIf LastLine.StartsWith("Verifying") Then
                        Percentage = 67 + Math.Floor(PercentComplete / 3)
                        If PercentComplete = 100 Then
                            Exit Do
                        End If
                    End If

                    SetProgressBarValue(dlgUpdate.pBar, CInt(30 + (Percentage * 0.7)))
                    Application.DoEvents()

                End If

            Loop Until Response.EndsWith("# ") Or Response.Contains("ERROR") Or Response.Contains("Error") Or Response.Contains("error")

            ' Error text in the output offers Retry, which kills flashcp and reflashes, or Cancel,
            ' which deletes the staged image and returns 1 or 2.
            If Response.Contains("ERROR") Or Response.Contains("Error") Or Response.Contains("error") Then

                If MyControls.CMessageBox.Show("Error flashing File Sytem.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("killall flashcp", 5000)
                    GoTo mfr2_matrix_flash
                Else
                    Try
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                    Catch ex As Exception
                    End Try
                    If Not KernelFlashed Then
                        Return 1
                    Else
                        Return 2
                    End If
                End If
            End If

            ' A session error offers the same choice. Cancel here also closes the dialog and
            ' returns 3 after a kernel flash.
            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then

                If MyControls.CMessageBox.Show("Error flashing Matrix: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("killall flashcp", 5000)
                    GoTo mfr2_matrix_flash
                Else
                    CloseForm(dlgUpdate)
                    Try
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DeleteFile(TempPath, True)
                    Catch ex As Exception
                    End Try
                    If Not KernelFlashed Then
                        Return 1
                    Else
                        Return 3
                    End If
                End If

            End If

            AddLineToTerminal(dlgUpdate.TerminalPane1, "")
            File.WriteAllText(LogFile, UdLContent + dlgUpdate.TerminalPane1.Text)

        End If

        ' Reaching this point means every requested stage completed, so the result depends only on
        ' the network backup. It returns 0 when the backup succeeded or was not needed, and 4 when
        ' it was skipped or abandoned with OK.
        If Ok Then
            Return 0
        Else
            Return 4
        End If

    End Function

#End Region

#End Region

End Class
