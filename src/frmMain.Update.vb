' Updates a networked frame from an update package: on confirmation it either hands the whole job
' to the frame's own asynchronous updater or runs a long sequence of remote steps itself. That
' sequence reads the package, checks current revisions over Telnet, preserves PPP settings around
' file updates, flashes each matching board slot, and then merges the old menu values into the
' newly generated menu files. When the package carries controller files, it backs up the unit,
' updates the binaries, reboots, waits for key generation, restores the backup and reboots again.
' Shared form state (UpdatingFrame, UpdateFormText and the progress dialog d) ties the steps
' together, and every abort jumps to MainframeError, which clears the updating state and empties
' the temp folder.
Option Explicit On
Option Strict On

Imports MiveTro.Common
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports MyClasses
Imports MyClasses.Mainframe
Imports MyClasses.CommunicationProtocols.FtpClient
Imports MyControls

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' UpdatePkgPath is either a package file path or an UpdatePackage that has already been read.
    ''' The EMP branch always converts it to a string, so only the non-EMP branch accepts a ready
    ''' package. UpdatingFrame must already be set by the caller, because even the first branch
    ''' reads and clears it.
    ''' </summary>
    Private Sub DoUpdate(UpdatePkgPath As Object)

        ' The update starts only on OK; the Critical OkCancel box defaults to no action unless the
        ' user confirms.
        If MsgBox("Update process will cause a temporary loss of service." & vbNewLine & vbNewLine &
                  "The current field values of the boards may be not preserved after the update process." & vbNewLine &
                  "The settings of Condition Builder, MIB Compiler, SMS Config panels may be lost." & vbNewLine &
                  "Update process may cause a permanent loss of service due to application independent problems (e.g. network connection)." & vbNewLine & vbNewLine &
                  "Is strictly discouraged to proceed in case of no LAN connection to the machine.",
                  MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then

            'update operation cancelled
            UpdatingFrame = Nothing
            ' Cancelling leaves Updating untouched, because it has not been raised yet at this
            ' point.
            Exit Sub

        End If

        'start update procedure
        UpdatingFrame.Updating = True

        ' d is the single progress dialog that every later step reuses; it may be replaced when an
        ' earlier dialog is closed, and it stays Nothing until the first step that needs it.
        Dim d As dlgUpdate
        Dim UpdatePackage As UpdatePackage

        ' Frames flagged UseEmp skip all of the manual steps below and are updated through their
        ' own asynchronous routine.
        If UpdatingFrame.AssociatedFrame.UseEmp Then

            ' This dialog only shows the percentage; the labels are cleared so that the callback
            ' alone fills them.
            Dim dlgUpdate2 As New dlgUpdate2
            dlgUpdate2.Text = UpdatingFrame.GetFormText
            dlgUpdate2.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            dlgUpdate2.lbl1.Text = ""
            dlgUpdate2.lbl2.Text = ""
            dlgUpdate2.pbrPercentage.Visible = True
            dlgUpdate2.pbrPercentage.Value = 0
            ' DoEvents lets the dialog paint before the potentially blocking start call.
            ShowUpdateDialog(dlgUpdate2)
            System.Windows.Forms.Application.DoEvents()

            Try
                ' UpdateAsync is given UpdateCallbackFunc, this form and the dialog. After the
                ' call this branch does nothing more than the final ActivateForm, so the rest of
                ' the updating state is left to whatever the callback does.
                UpdatingFrame.AssociatedFrame.UpdateAsync(CStr(UpdatePkgPath), AddressOf UpdateCallbackFunc, Me, dlgUpdate2)
            Catch ex As Exception
                ' If the update cannot start, the error is shown and Updating is lowered so that
                ' the frame is not left marked as busy.
                CMessageBox.Show(ex.Message, Me.Text)
                UpdatingFrame.Updating = False
                Exit Sub
            End Try

        Else

            ' TryCast succeeds only when the caller passed an UpdatePackage. Otherwise the
            ' argument is treated as a path and extracted into the temp subfolder of the
            ' application data folder, and MainframeError later empties that subfolder.
            Try
                'read update package, unless the Firmware Manager handed one over already read
                UpdatePackage = TryCast(UpdatePkgPath, UpdatePackage)
                If UpdatePackage Is Nothing Then UpdatePackage = ExtractUpdatePackage(CStr(UpdatePkgPath), GetAppDataFolder & "\temp")

            Catch ex As Exception
                'error reading update package
                CMessageBox.Show(ex.Message, Me.Text)
                ' The return happens before any remote change has been made, so only the Updating
                ' flag has to be reset.
                UpdatingFrame.Updating = False
                Exit Sub

            End Try

            'raise the device remote update flag (if any) in order to avoid manual updates during this procedure
            Try
                ' Uploads a zero-length file as a marker on the device; the empty byte array means
                ' only its existence matters. A failure here does not stop the update.
                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(New Byte() {}, "/tmp/RemoteUpdating", True)
            Catch ex As Exception
                ' nothing to do if the remote update flag could not be placed
            End Try

            'create log file
            If Not Directory.Exists(GetAppDataFolder() & "\Update Logs") Then
                ' The log folder is created on demand so that the WriteAllText below cannot fail
                ' for a missing directory.
                Directory.CreateDirectory(GetAppDataFolder() & "\Update Logs")
            End If
            Dim LogFilePath As String
            ' Builds a log file name from the package name without its extension plus a
            ' day-month-year_hour-minute stamp. For example, a package named pkg.ugf gives pkg_
            ' followed by that stamp and .txt, so two runs in the same minute share one file.
            LogFilePath = GetAppDataFolder() & "\Update Logs\" & UpdatePackage.Name.Replace(".ugf", "") & "_" & Format(Now, "ddMMyyyy_HHmm") & ".txt"
            ' Creates or truncates the log. Later steps either append to it or overwrite it whole
            ' with the terminal text.
            File.WriteAllText(LogFilePath, "")

            ' FwRevision is reused for raw Telnet output: first the revision file, later the
            ' process list.
            Dim FwRevision As String

            ' Builds the title used by every later dialog. CR is removed and LF becomes a space,
            ' so a two-line site name such as North CR LF Hill becomes North Hill on one line.
            UpdateFormText = "Updating " & UpdatingFrame.GraphProperties.Label & " of " & UpdatingFrame.GraphProperties.ParentSite.SiteName.Replace(vbCr, "").Replace(vbLf, " ") & " (" & UpdatingFrame.AssociatedFrame.IpAddress & ")"

            'open telnet session if necessary
            If Not UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then

                'infobox
                d = New dlgUpdate
                ' The dialog title comes from the UpdateFormText computed above.
                d.Text = UpdateFormText
                ' Centres the dialog over the main form. For example, Left 100, Width 800 and
                ' dialog width 400 give 100 + (800 - 400) / 2 = 300.
                d.Left = CInt(Me.Left + ((Me.Width - d.Width) / 2))
                d.Top = CInt(Me.Top + ((Me.Height - d.Height) / 2))
                ' The connect image with no progress bar marks a step of unknown length.
                d.lbl1.Text = "Opening session ..."
                d.lbl2.Text = ""
                d.pct.Image = My.Resources.connect
                d.pct.Visible = True
                d.pBar.Visible = False
                ' ShowUpdateDialog plus DoEvents makes the dialog visible before the blocking
                ' Connect call below.
                ShowUpdateDialog(d)
                System.Windows.Forms.Application.DoEvents()

                'open telnet session
                Try
                    ' A connected Telnet session is a precondition for the revision read, the
                    ' spiflash query, read_slot and the kernel check that follow.
                    UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Mfr2SyremexPassword)

                Catch ex As Exception
                    'error opening session
                    CloseForm(d)
                    ' The main form is reactivated before the message box so the box appears over
                    ' it rather than behind the closed dialog.
                    Me.Activate()
                    CMessageBox.Show(ex.Message, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Every abort after this point goes through MainframeError, so the updating
                    ' flag and temp files are always cleaned up.
                    GoTo MainframeError

                End Try

            End If

            ' RemoteIpAddress starts as the frame's current address and is switched later when the
            ' reboot moves the unit to another address.
            Dim RemoteIpAddress As String = UpdatingFrame.AssociatedFrame.IpAddress

            'retrieving package FileSystem revision and current unit revision
            Dim CurrentFSRev As FirmwareRevision = Nothing
            ' Both revisions stay Nothing unless the package carries a file-system image. The
            ' later comparisons that read CurrentFSRev sit under the same FileSystemFile
            ' condition.
            Dim CurrentFwRev As FirmwareRevision = Nothing
            ' The current unit revision is read only when a file-system image is present, because
            ' only that path needs the threshold checks.
            If UpdatePackage IsNot Nothing AndAlso
                UpdatePackage.Mfr2.FileSystemFile IsNot Nothing Then

                ' Takes the revision from the image file name. For example, fs_2.01.squashfs loses
                ' .squashfs to give fs_2.01, and the second underscore field gives 2.01. A name
                ' without an underscore throws an index error here.
                CurrentFSRev = New FirmwareRevision(My.Computer.FileSystem.GetName(UpdatePackage.Mfr2.FileSystemFile).Replace(".squashfs", "").Split("_"c)(1))

                ' The Opening session dialog, if any, is closed before the warning so that the
                ' warning box is not hidden behind it.
                If d IsNot Nothing Then CloseForm(d)
                System.Windows.Forms.Application.DoEvents()

                ' File systems below 1.99 are later rebooted onto a fixed fallback address (see
                ' IpDuringDownload), so the user is warned about address clashes.
                If CurrentFSRev.IsLowerThen("1.99") Then

                    'warning msg
                    CMessageBox.Show("File System of " & UpdatingFrame.GraphProperties.Label & " will be updated." & vbNewLine &
                                     "Be sure that NO OTHER frame has the IP address 192.168.1.251.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If

                'infobox
                d = New dlgUpdate
                ' A fresh dialog replaces the closed one and is configured the same way.
                d.Text = UpdateFormText
                d.Left = CInt(Me.Left + ((Me.Width - d.Width) / 2))
                d.Top = CInt(Me.Top + ((Me.Height - d.Height) / 2))
                d.lbl1.Text = "Retrieving current revision ..."
                d.lbl2.Text = ""
                d.pct.Image = My.Resources.wait
                ' The bar goes to 100 once the revision has been read.
                d.pBar.Visible = True
                d.pBar.Value = 0
                ShowUpdateDialog(d)
                System.Windows.Forms.Application.DoEvents()

                Dim UnixRev As String
                ' ExceptionCount lets the first failure of either the read or the parse retry
                ' silently; from the second attempt on the user chooses Retry or Cancel.
                Dim ExceptionCount As Integer = 0
                ' Each attempt starts with UnixRev cleared, so characters left over from a failed
                ' attempt never mix into the new result.
                Do
                    ExceptionCount += 1
                    UnixRev = ""
                    Try
                        ' Reads the revision file through a blocking Telnet write with a 5000 ms
                        ' timeout; the raw reply can include the echoed command and the prompt.
                        FwRevision = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("cat /user_flash/ek_mfr2_revision",
                                                                                                            5000)

                    Catch ex As Exception
                        'error retrieving revision
                        If ExceptionCount <= 1 Then Continue Do
                        CloseForm(d)
                        Me.Activate()
                        ' Retry restarts the loop, and ExceptionCount keeps growing so that later
                        ' failures also ask the user. Cancel aborts through MainframeError.
                        If CMessageBox.Show("Error while reading revision: " & ex.Message, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then Continue Do
                        GoTo MainframeError

                    End Try

                    SetProgressBarValue(d.pBar, 100)
                    Wait(200)

                    ' Keeps only ASCII codes 48 to 57 (digits) and 46 (the dot). For example, 1.52
                    ' followed by CR LF and a prompt becomes 1.52; any other digits in the reply
                    ' are kept as well.
                    For Each c As Char In FwRevision
                        If Asc(c) > 47 And Asc(c) < 58 Or Asc(c) = 46 Then
                            UnixRev = UnixRev & c

                        End If

                    Next

                    Try
                        ' FirmwareRevision throws on text it cannot parse, which sends control to
                        ' the same retry-or-ask handling as a failed read.
                        CurrentFwRev = New FirmwareRevision(UnixRev)

                    Catch ex As Exception
                        'error retrieving revision
                        If ExceptionCount <= 1 Then Continue Do
                        CloseForm(d)
                        Me.Activate()
                        If CMessageBox.Show("Error while reading revision: " & UnixRev, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then Continue Do
                        GoTo MainframeError

                    End Try

                    ' Reached only when both the read and the parse succeeded.
                    Exit Do

                Loop

                ' Units whose firmware is below 1.44 are refused outright, before any remote
                ' change except the marker file.
                If CurrentFwRev.IsLowerThen("1.44") Then

                    'firmware revision too old
                    CloseForm(d)
                    Me.Activate()
                    CMessageBox.Show(Me.Text & " is too old for update." & vbNewLine &
                                     "Please contact us.",
                                     UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The dialog was already closed above, so the abort only needs to reset the
                    ' state.
                    GoTo MainframeError

                End If

            End If

            'setting flags
            Dim DspFromPkg As Boolean = False
            ' DspFromPkg is true when at least one package slot names a board, meaning some board
            ' firmware is to be written. The name is used as-is, even if that slot carries FPGA or
            ' ramdisk images rather than DSP images.
            For BoardSlot = 0 To UpdatePackage.Slots.Length - 1

                If UpdatePackage.Slots(BoardSlot).BoardName IsNot Nothing Then

                    DspFromPkg = True
                    Exit For

                End If

            Next

            ' The preparation steps (killing menu processes and the spiflash query) run only if
            ' the package will change something on the unit: loose files, board firmware or
            ' controller images.
            If (UpdatePackage.Files.Count > 0) Or DspFromPkg Or
                (UpdatePackage.Mfr2.FileSystemFile IsNot Nothing) Or
                (UpdatePackage.Mfr2.KernelFile IsNot Nothing) Or
                (UpdatePackage.Mfr2.MatrixFile IsNot Nothing) Then

                'infobox
                If d Is Nothing Then

                    d = New dlgUpdate
                    d.Text = UpdateFormText
                    d.Left = CInt(Me.Left + ((Me.Width - d.Width) / 2))
                    d.Top = CInt(Me.Top + ((Me.Height - d.Height) / 2))
                    ShowUpdateDialog(d)

                End If

                ' The Set helpers are used from this point on, rather than direct property writes
                ' as above.
                d.pct.Image = My.Resources.wait
                SetVisible(d.pBar, True)
                SetProgressBarValue(d.pBar, 0)
                SetText(d.lbl1, "Initializing update process ...")
                System.Windows.Forms.Application.DoEvents()

                'kill pppd, commandline and ftp processes if running
                If KillMenu(UpdatingFrame) = False Then
                    CloseForm(d)
                    Me.Activate()
                    GoTo MainframeError

                End If

                SetProgressBarValue(d.pBar, 20)
                System.Windows.Forms.Application.DoEvents()

                ' Only the first slot that has DSP images triggers the spiflash query, after which
                ' the loop ends. Slots before it only advance the progress bar.
                For BoardSlot = 0 To UpdatePackage.Slots.Length - 1

                    If UpdatePackage.Slots(BoardSlot).BoardName IsNot Nothing AndAlso
                        UpdatePackage.Slots(BoardSlot).Dsp IsNot Nothing AndAlso
                        UpdatePackage.Slots(BoardSlot).Dsp.Count > 0 Then

                        'read telnet message
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("spiflash -v", 5000)
                        Do
                            System.Windows.Forms.Application.DoEvents()

                        Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete

                        ' A non-empty AsyncErrorMessage after completion means the query failed,
                        ' and the update aborts.
                        If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length <> 0 Then

                            CloseForm(d)
                            Me.Activate()
                            CMessageBox.Show(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            GoTo MainframeError

                        End If

                        Dim SpiResponse As String = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse

                        Exit For

                    End If

                    ' Progress runs from 20 to 100 across the slots. For example, slot 3 of 8
                    ' gives 20 + 3 / 8 * 80 = 50, and Math.Min caps the result at 100.
                    SetProgressBarValue(d.pBar, CInt(Math.Min(20 + (BoardSlot / UpdatePackage.Slots.Length * 80), 100)))
                    System.Windows.Forms.Application.DoEvents()

                Next

            End If

            ' Enabling the details link lets the user open the terminal pane that the board
            ' updates write into.
            SetEnable(d.lnkMoreDetails, True)
            System.Windows.Forms.Application.DoEvents()

            'files update
            Dim PppWasEnabled As Boolean
            ' PppWasEnabled and RemoteManagementEnabled record whether each startup line was
            ' uncommented before the file update.
            Dim RemoteManagementEnabled As Boolean
            ' UpdateOperationSuccess and SlotsUpdateSuccess together decide whether the final
            ' success message appears.
            Dim UpdateOperationSuccess As Boolean = True

            ' PPP settings are saved and restored only when the package replaces files, because
            ' only UpdateFiles can overwrite the unit's startup script.
            If UpdatePackage.Files.Count > 0 Then

                SetText(d.lbl1, "Verifying current PPP configuration ...")
                SetProgressBarValue(d.pBar, 0)
                System.Windows.Forms.Application.DoEvents()

                'preserve current network configuration (if any)
                Dim PppConfFileFound As Boolean = False
                ' Only a package file named rc triggers the snapshot of the unit's current
                ' /usr/etc/rc, taken before UpdateFiles overwrites it.
                For Each PkgFile As UpdatePackage.File In UpdatePackage.Files

                    If PkgFile.Name = "rc" Then

                        '---Preserve pppd usage
                        Dim RcFileContent As Byte()
                        Try

                            ' If the download fails, the loop exits with PppConfFileFound still
                            ' False, so no restore is attempted later.
                            RcFileContent = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/usr/etc/rc", True)

                        Catch ex As Exception
                            Exit For

                        End Try

                        Dim txtContent As String = ""
                        ' Each byte is mapped to one character, giving a single-byte view of the
                        ' script, and the text is split on LF only.
                        For Each val As Byte In RcFileContent
                            txtContent += CStr(Chr(val))

                        Next

                        Dim lines() As String = txtContent.Split(CChar(vbLf))
                        For Each line As String In lines

                            If line.Contains("ppp_2way_start") Then

                                ' A line that starts with # is treated as commented out. For
                                ' example, #ppp_2way_start & gives False and ppp_2way_start &
                                ' gives True.
                                PppWasEnabled = Not line.Substring(0, 1) = "#"

                            ElseIf line.Contains("routed_start") Then

                                RemoteManagementEnabled = Not line.Substring(0, 1) = "#"

                            End If


                        Next

                        ' The flag is set only after a successful read, and Exit For stops at the
                        ' first rc entry.
                        PppConfFileFound = True
                        Exit For


                    End If

                Next

                SetProgressBarValue(d.pBar, 50)
                System.Windows.Forms.Application.DoEvents()

                'update file system files
                If UpdateFiles(UpdatingFrame,
                               UpdatePackage.Files,
                               d,
                               LogFilePath) = False Then UpdateOperationSuccess = False

                'restoring ppp settings (if any)
                If PppConfFileFound Then

                    SetImage(d.pct, My.Resources.wait)
                    SetVisible(d.pct, True)
                    SetText(d.lbl1, "Restore PPP configuration ...")
                    System.Windows.Forms.Application.DoEvents()

                    Dim rc() As Byte
                    Try

                        ' The freshly installed rc is downloaded so that only the two startup
                        ' lines change and the rest of the new script is kept.
                        rc = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/usr/etc/rc", True)

                    Catch ex As Exception
                        CMessageBox.Show("Error restoring PPP configuration." & vbNewLine &
                                   "If you had PPP enabled, please reconfigure it manually.", Me.Text)
                        ' On a read failure the user is told to reconfigure PPP by hand, and the
                        ' jump skips the final progress update for this section.
                        GoTo ExitPppCheck

                    End Try

                    Dim txtContent As String = ""
                    For Each val As Byte In rc
                        txtContent += CStr(Chr(val))

                    Next

                    Dim lines() As String = txtContent.Split(CChar(vbLf))
                    ' Any line containing a keyword is replaced entirely by a fixed line,
                    ' commented or not, according to the earlier state.
                    For v As Integer = 0 To lines.Length - 1

                        If lines(v).Contains("ppp_2way_start") Then

                            If PppWasEnabled Then
                                lines(v) = "ppp_2way_start &"

                            Else
                                lines(v) = "#ppp_2way_start &"

                            End If

                        ElseIf lines(v).Contains("routed_start") Then

                            If RemoteManagementEnabled Then
                                lines(v) = "routed_start &"

                            Else
                                lines(v) = "#routed_start &"

                            End If

                        End If

                    Next

                    ' Rebuilds the byte array one character at a time, adding LF after every line,
                    ' so the result ends with a newline even when the last split piece was empty.
                    Array.Resize(rc, 0)
                    For Each line As String In lines

                        For Each c As Char In line
                            Array.Resize(rc, rc.Length + 1)
                            rc(rc.Length - 1) = CByte(Asc(c))

                        Next

                        Array.Resize(rc, rc.Length + 1)
                        rc(rc.Length - 1) = 10

                    Next

' The Retry label repeats the upload for as long as the user picks Retry; Cancel continues without
' restoring.
Retry:
                    Try

                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(rc, "/usr/etc/rc", True)

                    Catch ex As Exception
                        If CMessageBox.Show("Error restoring PPP configuration: " & ex.Message, Me.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                            GoTo Retry

                        End If
                        GoTo ExitPppCheck

                    End Try

                End If

                SetProgressBarValue(d.pBar, 100)
                System.Windows.Forms.Application.DoEvents()

            End If
' The board step runs whether or not the file step ran or succeeded.
ExitPppCheck:

            'update boards
            Dim UpdatedSlots As New List(Of Integer)
            Dim SlotsUpdateSuccess As Boolean = True
            ' A slot is processed only when both the package and the frame name a board in it.
            For BoardSlot = 0 To UpdatePackage.Slots.Length - 1

                'compare package's board and frame one
                If UpdatePackage.Slots(BoardSlot).BoardName IsNot Nothing AndAlso
                    UpdatingFrame.AssociatedFrame.Slots.Board(CByte(BoardSlot)).BoardName IsNot Nothing Then

                    ' Drops the fixed name prefix on both sides so that the names compare the same
                    ' way.
                    Dim InFrameBoardName As String = UpdatingFrame.AssociatedFrame.Slots.Board(CByte(BoardSlot)).BoardName.Replace("EK-", "")
                    Dim PkgBoardName As String = UpdatePackage.Slots(BoardSlot).BoardName.Replace("EK-", "")

                    If Not String.IsNullOrEmpty(UpdatePackage.Slots(BoardSlot).SwOption) AndAlso
                        UpdatePackage.Slots(BoardSlot).SwOption <> "Std" Then

                        ' A software option other than Std is appended as a variant suffix. For
                        ' example, package board ABC with option LC becomes ABC-LC.
                        PkgBoardName &= "-" & UpdatePackage.Slots(BoardSlot).SwOption

                    End If

                    Dim InFrameBaseName As String = InFrameBoardName
                    ' The base name is the part before the first dash, so ABC-LC and ABC share the
                    ' base ABC.
                    If InFrameBaseName.Contains("-") Then InFrameBaseName = InFrameBaseName.Split("-"c)(0)

                    Dim PkgBaseName As String = PkgBoardName
                    If PkgBaseName.Contains("-") Then PkgBaseName = PkgBaseName.Split("-"c)(0)

                    ' A different base name means a different board family, and the slot is
                    ' skipped silently.
                    If Not InFrameBaseName = PkgBaseName Then
                        GoTo GetNextSlot

                    End If

                    '---verify if board is the same in an IRD frame, but without the same variant (e.g. EK-INT-FM-IR vs EK-INT-FM-IR-LC)
                    If (InFrameBaseName = PkgBaseName) AndAlso (Not InFrameBoardName = PkgBoardName) Then

                        If CMessageBox.Show("Slot " & BoardSlot & " holds EK-" & InFrameBoardName & " board. Update package attempts to load on it firmware of EK-" & PkgBoardName & " board." & vbNewLine & "Continue anyway?",
                                            "", MessageBoxButtons.YesNo) = DialogResult.No Then GoTo GetNextSlot

                    End If

                    'update DSP firmware
                    If UpdatePackage.Slots(BoardSlot).Dsp.Count <> 0 Then

                        ' The DSP field is looked up first as DSP and then as Dsp. If both are
                        ' missing, the slot cannot be checked and is skipped.
                        Dim DspMenu_var As Board.MenuVariable = UpdatingFrame.AssociatedFrame.Slots.Board(CByte(BoardSlot)).Variables("DSP")

                        If DspMenu_var Is Nothing Then

                            'try "Dsp" (special case)
                            DspMenu_var = UpdatingFrame.AssociatedFrame.Slots.Board(CByte(BoardSlot)).Variables("Dsp")

                        End If

                        If DspMenu_var Is Nothing Then

                            'variable not found
                            CMessageBox.Show("DSP field not found on " & InFrameBoardName & " of slot " & BoardSlot & "." & vbNewLine &
                                             "Impossible to update slot " & BoardSlot & ".", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            GoTo GetNextSlot

                        Else

                            Dim DspRevision As String = DspMenu_var.CurrentValue.Trim
                            ' Builds a major.minor number with leading zeros stripped from the
                            ' minor part, parsed with en-US rules. For example, 9.05 gives 9.5,
                            ' which is below 10, so the slot is skipped; 10.00 gives 10., which
                            ' parses as 10 and passes. A value without a dot throws here.
                            If Double.Parse(
                                DspRevision.Split("."c)(0) & "." & DspRevision.Split("."c)(1).TrimStart("0"c),
                                New CultureInfo("En-US")) < 10 Then
                                Dim message As String = "Impossible to update DSP of " & UpdatingFrame.AssociatedFrame.Slots.Board(CByte(BoardSlot)).BoardName & " on slot " & BoardSlot & ": current DSP revision is older than 10.0"
                                CMessageBox.Show(message, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                ' The message is appended to the log without a trailing newline.
                                File.AppendAllText(LogFilePath, message)
                                GoTo GetNextSlot

                            End If

                        End If

                    End If

                    ' Devices are written in a fixed order: all FPGA images, then ramdisks, then
                    ' DSP images.
                    SetText(d.lbl1, "Updating " & UpdatingFrame.AssociatedFrame.Slots.Board(CByte(BoardSlot)).BoardName & " on slot " & BoardSlot)

                    If UpdatePackage.Slots(BoardSlot).Fpga.Count > 0 Then

                        'update FPGA devices
                        For Each FPGA As UpdatePackage.FPGA In UpdatePackage.Slots(BoardSlot).Fpga

                            ' The first failing device marks SlotsUpdateSuccess False and abandons
                            ' the rest of this slot, including the later menu-file merge.
                            If UpdateDevice(FPGA,
                                            CByte(BoardSlot),
                                             UpdatePackage.Slots(BoardSlot).BoardName,
                                             d,
                                             LogFilePath) = False Then
                                SlotsUpdateSuccess = False
                                GoTo GetNextSlot

                            End If

                        Next

                    End If

                    If UpdatePackage.Slots(BoardSlot).Ramdisk.Count > 0 Then

                        'update Ramdisk devices
                        For Each rdisk As UpdatePackage.Ramdisk In UpdatePackage.Slots(BoardSlot).Ramdisk

                            If UpdateDevice(rdisk,
                                            CByte(BoardSlot),
                                             UpdatePackage.Slots(BoardSlot).BoardName,
                                             d,
                                             LogFilePath) = False Then
                                SlotsUpdateSuccess = False
                                GoTo GetNextSlot

                            End If

                        Next

                    End If

                    If UpdatePackage.Slots(BoardSlot).Dsp.Count > 0 Then

                        For Each DSPfw As UpdatePackage.DSP In UpdatePackage.Slots(BoardSlot).Dsp

                            ' DSP images go through UpdateDSP, which also receives the frame,
                            ' unlike the UpdateDevice calls above.
                            If UpdateDSP(UpdatingFrame, DSPfw, CByte(BoardSlot), UpdatePackage.Slots(BoardSlot).BoardName, d, LogFilePath) = False Then
                                SlotsUpdateSuccess = False
                                GoTo GetNextSlot

                            End If

                        Next

                    End If

                    ' After DSP or FPGA changes, the board's menu text is read back with read_slot
                    ' before the stored menu files are rewritten.
                    If (UpdatePackage.Slots(BoardSlot).Dsp.Count > 0) OrElse (UpdatePackage.Slots(BoardSlot).Fpga.Count > 0) Then

                        'to avoid menu problems after dsp update,
                        'check if menu has already seen the new dsp before creating menu file
                        Dim DspCheckCount As Integer = 0
                        Dim s As String
                        Do

                            'read telnet message
                            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("read_slot " & BoardSlot & " 1 5", 30000)
                            Do

                                System.Windows.Forms.Application.DoEvents()
                                ' AsyncHotResponse gives the partial output while the command
                                ' runs; prompt markers are removed before it is echoed to the
                                ' terminal pane.
                                Dim ss As String = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse _
                                    .Replace("# ", "")

                                For Each c As Char In ss
                                    AddCharToTerminal(d.TerminalPane1, c)

                                Next

                                ' The log is overwritten with the whole terminal text on every
                                ' poll, so it always mirrors the pane.
                                File.WriteAllText(LogFilePath, d.TerminalPane1.Text)

                            Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete

                            s = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse
                            ' The word end anywhere in the reply counts as a complete menu
                            ' listing.
                            If s.Contains("end") Then
                                'reached end of slot message: "read_slot" successful
                                SetLastLineOnTerminal(d.TerminalPane1, d.TerminalPane1.LastLine & " done")
                                Exit Do

                            Else
                                'reached end of slot message not found: increment "read_slot" try count
                                DspCheckCount += 1
                                AddLineToTerminal(d.TerminalPane1, "failed")

                            End If

                            File.WriteAllText(LogFilePath, d.TerminalPane1.Text)

                        Loop Until DspCheckCount >= 2

                        Dim my_file2 As TextFile
                        ' Two failed attempts lead to an error message, and the slot is still
                        ' added to UpdatedSlots before it is skipped.
                        If DspCheckCount >= 2 Then

                            'error during dsp check
                            If s.Contains("SLOT EMPTY") Then
                                CMessageBox.Show("DSP check failed: SLOT EMPTY.", Me.Text)

                            Else
                                CMessageBox.Show("DSP check failed: incomplete menu list." & vbNewLine &
                                                 "Board could be not correctly programmed.", Me.Text)

                            End If

                            UpdatedSlots.Add(BoardSlot)
                            GoTo GetNextSlot

                        Else

                            'parse telnet response
                            AddLineToTerminal(d.TerminalPane1, "")
                            AddLineToTerminal(d.TerminalPane1, "")
                            SetProgressBarValue(d.pBar, 95)
                            Wait(50)
                            Dim lines As New List(Of String)
                            Dim startWriting As Boolean = False
                            ' Keeps only the lines from the one equal to the frame's board name
                            ' through the first end line, both included. CR is trimmed so that
                            ' CRLF replies compare correctly.
                            For Each line As String In s.Split(CChar(vbLf))

                                line = line.Trim(CChar(vbCr))

                                If startWriting OrElse line = UpdatingFrame.AssociatedFrame.Slots.Board(CByte(BoardSlot)).BoardName Then
                                    startWriting = True
                                    lines.Add(line)

                                    If line = "end" Then
                                        Exit For
                                    End If
                                End If

                            Next

                            'check dsp revision from telnet response
                            Try
                                ' my_file holds the menu values the frame had before the update,
                                ' and my_file2 parses the fresh listing.
                                Dim my_file As TextFile = UpdatingFrame.AssociatedFrame.Slots.Board(CByte(BoardSlot)).GetTextFile
                                my_file2 = New TextFile(lines.ToArray)

                                For Each var As TextFile.TextFileVariable In my_file.Variables

                                    ' Only a DSP or Dsp field under a Revision path is compared. A
                                    ' changed value proves that the new firmware is running and
                                    ' allows the menu files to be rewritten.
                                    If var.Path.Contains("Revision") AndAlso
                                        (var.Name = "DSP" OrElse var.Name = "Dsp") AndAlso
                                        var.CurrentValue <> my_file2.Variables(var.Name).CurrentValue Then
                                        'DSP revision changed: firmware updated

                                        GoTo DspUpdated

                                    End If

                                Next

                            Catch ex As Exception
                                ' A parse or lookup error is logged and handled like an unchanged
                                ' revision.
                                File.AppendAllText(LogFilePath, ex.Message)

                            End Try

                            'error during dsp check
                            UpdatedSlots.Add(BoardSlot)
                            GoTo GetNextSlot

DspUpdated:
                            'continue with menu file creation

                        End If

                        AddLineToTerminal(d.TerminalPane1, "")

                        'force FTP protocol to read a valid list of files in specified path
                        Dim FileList() As String
                        ' The name list is retried at the user's choice; Cancel logs the error and
                        ' skips this slot's menu files.
                        Do

                            Try
                                FileList = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.GetNameList("/user_flash/menu", True)

                            Catch ex As Exception

                                If CMessageBox.Show(ex.Message,
                                                    "",
                                                    MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then Continue Do
                                File.AppendAllText(LogFilePath, ex.Message)
                                GoTo GetNextSlot

                            End Try

                            Exit Do

                        Loop

                        For Each folder As String In FileList
                            ' Every folder under the menu directory may hold a file for this slot,
                            ' named slot followed by the slot number and .txt; folders without one
                            ' are skipped.
                            Dim boardFile As String = "/user_flash/menu/" & folder & "/slot" & BoardSlot & ".txt"

                            'check if board file does exist
                            If Not UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.FileExists(boardFile) Then GoTo NextMenuFile

                            'start download of new board menu file
                            AddLineToTerminal(d.TerminalPane1, "Restoring " & boardFile & " ... ")
' RetryDownload restarts the asynchronous download; the loop below polls until it reaches 100
' percent or an exception is recorded.
RetryDownload:
                            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStreamAsync(boardFile)
                            Do

                                System.Windows.Forms.Application.DoEvents()

                            Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage = 100 OrElse
                                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing

                            'retry if a ftp exception occurred
                            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then

                                If CMessageBox.Show("Error downloading " & boardFile & ": " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message,
                                                     "",
                                                     MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then GoTo RetryDownload
                                SetLastLineOnTerminal(d.TerminalPane1, d.TerminalPane1.LastLine & "failed")
                                File.WriteAllText(LogFilePath, d.TerminalPane1.Text)
                                GoTo NextMenuFile

                            End If

                            Dim NewMenuFile As TextFile
                            Try
                                ' The downloaded stream holds the saved values for this slot under
                                ' this menu folder.
                                NewMenuFile = New TextFile(UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.StreamAsync)

                            Catch ex As Exception
                                CMessageBox.Show("Error parsing " & boardFile & ": " & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                SetLastLineOnTerminal(d.TerminalPane1, d.TerminalPane1.LastLine & "failed")
                                File.WriteAllText(LogFilePath, d.TerminalPane1.Text)
                                GoTo NextMenuFile

                            End Try

                            'maintain existing fields (if still compatible) from the older menu file
                            Try

                                ' Copies each writable saved value into the fresh layout when that
                                ' field still exists there. Fields that are new or read-only keep
                                ' the values from the board's listing.
                                For Each Variable As TextFile.TextFileVariable In NewMenuFile.Variables
                                    If Not Variable.IsReadOnly AndAlso my_file2.Variables.IndexOf(Variable.Name) <> -1 Then
                                        my_file2.Variables(Variable.Name).CurrentValue = Variable.CurrentValue

                                    End If

                                Next

                            Catch ex As Exception
                                CMessageBox.Show("Error restoring fields of " & boardFile & ": " & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                SetLastLineOnTerminal(d.TerminalPane1, d.TerminalPane1.LastLine & "failed")
                                File.WriteAllText(LogFilePath, d.TerminalPane1.Text)
                                ' A failure here abandons the whole slot, not just this menu
                                ' folder.
                                GoTo GetNextSlot

                            End Try

                            'saving new menu file
                            Dim AddLines() As String = my_file2.GetLines
                            ' Bytes are built the same way as the rc file: one byte per character
                            ' and LF after every line.
                            Dim my_data() As Byte = CType(Array.CreateInstance(GetType(Byte), 0), Byte())
                            For Each Line As String In AddLines

                                For Each c As Char In Line
                                    Array.Resize(my_data, my_data.Length + 1)
                                    my_data(my_data.Length - 1) = CByte(Asc(c))

                                Next

                                Array.Resize(my_data, my_data.Length + 1)
                                my_data(my_data.Length - 1) = CByte(10)

                            Next

' Retry2 repeats the asynchronous upload as long as the user picks Retry; Cancel marks the file as
' failed and moves on to the next folder.
Retry2:
                            'upload updated file
                            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStreamAsync(my_data, boardFile)
                            Do

                                System.Windows.Forms.Application.DoEvents()

                            Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage = 100 OrElse
                                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing

                            'retry if a ftp exception occurred
                            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then

                                If CMessageBox.Show("Error uploading " & boardFile & ": " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message,
                                                     "",
                                                     MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then GoTo Retry2

                                SetLastLineOnTerminal(d.TerminalPane1, d.TerminalPane1.LastLine & "failed")
                                File.WriteAllText(LogFilePath, d.TerminalPane1.Text)
                                GoTo NextMenuFile

                            End If

                            'update successful
                            SetLastLineOnTerminal(d.TerminalPane1, d.TerminalPane1.LastLine & "done")
                            File.WriteAllText(LogFilePath, d.TerminalPane1.Text)

NextMenuFile:
                        Next

                    End If

                    ' Reached only when the DSP check succeeded or when no DSP or FPGA images were
                    ' written.
                    UpdatedSlots.Add(BoardSlot)

                End If

' GetNextSlot separates slots in the terminal with two empty lines, whether the slot finished or
' was skipped.
GetNextSlot:
                AddLineToTerminal(d.TerminalPane1, "")
                AddLineToTerminal(d.TerminalPane1, "")

            Next

            ' The warning appears only when the package held board firmware but no slot reached
            ' the handled state.
            If (DspFromPkg) AndAlso (UpdatedSlots.Count = 0) Then

                MsgBox("No board detected for updating.", MsgBoxStyle.Exclamation)

            End If

            'update main board
            Dim skip As Boolean = False
            ' skip True suppresses the post-reboot verification, the restore and the success
            ' message; MatrixOnly records a matrix-only controller update.
            Dim MatrixOnly As Boolean = False
            Dim OldMFR2TextFile As TextFile = Nothing

            ' Controller binaries are written only when the package has at least one controller
            ' image and the main board's name contains one of the two accepted markers.
            If ((UpdatePackage.Mfr2.FileSystemFile IsNot Nothing) Or
                (UpdatePackage.Mfr2.KernelFile IsNot Nothing) Or
                (UpdatePackage.Mfr2.MatrixFile IsNot Nothing)) And
                (UpdatingFrame.AssociatedFrame.MainBoard.BoardName.Contains("MFR/2") Or
                UpdatingFrame.AssociatedFrame.MainBoard.BoardName.Contains("CTR")) Then

                'board infobox
                SetImage(d.pct, My.Resources.download)
                SetVisible(d.pct, True)
                SetText(d.lbl1, "Updating Controller")
                SetText(d.lbl2, "Backing up unit")
                SetProgressBarValue(d.pBar, 0)
                SetVisible(d.pBar, True)

                AddLineToTerminal(d.TerminalPane1, "Backing up unit ...")
                System.Windows.Forms.Application.DoEvents()

                'backup board
                Dim BackupFileName As String = GetAppDataFolder() & "\" & UpdatingFrame.AssociatedFrame.IpAddress & ".ebf"
                ' The backup runs asynchronously, and the loop copies BackupPercentage to the bar
                ' until BackingUp clears.
                UpdatingFrame.DoBackupAsync(
                    New GraphicMainframe.BackupParam(Nothing,
                                                     BackupFileName,
                                                     False,
                                                     True))
                Wait(100)
                Do

                    SetProgressBarValue(d.pBar, UpdatingFrame.BackupPercentage)
                    Wait(50)

                Loop While UpdatingFrame.BackingUp

                ' A failed backup aborts before any binary is written, so the unit is left
                ' unchanged.
                If UpdatingFrame.BackupResult = False Then
                    SetLastLineOnTerminal(d.TerminalPane1, "Backing up unit ... fault")
                    skip = True
                    CloseForm(d)
                    GoTo MainframeError

                Else
                    SetLastLineOnTerminal(d.TerminalPane1, "Backing up unit ... done")

                End If

                ' The controller's menu values are captured before the binaries change, so that
                ' they can be merged into the new menu later.
                OldMFR2TextFile = UpdatingFrame.AssociatedFrame.MainBoard.GetTextFile

                'update binaries
                Dim MfrUpdateResult As Integer = UpdateEkMfr2(UpdatePackage.Mfr2, CurrentFwRev, d, LogFilePath)

                ' The codes are mapped here: -1 aborts; 0 continues with all checks; 1, 2 and 3
                ' reboot but skip the checks and the success message; 4 continues with MatrixOnly
                ' set.
                Select Case MfrUpdateResult

                    Case -1
                        'error during update
                        skip = True
                        CloseForm(d)
                        GoTo MainframeError

                    Case 0
                        skip = False

                    Case 1, 2, 3
                        skip = True

                    Case 4
                        'only matrix updated
                        skip = False
                        MatrixOnly = True

                End Select

            End If

            'network addresses used during reboot and restore
            Dim OriginalIpAddress As String = UpdatingFrame.AssociatedFrame.IpAddress
            Dim IpDuringDownload As String = UpdatingFrame.AssociatedFrame.IpAddress

            SetText(d.lbl1, "Rebooting unit ...")
            SetText(d.lbl2, "")
            SetProgressBarStyle(d.pBar, ProgressBarStyle.Marquee)
            SetImage(d.pct, My.Resources.wait)
            SetVisible(d.pct, True)
            ' The details pane is collapsed during the reboot wait and its link is disabled.
            d.ShowLessDetails()
            SetEnable(d.lnkMoreDetails, False)
            System.Windows.Forms.Application.DoEvents()

            ' IpDuringDownload stays at the current address unless a file-system image was
            ' written. In that case it keeps the current address only for file systems at or above
            ' 1.99 without MatrixOnly, and otherwise uses the fixed fallback address.
            If Not skip AndAlso UpdatePackage.Mfr2.FileSystemFile IsNot Nothing Then

                If CurrentFSRev.IsGreaterOrEqualsTo("1.99") AndAlso Not MatrixOnly Then
                    IpDuringDownload = UpdatingFrame.AssociatedFrame.IpAddress

                Else
                    IpDuringDownload = "192.168.1.251"

                End If

            End If

            'reboot
            UpdatingFrame.DoReboot(IpDuringDownload)

            ' RemoteIpAddress follows the same rule, so it names the address at which the unit
            ' answers until the second reboot.
            If Not skip AndAlso UpdatePackage.Mfr2.FileSystemFile IsNot Nothing Then

                If CurrentFSRev.IsGreaterOrEqualsTo("1.99") AndAlso Not MatrixOnly Then
                    RemoteIpAddress = UpdatingFrame.AssociatedFrame.IpAddress

                Else
                    RemoteIpAddress = "192.168.1.251"

                End If

            End If

            If Not skip Then

                If UpdatePackage.Mfr2.FileSystemFile IsNot Nothing OrElse
                    UpdatePackage.Mfr2.MatrixFile IsNot Nothing Then

                    'verify if kernel is updated
                    If UpdatePackage.Mfr2.KernelFile IsNot Nothing AndAlso
                        KernelUpdated Then

                        'verify new kernel
                        SetText(d.lbl1, "Verifying Kernel ...")
                        SetText(d.lbl2, "")
                        SetImage(d.pct, My.Resources.wait)
                        SetProgressBarStyle(d.pBar, ProgressBarStyle.Marquee)
                        System.Windows.Forms.Application.DoEvents()

                        'wait while kernel is booting
                        Wait(12000)

                        Do

                            If Not UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then

                                Try

                                    UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Mfr2SyremexPassword)

                                Catch ex As Exception
                                    ' error opening session
                                    If CMessageBox.Show("Error opening session: " & ex.Message, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then Continue Do
                                    CloseForm(d)
                                    Me.Activate()
                                    GoTo MainframeError

                                End Try

                            End If

                            Exit Do

                        Loop

                        ' FwVersionRetry applies the same rule as the earlier revision read: one
                        ' silent retry, then the user decides.
                        Dim FwVersionRetry As Integer = 0

                        Dim response As String
                        Dim SvnStartIndex As Integer
                        Dim SvnEndIndex As Integer
                        Dim CurrentKernelRev As Integer
                        Dim NewKernelRev As Integer
                        Do

                            FwVersionRetry += 1

                            'start reading kernel version
                            UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cat /proc/version", 5000)
                            Do

                                System.Windows.Forms.Application.DoEvents()
                                Dim s As String = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse _
                                     .Replace("# ", "")

                                For Each c As Char In s
                                    AddCharToTerminal(d.TerminalPane1, c)

                                Next

                            Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse
                                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

                            If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then

                                'error reading kernel version

                                If FwVersionRetry <= 1 Then
                                    Continue Do

                                Else
                                    If CMessageBox.Show("Error reading Kernel version: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                                        Continue Do

                                    End If

                                    CloseForm(d)
                                    Me.Activate()
                                    GoTo MainframeError

                                End If

                            End If

                            response = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse

                            'searching for revision format %%svn%% inside response string
                            SvnStartIndex = response.IndexOf("svn")
                            If SvnStartIndex = -1 Then
                                'impossible to find substring
                                If FwVersionRetry <= 1 Then
                                    Continue Do

                                Else
                                    CMessageBox.Show("Error reading current Kernel version: incorrect response.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Me.Activate()
                                    GoTo ExitKernelCheck

                                End If

                            End If

                            Exit Do

                        Loop

                        'trying to find "(" after svn string
                        SvnEndIndex = response.IndexOf("(", SvnStartIndex)

                        ' Takes the text between svn and the next opening parenthesis. For
                        ' example, "... svn 1234 (build ..." gives 1234, and a kernel file named
                        ' k_1234 gives 1234 from its second underscore field, so the two match.
                        CurrentKernelRev = CInt(response.Substring(SvnStartIndex + 3, SvnEndIndex - SvnStartIndex - 3).Trim)
                        NewKernelRev = CInt(My.Computer.FileSystem.GetName(UpdatePackage.Mfr2.KernelFile).Split("_"c)(1))

                        ' A mismatch marks the update as failed but does not abort, so the
                        ' file-system restore still runs.
                        If CurrentKernelRev <> NewKernelRev Then
                            CMessageBox.Show("Kernel update fault.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Me.Activate()
                            UpdateOperationSuccess = False

                        ElseIf UpdatePackage.Mfr2.FileSystemFile Is Nothing Then
                            Me.Activate()

                        End If

                    End If
' ExitKernelCheck is also reached directly when no kernel check was needed or when the svn marker
' was missing.
ExitKernelCheck:
                    'verify if filesystem is updated
                    If UpdatePackage.Mfr2.FileSystemFile IsNot Nothing Then

                        'SSH host key generation retry
                        Dim SshRetries As Byte = 0

                        'waiting while kernel is loading fs
                        SetText(d.lbl1, "Waiting for RSA host key generation ..." & vbNewLine &
                                        "This process may take several minutes to complete.")
                        SetText(d.lbl2, "")
                        SetImage(d.pct, My.Resources.wait)
                        SetProgressBarStyle(d.pBar, ProgressBarStyle.Marquee)
                        System.Windows.Forms.Application.DoEvents()

                        ' The 12 second boot wait happens here only if the kernel path above did
                        ' not already wait.
                        If UpdatePackage.Mfr2.KernelFile Is Nothing Then Wait(12000)

                        Do

                            If Not UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then

                                Try
                                    UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Mfr2SyremexPassword)

                                Catch ex As Exception
                                    ' error opening session
                                    If CMessageBox.Show("Error opening session: " & ex.Message, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then Continue Do
                                    CloseForm(d)
                                    Me.Activate()
                                    GoTo MainframeError

                                End Try

                            End If

                            Exit Do

                        Loop

                        ' SshCount counts polls in which the process list no longer shows the key
                        ' generator. The loop exits at the second such poll, whether or not the
                        ' two were consecutive.
                        Dim SshCount As Integer = 0

                        'waiting for host key generation
                        Do

                            ' Each poll waits 12 seconds first, so waiting for two clear polls
                            ' takes at least 24 seconds.
                            Wait(12000)

                            'waiting again (RSA key generation may be too CPU intensive)
                            Try

                                ' FwRevision is reused for the process listing, with a 10000 ms
                                ' timeout.
                                FwRevision = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("ps",
                                                                                                                (10000))

                                If FwRevision.Contains("dropbearkey") = False Then

                                    SshCount += 1
                                    If SshCount = 2 Then
                                        'RSA host key generation is finished
                                        Exit Do

                                    End If

                                End If


                            Catch ex As Exception
                                ' error writing telnet session
                                SshRetries += CByte(1)
                                If SshRetries = 3 Then
                                    CloseForm(d)
                                    Me.Activate()
                                    CMessageBox.Show(ex.Message, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    GoTo MainframeError

                                End If

                            End Try

                            ' Each poll adds 2 percent. For example, 98 becomes 100, after which
                            ' the bar switches to marquee, since it can no longer show progress.
                            If d.pBar.Value < 99 Then
                                SetProgressBarValue(d.pBar, d.pBar.Value + 2)

                            Else

                                SetProgressBarStyle(d.pBar, ProgressBarStyle.Marquee)

                            End If

                            System.Windows.Forms.Application.DoEvents()

                        Loop

                        SetText(d.lbl1, "Restoring unit")
                        SetText(d.lbl2, "")
                        SetImage(d.pct, My.Resources.upload)
                        SetProgressBarValue(d.pBar, 0)
                        SetProgressBarStyle(d.pBar, ProgressBarStyle.Blocks)

                        ' The restore uses the backup written earlier under the original address.
                        Dim RestoreFileName As String = GetAppDataFolder() & "\" & OriginalIpAddress & ".ebf"

                        'restoring FileSystem settings
                        UpdatingFrame.DoRestoreAsync(
                            New GraphicMainframe.RestoreParam(Nothing,
                                                              RestoreFileName,
                                                              False,
                                                              True,
                                                              False))
                        Wait(100)
                        Do

                            SetProgressBarValue(d.pBar, UpdatingFrame.RestorePercentage)
                            Wait(50)

                        Loop While UpdatingFrame.Restoring

                        ' A failed restore aborts before the second reboot.
                        If UpdatingFrame.RestoreResult = False Then
                            CloseForm(d)
                            GoTo MainframeError
                        End If

                        ' Old field values are merged into the new controller menu only for file
                        ' systems below 1.99 or for matrix-only updates; otherwise the restore
                        ' alone is relied on.
                        If Not CurrentFSRev.IsGreaterOrEqualsTo("1.99") OrElse
                            MatrixOnly Then

                            'restoring settings to old menu file
                            SetText(d.lbl1, "Setting current field values to new release")
                            SetText(d.lbl2, "")
                            SetImage(d.pct, My.Resources.wait)
                            SetProgressBarStyle(d.pBar, ProgressBarStyle.Marquee)
                            System.Windows.Forms.Application.DoEvents()

                            Do

                                Try

                                    'download original values
                                    UpdatingFrame.AssociatedFrame.MainBoard.DownloadTextFile()

                                Catch ex As Exception
                                    ' error in downloading original board values
                                    If CMessageBox.Show(ex.Message, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then Continue Do
                                    CloseForm(d)
                                    Me.Activate()
                                    GoTo MainframeError

                                End Try

                                Exit Do

                            Loop

                            Dim NewMenuFile As TextFile = UpdatingFrame.AssociatedFrame.MainBoard.GetTextFile

                            'maintain existing fields (if still compatible) from the older menu file
                            Try

                                ' Copies each writable old value whose field still exists into the
                                ' new menu, the same merge rule as for the board menus.
                                For Each Variable As TextFile.TextFileVariable In OldMFR2TextFile.Variables
                                    If Not Variable.IsReadOnly AndAlso NewMenuFile.Variables.IndexOf(Variable.Name) <> -1 Then
                                        NewMenuFile.Variables(Variable.Name).CurrentValue = Variable.CurrentValue

                                    End If

                                Next

                                'save file and overwrite config cell of unit
                                NewMenuFile.Save(GetAppDataFolder() & "\ekmfr.new")
                                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadFile(
                                    GetAppDataFolder() & "\ekmfr.new",
                                    "/user_flash/menu/Current/ekmfr.txt",
                                    True)

                            Catch ex As Exception
                                '---do nothing

                            End Try

                        End If

                        'reboot
                        SetText(d.lbl1, "Rebooting unit ...")
                        SetText(d.lbl2, "")
                        ' The dialog title and position are set again, and it is shown again if it
                        ' is hidden, before the second reboot.
                        SetText(d, UpdateFormText)
                        SetLeft(d, CInt(Me.Left + ((Me.Width - d.Width) / 2)))
                        SetTop(d, CInt(Me.Top + ((Me.Height - d.Height) / 2)))
                        SetProgressBarStyle(d.pBar, ProgressBarStyle.Marquee)
                        SetImage(d.pct, My.Resources.wait)
                        SetVisible(d.pct, True)
                        d.ShowLessDetails()
                        SetEnable(d.lnkMoreDetails, False)
                        If Not d.Visible Then ShowUpdateDialog(d)
                        System.Windows.Forms.Application.DoEvents()

                        'reboot
                        RemoteIpAddress = OriginalIpAddress
                        ' The second reboot returns the unit to its original address, and
                        ' RemoteIpAddress is set to match.
                        UpdatingFrame.DoReboot(OriginalIpAddress)

                        'restoring network parameters
                        Dim currentFtpControlPort As UInt16 = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort
                        Dim currentFtpUsePassive As Boolean = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UsePassive
                        Dim currentFtpDataPort As UInt16 = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort
                        Dim currentSnmpPort As UInt16 = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.SNMP.Port
                        Dim currentTelnetPort As UInt16 = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Port

                        UpdatingFrame.Equipment.IpAddress = RemoteIpAddress
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Credentials = New NetworkCredential(Common.SyremexUsername, Mfr2SyremexPassword)
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = currentFtpControlPort
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UsePassive = currentFtpUsePassive
                        ' The data port is restored only for active mode; in passive mode it is
                        ' left as it is.
                        If Not currentFtpUsePassive Then UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = currentFtpDataPort
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.SNMP.Port = currentSnmpPort
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Port = currentTelnetPort

                    End If

                End If

            End If

            ' The dialog is closed before the final message so that the message is not hidden.
            CloseForm(d)

            'print final update msg
            If UpdateOperationSuccess Then

                If SlotsUpdateSuccess Then

                    ' Success is reported only when the file, slot and controller steps all
                    ' succeeded and skip is False. Removing Updating leaves the frame, site and
                    ' address part of the title.
                    If Not skip Then MsgBox(UpdateFormText.Replace("Updating", "") & " succesfully up to date.",
                                            MsgBoxStyle.OkOnly)

                End If

            End If

' MainframeError is reached both by normal completion and by every abort jump, so the state reset
' and the temp cleanup below run on both paths.
MainframeError:
            UpdatingFrame.Updating = False
            ' Clearing UpdatingFrame ends this run's hold on the frame; it is not read again in
            ' this path.
            UpdatingFrame = Nothing

            'delete update temp files and folder
            Try

                ' Files are deleted first, then folders recursively, and each deletion ignores its
                ' own error so that one locked item does not stop the rest; the outer Try also
                ' covers a missing temp folder.
                For Each Name As String In My.Computer.FileSystem.GetFiles(GetAppDataFolder() & "\temp")

                    Try
                        File.Delete(Name)

                    Catch ex As Exception
                        'do nothing
                    End Try

                Next
                For Each DirName As String In My.Computer.FileSystem.GetDirectories(GetAppDataFolder() & "\temp")

                    Try
                        Directory.Delete(DirName, True)

                    Catch ex As Exception
                        'do nothing
                    End Try

                Next

            Catch ex As Exception
                'do nothing

            End Try

        End If


        'activate current
        ActivateForm(Me)

    End Sub

End Class
