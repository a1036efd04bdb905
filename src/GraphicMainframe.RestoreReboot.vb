' Restores a frame from a zip backup and reboots it, and also handles some frame queries and the
' control's mouse events. DoMfr2Restore clears a temp folder named after the frame's IP address
' and extracts the backup into it. It then checks Permissions.txt, opens a Telnet session and
' stops the main service with "ks". After that it creates /tmp/restore over FTP, hands the
' extracted folders to RestoreFiles and can reboot at the end. DoRebootAsync passes its arguments
' to bgwReboot. DoReboot sends "reboot", polls with ProbeFrame until the frame stops answering,
' then waits until bWaitBooting turns True while bgwWaitBooting runs on the frame.
Imports System.ComponentModel
Imports MyControls

Partial Public Class GraphicMainframe
    Inherits GraphicEquipment

#Region "Restore"

    ''' <summary>
    ''' Callers read _RestoreResult and _Restoring rather than a return value. Every failure path
    ''' follows the same steps: close whichever dialog is open (only when an owner form was given),
    ''' set _RestoreResult to False, clear _Restoring and leave. The steps run in a fixed order:
    ''' clean the temp folder, extract, check, connect, stop the service, upload and optionally
    ''' reboot.
    ''' </summary>
    Public Sub DoMfr2Restore(ByVal RestoreParameters As RestoreParam)

        ' Set first so anything polling sees a restore in progress; every exit path below sets it
        ' back to False.
        _Restoring = True
        _RestorePercentage = 0

        Dim dlg As dlgStatus

        ' Dialogs exist only when an owner form is given, and every later use of dlg sits behind
        ' the same check, so with no owner dlg stays Nothing and is never touched.
        If RestoreParameters.OwnerForm IsNot Nothing Then
            dlg = New dlgStatus
            ' Centres the dialog on the owner. For example, an owner at Left 100 and Width 800
            ' with a dialog Width of 300 gives 100 + 250 = 350.
            dlg.Left = RestoreParameters.OwnerForm.Left + (RestoreParameters.OwnerForm.Width - dlg.Width) / 2
            dlg.Top = RestoreParameters.OwnerForm.Top + (RestoreParameters.OwnerForm.Height - dlg.Height) / 2
            dlg.pBar.Style = ProgressBarStyle.Marquee
            dlg.lbl.Text = "Retrieving file structure .."
            dlg.pct.Image = My.Resources.wait
            dlg.pct.Visible = True

            ShowModal(dlg, RestoreParameters.OwnerForm)
            ' DoEvents runs only on the UI thread, so the dialog can paint before the blocking
            ' work that follows.
            If Not InvokeRequired Then Application.DoEvents()
        End If

        ' Each frame's IP address has its own temp folder. It is emptied first so that leftovers
        ' from an earlier restore are not mixed with the files about to be extracted; the folder
        ' itself is kept.
        If IO.Directory.Exists(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress) Then

            Dim d1 As New IO.DirectoryInfo(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress)
            For Each d In d1.GetDirectories

                ' Retry reruns the delete through Continue While and a success reaches Exit While.
                ' Cancel ends the whole restore before anything is sent to the frame.
                While True
                    Try
                        My.Computer.FileSystem.DeleteDirectory(d.FullName, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch ex As Exception
                        Select Case CMessageBox.Show("Error removing '" & d.FullName & "' folder: " & ex.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning)
                            Case Windows.Forms.DialogResult.Retry
                                Continue While
                            Case Else
                                If RestoreParameters.OwnerForm IsNot Nothing Then
                                    CloseForm(dlg)
                                End If
                                _RestoreResult = False
                                _Restoring = False
                                Exit Sub
                        End Select

                    End Try
                    Exit While

                End While

            Next

            ' Top-level files are removed after the subfolders, using the same retry or cancel
            ' prompt.
            For Each f In d1.GetFiles
                While True
                    Try
                        IO.File.Delete(f.FullName)
                    Catch ex As Exception
                        Select Case CMessageBox.Show("Error removing '" & f.FullName & "' file: " & ex.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning)
                            Case Windows.Forms.DialogResult.Retry
                                Continue While
                            Case Else
                                If RestoreParameters.OwnerForm IsNot Nothing Then
                                    CloseForm(dlg)
                                End If
                                _RestoreResult = False
                                _Restoring = False
                                Exit Sub
                        End Select

                    End Try
                    Exit While

                End While

            Next

        End If

        Dim z As MyClasses.ZIP40

        Try
            ' The backup is opened read-only; a missing or unreadable file ends the restore with a
            ' message.
            z = MyClasses.ZIP40.Open(RestoreParameters.RestoreFilePath, IO.FileAccess.Read)
        Catch ex As Exception
            If RestoreParameters.OwnerForm IsNot Nothing Then
                CloseForm(dlg)
            End If
            CMessageBox.Show("Error opening backup file: " & ex.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            _RestoreResult = False
            _Restoring = False
            Exit Sub
        End Try

        Try
            ' Extracts into the folder that was just emptied, so the later directory scan sees
            ' only this backup's contents.
            z.Extract(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress)
        Catch ex As Exception
            If RestoreParameters.OwnerForm IsNot Nothing Then
                CloseForm(dlg)
            End If
            CMessageBox.Show("Error decompressing backup file: " & ex.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            _RestoreResult = False
            _Restoring = False
            Exit Sub
        End Try

        Dim fileContents As String = ""

        ' Chr maps each byte to one character, so the "menu2" check works on the raw bytes without
        ' text decoding. A missing Permissions.txt throws here, and the restore ends with a
        ' message.
        Try
            For Each b In IO.File.ReadAllBytes(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress & "\Permissions.txt")
                fileContents = fileContents & Chr(b)
            Next
        Catch ex As Exception
            If RestoreParameters.OwnerForm IsNot Nothing Then
                CloseForm(dlg)
            End If
            CMessageBox.Show("Error reading backup file: " & ex.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            _RestoreResult = False
            _Restoring = False
            Exit Sub
        End Try

        ' A backup whose permissions list mentions "menu2" is refused before any session is
        ' opened, so the frame is left untouched.
        If fileContents.Contains("menu2") Then 'Backup se contiene già grafici del menu2
            If RestoreParameters.OwnerForm IsNot Nothing Then
                CloseForm(dlg)
            End If
            CMessageBox.Show("Backup package is too old.", GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            _RestoreResult = False
            _Restoring = False
            Exit Sub

        End If

        If RestoreParameters.OwnerForm IsNot Nothing Then
            SetText(dlg.lbl, "Opening session ...")
            SetImage(dlg.pct, My.Resources.connect)
            SetVisible(dlg.pBar, False)

            If Not InvokeRequired Then Application.DoEvents()
        End If

        ' An existing Telnet session is reused; otherwise the code logs in as root.
        If Not AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
            Try
                AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect("root", Common.Mfr2SyremexPassword)
            Catch ex As Exception
                If RestoreParameters.OwnerForm IsNot Nothing Then
                    CloseForm(dlg)
                End If
                CMessageBox.Show("Error opening session: " & ex.Message, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                _RestoreResult = False
                _Restoring = False
                Exit Sub
            End Try

        End If

        If RestoreParameters.OwnerForm IsNot Nothing Then
            SetText(dlg.lbl, "Stopping main service ...")
            SetImage(dlg.pct, My.Resources.wait)
            If Not InvokeRequired Then Application.DoEvents()
        End If

        ' "ks" is sent asynchronously with a 15000 timeout. The loop pumps messages on the UI
        ' thread until AsyncComplete turns True; off the UI thread it is a busy wait.
        AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("ks", 15000)
        Do
            If Not InvokeRequired Then Application.DoEvents()
        Loop Until AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete

        ' A non-empty AsyncErrorMessage (its Length read as a Boolean) counts as a failure, and
        ' the session is disconnected before returning.
        If AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length Then
            If RestoreParameters.OwnerForm IsNot Nothing Then
                CloseForm(dlg)
            End If
            CMessageBox.Show("Error killing menu2: " & AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            _RestoreResult = False
            _Restoring = False
            AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
            Exit Sub
        End If

        ' The status dialog is closed here; dlgProgress takes its place once the model check
        ' passes.
        If RestoreParameters.OwnerForm IsNot Nothing Then
            SetProgressBarStyle(dlg.pBar, ProgressBarStyle.Blocks)
            SetVisible(dlg.pBar, True)
            SetProgressBarValue(dlg.pBar, 0)

            CloseForm(dlg)

        End If

        ' The total file count drives overall progress, and drs holds each top-level folder of the
        ' extracted backup. With no folders, the bound of -1 gives an empty array.
        Dim iTotalFileCount As Integer = GetFilesCount(New IO.DirectoryInfo(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress))
        Dim ss As String() = IO.Directory.GetDirectories(GetAppDataFolder() & "\tmp\" & AssociatedFrame.IpAddress)
        Dim drs(ss.Length - 1) As IO.DirectoryInfo
        For y = 0 To ss.Length - 1
            drs(y) = New IO.DirectoryInfo(ss(y))
        Next

        Dim sMfrModel As String

        ' A filesystem update skips the menu file and takes a fixed model string. Otherwise the
        ' model comes from BoardName in user_flash's menu file; with no user_flash folder,
        ' sMfrModel stays Nothing and the model check below is skipped.
        If RestoreParameters.IsForFilesytemUpdate Then
            sMfrModel = "EK-MFR/2"
        Else
            For Each d In drs
                If d.Name = "user_flash" Then
                    Dim menuFile As New MyClasses.Mainframe.TextFile(d.FullName & "\menu\Current\ekmfr.txt")
                    sMfrModel = menuFile.BoardName
                    Exit For
                End If
            Next


            ' Only an MFR/2 backup onto an MFR/1 frame is refused. This exit runs after dlg is
            ' closed and before dlgProgress exists, so there is no dialog to close.
            If sMfrModel IsNot Nothing AndAlso sMfrModel.Contains("MFR/2") And AssociatedFrame.MainBoard.BoardName.Contains("MFR/1") Then
                CMessageBox.Show("Is not possible to performe a restore process of an EK-MFR/1 frame with a backup file from EK-MFR/2 frame.", GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The main service was already stopped by "ks", so the frame is rebooted even
                ' though the restore is refused.
                DoRebootAsync(RestoreParameters.OwnerForm)
                _RestoreResult = False
                _Restoring = False
                Exit Sub
            End If
        End If

        Dim dlgProgress As dlgRestore

        If RestoreParameters.OwnerForm IsNot Nothing Then
            dlgProgress = New dlgRestore
            dlgProgress.Left = RestoreParameters.OwnerForm.Left + (RestoreParameters.OwnerForm.Width - dlgProgress.Width) / 2
            dlgProgress.Top = RestoreParameters.OwnerForm.Top + (RestoreParameters.OwnerForm.Height - dlgProgress.Height) / 2
            dlgProgress.Text = "Restoring " & Me.Text & " ..."
            dlgProgress.lblTitle.Text = "Restoring files ..."
            dlgProgress.lblFile.Text = ""
            dlgProgress.vbrTotal.MaxValue = 100
            dlgProgress.vbrTotal.Unit = "%"
            dlgProgress.vbrFile.ShowValue = False

        End If

        ' The counter is reset before RestoreFiles runs, so this run's progress starts from zero.
        restoredFileCount = 0

        If RestoreParameters.OwnerForm IsNot Nothing Then

            dlgProgress.vbrTotal.Value = 0
            dlgProgress.vbrFile.Value = 0
            ShowModal(dlgProgress, RestoreParameters.OwnerForm)

        End If

        ' If /tmp on the frame already lists "restore", GoTo l1 skips creating the directory.
        For Each FileLine In AssociatedFrame.ListDirectory("/tmp")
            If FileLine = "restore" Then GoTo l1
        Next

        While True
            Try
                ' The directory is created over FTP with a retry or cancel prompt; cancel closes
                ' dlgProgress and ends the restore as a failure.
                AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.MakeDirectory("/tmp/restore", True)
            Catch ex As Exception
                Select Case CMessageBox.Show("Error creating /tmp/restore directory: " & ex.Message, GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning)
                    Case Windows.Forms.DialogResult.Retry
                        Continue While
                    Case Else
                        If RestoreParameters.OwnerForm IsNot Nothing Then
                            CloseForm(dlgProgress)
                        End If
                        _RestoreResult = False
                        _Restoring = False
                        Exit Sub
                End Select

            End Try
            Exit While

        End While

l1:
        ' RestoreFiles receives the extracted folders, the raw permissions text, the file total,
        ' the progress dialog and the model. A False result ends the restore as a failure.
        If Not RestoreFiles(drs, fileContents, iTotalFileCount, True, dlgProgress, sMfrModel) Then

            If RestoreParameters.OwnerForm IsNot Nothing Then
                CloseForm(dlgProgress)
            End If
            _RestoreResult = False
            _Restoring = False
            Exit Sub
        End If

        If RestoreParameters.OwnerForm IsNot Nothing Then
            CloseForm(dlgProgress)
        End If

        If Not InvokeRequired Then Application.DoEvents()

        If RestoreParameters.ShowFinalMessage Then
            ' MsgBox blocks until OK is pressed, so the reboot below starts only after the user
            ' confirms.
            MsgBox(GraphProperties.Label & " successfully restored." & vbNewLine & "Press OK to reboot.", MsgBoxStyle.OkOnly, GraphProperties.Label)

        End If

        If RestoreParameters.DoRebootAfterRestore Then DoRebootAsync(RestoreParameters.OwnerForm)

        ' This is the only place _RestoreResult becomes True, after every step has succeeded.
        _RestoreResult = True
        _Restoring = False

    End Sub

#End Region

#Region "Reboot"

    ''' <summary>
    ''' Both single-argument overloads pass Nothing for the missing argument to the two-argument
    ''' form.
    ''' </summary>
    Friend Sub DoRebootAsync(ByVal newIpAddress As String)
        DoRebootAsync(Nothing, newIpAddress)
    End Sub

    Friend Sub DoRebootAsync(ByVal OwnerForm As Form)
        DoRebootAsync(OwnerForm, Nothing)
    End Sub

    ''' <summary>
    ''' _Rebooting is set before the worker starts. The worker receives an Object array holding the
    ''' owner form first and the new IP address second. BackgroundWorker.RunWorkerAsync throws if
    ''' bgwReboot is still busy.
    ''' </summary>
    Friend Sub DoRebootAsync(ByVal OwnerForm As Form, ByVal newIpAddress As String)
        _Rebooting = True
        bgwReboot.RunWorkerAsync(New Object() {OwnerForm, newIpAddress})

    End Sub
    ''' <summary>
    ''' Synchronous counterparts; they block the calling thread for the whole reboot and boot wait.
    ''' </summary>
    Friend Sub DoReboot(ByVal newIpAddress As String)
        DoReboot(Nothing, newIpAddress)
    End Sub
    Friend Sub DoReboot(ByVal OwnerForm As Form)
        DoReboot(OwnerForm, Nothing)
    End Sub

    ''' <summary>
    ''' Sends the reboot command, polls every 5 s until the frame stops answering and then waits for
    ''' it to boot. With a new IP address, the equipment is rebuilt for that address in between,
    ''' keeping the old port settings.
    ''' </summary>
    Friend Sub DoReboot(ByVal OwnerForm As Form, ByVal newIpAddress As String)

        Dim dlg As dlgStatus

        If OwnerForm IsNot Nothing Then
            dlg = New dlgStatus
            dlg.Left = OwnerForm.Left + (OwnerForm.Width - dlg.Width) / 2
            dlg.Top = OwnerForm.Top + (OwnerForm.Height - dlg.Height) / 2
            dlg.lbl.Text = "Rebooting the EK-MFR frame ..."
            dlg.pct.Image = My.Resources.wait
            dlg.pBar.Visible = True
            dlg.pBar.Style = ProgressBarStyle.Marquee
            dlg.pBar.Maximum = 100

            ShowModal(dlg, OwnerForm)
            If Not InvokeRequired Then Application.DoEvents()
        End If

        ' An EMP frame takes the command over EMP; the others over the Telnet session.
        Dim UseEmp As Boolean = AssociatedFrame.UseEmp
        ' A Telnet session is needed only when the frame is not reached over EMP.
        If Not UseEmp AndAlso Not AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
            Try
                AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect("root", Common.Mfr2SyremexPassword)
            Catch ex As Exception
                MsgBox("Error opening session: " & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Exclamation)
                If OwnerForm IsNot Nothing Then
                    CloseForm(dlg)

                End If
                _Rebooting = False
                Exit Sub
            End Try

        End If
' Target of the retry after the frame kept answering; the reboot command is sent again.
l1:
        Do

            Try
                If UseEmp Then
                    AssociatedFrame.SendSystemCommand("reboot", 1000, Nothing)
                Else
                    AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("reboot", -1)
                End If
            Catch ex As Exception
                ' Retry resends the command. Cancel closes the dialog and disconnects Telnet
                ' before returning.
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel Or MsgBoxStyle.DefaultButton1) = MsgBoxResult.Retry Then
                    Continue Do
                Else
                    If OwnerForm IsNot Nothing Then
                        CloseForm(dlg)

                    End If
                    AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()

                    Exit Sub
                End If
            End Try

            'wait for reboot
            Dim iCnt As Integer = 0

' Each pass waits 5 s and probes. If the frame still answers, iCnt rises; on the 7th answer (about
' 35 s) the user is asked whether to resend. A probe that throws means the frame went down, and
' Exit Do moves on to the boot wait.
pr1:
            iCnt += 1
            Wait(5000)
            Try
                ProbeFrame(AssociatedFrame, False)
                If iCnt > 6 Then
                    If MsgBox("Reboot command not understood from server.", MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel Or MsgBoxStyle.DefaultButton1) = MsgBoxResult.Retry Then
                        ' Jumping to l1 runs the Dim again, so iCnt starts from 0 after the
                        ' resend.
                        GoTo l1
                    Else
                        If OwnerForm IsNot Nothing Then
                            CloseForm(dlg)

                        End If
                        Exit Sub
                    End If
                Else
                    GoTo pr1
                End If

            Catch ex As Exception
                Exit Do
            End Try
        Loop

        If OwnerForm IsNot Nothing Then
            SetText(dlg.lbl, "Please wait for booting ...")
            SetProgressBarStyle(dlg.pBar, ProgressBarStyle.Blocks)
            SetProgressBarValue(dlg.pBar, 0)
        End If

        ' Port and passive-mode settings are copied before _Equipment is replaced and then applied
        ' to the new address's sessions. DataPort is copied only in active mode.
        If newIpAddress IsNot Nothing Then
            Dim controlPort As UInt16 = AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort
            Dim bUsePassive As Boolean = AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UsePassive
            Dim dataPort As UInt16 = AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort
            Dim snmpPort As UInt16 = AssociatedFrame.Mfr2Compatibility.SNMP.Port
            Dim telnetPort As UInt16 = AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Port
            Dim empPort As Integer = AssociatedFrame.EmpPort, sshPort As Integer = AssociatedFrame.SshPort


            _Equipment = New MainframeEquipment(newIpAddress)
            AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Credentials = New Net.NetworkCredential("root", Common.Mfr2SyremexPassword)
            AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = controlPort
            AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UsePassive = bUsePassive
            If Not bUsePassive Then AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = dataPort
            AssociatedFrame.Mfr2Compatibility.SNMP.Port = snmpPort
            AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Port = telnetPort
            AssociatedFrame.EmpPort = empPort
            AssociatedFrame.SshPort = sshPort
            AssociatedFrame.UseEmp = UseEmp


        End If

        ' The flag is cleared before the worker starts. The bar moves one step every 1600 ms and
        ' wraps from 99 back to 0, so one full sweep takes about 160 s; this loop has no time
        ' limit.
        bWaitBooting = False
        bgwWaitBooting.RunWorkerAsync(AssociatedFrame)
        Do
            If OwnerForm IsNot Nothing Then
                If dlg.pBar.Value < 99 Then
                    SetProgressBarValue(dlg.pBar, dlg.pBar.Value + 1)
                Else
                    SetProgressBarValue(dlg.pBar, 0)
                End If
            End If
            Wait(1600)
        Loop Until bWaitBooting

        ' The bar is shown full for 250 ms so the user sees completion before the dialog closes.
        If OwnerForm IsNot Nothing Then
            SetProgressBarValue(dlg.pBar, 100)
            Wait(250)

        End If

        If OwnerForm IsNot Nothing Then
            CloseForm(dlg)

        End If

    End Sub

    ''' <summary>
    ''' Probes with retries, sleeping 3 s after each failure, with no attempt limit. After the first
    ''' answer it sleeps a further 10 s. It blocks its thread throughout.
    ''' </summary>
    Friend Sub WaitBooting(ByVal mfr As MyClasses.Mainframe)
        Do
            Try
                ProbeFrame(mfr, True)
                Exit Do

            Catch ex As Exception
                Threading.Thread.Sleep(3000)

            End Try
        Loop

        Threading.Thread.Sleep(10000)

    End Sub

    ''' <summary>
    ''' Throws when the frame does not answer: an EMP frame is asked over EMP, the others with
    ''' SNMP's probe of the main board.
    ''' </summary>
    Private Sub ProbeFrame(ByVal mfr As MyClasses.Mainframe, ByVal Retry As Boolean)
        If mfr.UseEmp Then
            If Not mfr.IsAlive(False) Then Throw New TimeoutException(mfr.IpAddress & " does not answer.")
        Else
            mfr.Mfr2Compatibility.SNMP.Get(1, 1, Retry)
        End If
    End Sub

#End Region

#Region "Central Hub"
    ''' <summary>
    ''' Sorts the RAM config file names and downloads the text file of each slot whose name contains
    ''' "slot". The character at position 4 is read as the slot index, so "slot3" gives Slots(3).
    ''' That conversion sits outside the Try, and only download errors are ignored.
    ''' </summary>
    Public Sub LoadSlotTextFiles(ByVal progressBarIncrement As Integer)
        '*** Download slots text files ***

        Dim ss As String() = AssociatedFrame.ListRamConfigFiles
        Array.Sort(ss)
        For Each s1 In ss
            If s1.Contains("slot") Then
                Dim sIndex As Byte = s1.Substring(4, 1)

                Try
                    AssociatedFrame.Slots(sIndex).DownloadTextFile()
                Catch ex As Exception

                End Try

            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs "df /tmp" and retries once if the reply has no line feed; on a second such reply it
    ''' throws. The column where "Available" starts in the header is used to read 9 characters from
    ''' the first data line, and that number is multiplied by 1024. For example, 204800 gives
    ''' 209715200. A result above Integer.MaxValue throws an overflow on assignment.
    ''' </summary>
    Public Function GetUsableRam() As Integer

        Dim bRepeat As Boolean = True
rep:
        Dim sOutString As String = AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("df /tmp", 5000)
        If sOutString.Contains(vbLf) Then
            GoTo prt

        ElseIf bRepeat Then
            bRepeat = False
            GoTo rep

        Else
            Throw New Exception

        End If

prt:
        Dim sLines() As String = sOutString.Split(vbLf)
        Dim iIndex As Integer = sLines(0).IndexOf("Available")
        GetUsableRam = CDbl(sLines(1).Substring(iIndex, 9).Trim) * 1024

    End Function
#End Region

#Region "Events"

    ''' <summary>
    ''' Over the arrow when no connection is being drawn, the menu opens at the control's right
    ''' edge. If that point lies past the working area width, the menu opens to the left of the
    ''' arrow instead. A click on the body while connecting resets the highlight and raises
    ''' EndingConnection.
    ''' </summary>
    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)

        If MouseOverArrow Then

            If Not bConnecting Then
                If PointToScreen(New Point(Me.Width, 0)).X < My.Computer.Screen.WorkingArea.Width Then
                    cmsMenu.Show(PointToScreen(New Point(Me.Width, 0)))
                Else
                    cmsMenu.Show(PointToScreen(New Point(ArrowRect.X - cmsMenu.Width, 0)))

                End If
            End If

        Else

            If bConnecting Then
                BackColor = DefaultBackColor
                Invalidate()
                RaiseEvent EndingConnection(Me)
            End If

        End If

    End Sub

    ''' <summary>
    ''' While a connection is being drawn, the control lights up as a target only if it is on
    ''' another site and is not already connected from the starting equipment.
    ''' </summary>
    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        If bConnecting Then
            Dim GE As GraphicEquipment = StartConnectionSite.GraphicEquipments(StartConnectionMainframeIndex)
            If Not StartConnectionSite Is _GraphProperties.ParentSite Then
                If Not _GraphProperties.ConnectionFrom.Contains(GE) Then
                    BackColor = ControlPaint.LightLight(BackColor)
                    Invalidate()
                End If
            End If

        End If
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Mouse moves over the arrow during an update are dropped before the base handler sees
        ' them.
        If ArrowRect.Contains(PointToClient(MousePosition)) AndAlso Updating Then Exit Sub

        MyBase.OnMouseMove(e)

    End Sub

    ''' <summary>
    ''' Leaving the control cancels any alarm fetch and undoes the connection highlight. The arrow's
    ''' hover state is cleared only while the menu is hidden, so it stays lit while the menu is
    ''' open. The alarm tooltip is then closed.
    ''' </summary>
    Protected Overrides Sub OnMouseLeave(e As EventArgs)

        If bgwGetAlarms.IsBusy Then
            Try
                bgwGetAlarms.CancelAsync()
            Catch ex As Exception

            End Try

        End If

        If bConnecting Then
            BackColor = DefaultBackColor
            Invalidate()
        End If

        If MouseOverArrow AndAlso Not cmsMenu.Visible Then
            MouseOverArrow = False
            Invalidate(ArrowRect)

        End If

        OnCloseAlarmTooltip(Me)

        MyBase.OnMouseLeave(e)
    End Sub
#End Region


End Class
