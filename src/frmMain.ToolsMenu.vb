' Handles the Tools menu and two timers of the main form. A one-shot startup timer builds the
' first site and mainframe from the start dialog. A scheduler timer mirrors each mainframe's
' online state onto the matching scheduler items. The remaining handlers act in bulk on every
' online GraphicMainframe across all Sites: they walk Me.Sites and their GraphicEquipments, show a
' selection or status dialog, then loop over the frames, calling Application.DoEvents so the
' status text repaints. Failures are handled per frame with silent retries or Retry/Cancel or
' Abort/Retry/Ignore prompts, and labels jump out of the nested loops to where the status dialog
' is closed.
Imports System.IO
Imports MyClasses.Mainframe
Imports MyControls
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#End Region

#Region "Module-level variables"

#End Region

    ''' <summary>
    ''' Shows the start dialog. For a direct IP or a newly described mainframe, it builds a default
    ''' site holding one GraphicMainframe, wires its handlers, starts the scheduler timer and
    ''' enables saving.
    ''' </summary>
    Private Sub tmrShowAtStartup_Tick(sender As Object, e As System.EventArgs) Handles tmrShowAtStartup.Tick

        Dim result As DialogResult, addr As NetAddress
        Dim empPort, sshPort, ftpControlPort, ftpDataPort, telnetPort, snmpPort As Integer

        ' Stopped first so the timer fires only once; otherwise the next tick would show the modal
        ' start dialog again while it is still open.
        Me.tmrShowAtStartup.Stop()

        'Showing at startup dialog..
        result = dlgStartDialog.ShowDialog

        ' Cancel leaves the form empty and Yes hands off to the Open menu item; in both cases no
        ' site or mainframe is created here and tmrScheduler is not started.
        If result = DialogResult.Cancel Then

            Exit Sub

        ElseIf result = DialogResult.Yes Then

            'The user wants to open a project.
            Me.tsmiOpen.PerformClick()

            Exit Sub

        ElseIf result = DialogResult.OK Then

            'The user specified an IP address to connect from the start dialog (as of major release v4.5.)
            addr = New NetAddress(dlgStartDialog.txtIP.Text)
            ' A mainframe typed directly in the start dialog gets fixed port numbers: 8888 for
            ' EMP, 22 for SSH, 21 for FTP control, 0 for FTP data, 23 for Telnet and 161 for SNMP.
            empPort = 8888
            sshPort = 22
            ftpControlPort = 21
            ftpDataPort = 0
            telnetPort = 23
            snmpPort = 161

        ElseIf result = DialogResult.No Then

            'The user wants to add a new mainframe.
            dlgNewMainframe.txtIP.Text = dlgStartDialog.txtIP.Text
            dlgNewMainframe.chkOfflineAsAlarm.Checked = Common.DefaultOfflineAsAlarm 'default offline as Alarm is set in the Common module (05/2011).
            dlgNewMainframe.nudAllowedFailedRequestes.Value = Common.DefaultAllowedFailedRequestes 'default allowed failed requestes is set in the Common module (05/2011).

            ' Cancelling the new mainframe dialog aborts startup before any site exists.
            If dlgNewMainframe.ShowDialog(True) = DialogResult.Cancel Then Exit Sub

            addr = New NetAddress(dlgNewMainframe.txtIP.Text)
            ' Port text boxes are converted with CInt, so each must hold a number by the time the
            ' dialog returns.
            empPort = CInt(dlgNewMainframe.ntbEmpPort.Text)
            sshPort = CInt(dlgNewMainframe.ntbSshPort.Text)
            ftpControlPort = CInt(dlgNewMainframe.txtFtpControlPort.Text)
            ftpDataPort = CInt(dlgNewMainframe.txtFtpDataPort.Text)
            telnetPort = CInt(dlgNewMainframe.txtTelnetPort.Text)
            snmpPort = CInt(dlgNewMainframe.txtSnmpPort.Text)

        End If

        ' Sites.Item(0) below is taken as the site just added, so this path expects Sites to be
        ' empty at startup.
        Me.Sites.Add(1, Me.SiteWidth) 'adds a default site

        ' The allowed-failed-requests count passed here is the Common default even on the
        ' dlgNewMainframe path, not the value left in nudAllowedFailedRequestes.
        Dim frame As New GraphicMainframe(Me.Sites.Item(0), addr, empPort, sshPort, ftpControlPort, ftpDataPort,
                                          telnetPort, snmpPort, True, Common.DefaultAllowedFailedRequestes, False)

        Me.AddGraphicEquipmentHandlers(frame)
        Me.AddGraphicMainframeHandlers(frame)

        Me.Sites.Item(0).GraphicEquipments.Add(frame) 'adds the central network device in the graph (as of major release v4.0)
        ' The scheduler timer is started only once a mainframe exists, and the save controls
        ' become usable now that the project has content.
        Me.tmrScheduler.Start()
        Me.tsbProjectSecurity.Enabled = True
        Me.tsbSave.Enabled = True
        Me.tsmiSave.Enabled = True
        Me.tsmiSaveAs.Enabled = True

    End Sub

    ''' <summary>
    ''' Exits early unless the scheduler window is visible and there are events and sites. It then
    ''' compares every equipment label against every scheduler event label, so each tick costs sites
    ''' × equipments × events comparisons.
    ''' </summary>
    Private Sub tmrScheduler_Tick(sender As Object, e As System.EventArgs) Handles tmrScheduler.Tick
        'This tick event is used to detect if one of the frame online state changed. When a change
        'is detected, the scheduler for that frame is enabled or disabled accordingly.

        If frmScheduler Is Nothing OrElse
            Not frmScheduler.Visible OrElse
            Common.Scheduler Is Nothing OrElse
            Common.Scheduler.Events.Count = 0 OrElse
            Me.Sites.Count = 0 Then Exit Sub
        ' Set when any scheduler item's enabled state is flipped, so the next event is
        ' recalculated once after all loops rather than once per change.
        Dim save As Boolean = False

        For i As Byte = 0 To CByte(Me.Sites.Count - 1)

            'This tick event is used to detect if one of the frame online state changed. When a change
            'is detected, the scheduler item for that frame is enabled or disabled accordingly.

            If Me.Sites(i).GraphicEquipments.Count = 0 Then Continue For

            For j As Byte = 0 To CByte(Me.Sites.Item(i).GraphicEquipments.Count - 1)
                For k As Byte = 0 To CByte(Common.Scheduler.Events.Count - 1)
                    ' Matching is by label only, so two equipments sharing a label both drive the
                    ' same scheduler item.
                    If Common.Scheduler.Events(k).FrameLabel = Me.Sites(i).GraphicEquipments(j).GraphProperties.Label Then
                        'A SMT scheduler event has been found.
                        Dim isOnline As Boolean = Me.Sites(i).GraphicEquipments(j).GraphProperties.IsOnline

                        ' SchedulerItems is indexed in step with Scheduler.Events, so k addresses
                        ' the same event in both. The item's Enabled flag holds the last online
                        ' state applied to it.
                        If isOnline <> frmScheduler.SchedulerItems(k).Enabled Then
                            'Online state change.
                            frmScheduler.SchedulerItems(k).Enabled = isOnline
                            If isOnline Then
                                frmScheduler.SchedulerItems(k).BackColor = Color.Transparent
                            Else
                                ' Going offline paints the item red only when its event is itself
                                ' enabled; a disabled event keeps its current colour.
                                If Common.Scheduler.Events(k).Enabled Then frmScheduler.SchedulerItems(k).BackColor = Color.Red
                            End If
                            save = True

                        End If

                    End If
                Next k

            Next j

        Next i

        ' Recalculated only when at least one item changed. For example, one frame going offline
        ' with two matching events flips both items and triggers a single recalculation.
        If save Then Common.CalculateNextEvent()

    End Sub

    ''' <summary>
    ''' The version is passed as Major, Minor and Build joined with dots; an OK result from the
    ''' update console closes the main form.
    ''' </summary>
    Private Sub tsmiUpdate_Click(sender As System.Object, e As System.EventArgs) Handles tsmiUpdate.Click
        Using u As New frmUpdateconsole
            If u.ShowDialog(Me, My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build) = Windows.Forms.DialogResult.OK Then Me.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Setups the cards' timer of the Logger and shows it.
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub tsmiLogger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLogger.Click

        ' Init receives the current Sites before Show, so the logger panel works on the project as
        ' it stands at click time.
        frmLogger.LoggerPanel1.Init(Me.Sites)
        frmLogger.Show()

    End Sub

    Private Sub tsmiLogViewer_Click(sender As System.Object, e As System.EventArgs) Handles tsmiLogViewer.Click
        ' The first title bar flag is set on the log viewer's panel before ShowLogViewer runs.
        frmLogViewer.LogPanel1.Viewer.ShowFirstTitleBar = True
        Me.ShowLogViewer(False)
    End Sub

    ''' <summary>
    ''' Erases the alarm log of every online mainframe in turn after confirmation; any answer but
    ''' Yes, including No and Cancel, aborts before anything is touched.
    ''' </summary>
    Private Sub tsmiEraseAllLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiEraseAllLog.Click

        If CMessageBox.Show("Alarm log of all the frame of the system will be erased." & ControlChars.NewLine & "Continue?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        ' erase the log changed on 4.0.4

        Dim InProgress As Boolean = False
        ' The status dialog is created up front but shown only when the first online mainframe is
        ' reached; InProgress records whether it is currently shown.
        Dim dlg As New dlgStatus
        Dim Mainframe_Found As Boolean = False
        Dim Re_Try As Boolean = True

        For Each currentSite As Site In Me.Sites
            For Each g As GraphicEquipment In currentSite.GraphicEquipments

                If TypeOf g Is GraphicMainframe AndAlso g.GraphProperties.IsOnline Then

                    If Not InProgress Then
                        ' A status dialog closed after an earlier failure no longer has a handle,
                        ' so a fresh one is created before showing it again.
                        If Not dlg.IsHandleCreated Then dlg = New dlgStatus
                        dlg.Left = Me.Left + (Me.Width - dlg.Width) / 2
                        dlg.Top = Me.Top + (Me.Height - dlg.Height) / 2
                        dlg.pct.Visible = True
                        dlg.pBar.Visible = False
                        dlg.pct.Image = My.Resources.wait
                        dlg.Show(Me)
                        InProgress = True
                    End If

                    dlg.lbl.Text = "Erasing log data memory of " & g.GraphProperties.Label & " on site " & g.GraphProperties.ParentSite.SiteName & " ..."
                    ' DoEvents lets the label repaint before the blocking erase call.
                    Application.DoEvents()
                    Mainframe_Found = True
                    ' Re_Try is reset per mainframe, giving each frame one silent retry. The first
                    ' exception loops back; the second closes the status dialog, reports the error
                    ' and moves on to the next frame.
                    Re_Try = True

                    While True

                        Try

                            EraseLog.Erase(CType(g, GraphicMainframe))
                            Exit While

                        Catch ex As Exception

                            If Re_Try Then
                                Re_Try = False
                                Continue While
                            Else
                                If dlg.Visible Then dlg.Close()
                                ' Clearing InProgress makes the next online mainframe show a
                                ' status dialog again.
                                InProgress = False
                                CMessageBox.Show("Error while erasing Log data memory of " & g.GraphProperties.Label & ": " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit While
                            End If

                        End Try

                    End While

                End If

            Next

        Next

        If dlg.Visible Then dlg.Close()
        ' Mainframe_Found stays False when no equipment is an online GraphicMainframe, including
        ' an empty project.
        If Mainframe_Found = False Then MsgBox("No or no available mainframe in project.", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Gets, from a chosen config file, the configuration of all the equipment.
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub tsmiGetAllConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiGetAllConfig.Click

        ' Four configs are offered unless some online mainframe has a named main board without
        ' "MFR/1" in its name, which raises the count to eight. For example, one "MFR/1" frame
        ' plus one frame with another board name gives Config 0 to Config 7.
        Dim nbOfFiles As Integer = 4 'cf. default

        Dim list As New List(Of GraphicMainframe)

        For Each currentSite As Site In Me.Sites
            For Each equipment As GraphicEquipment In currentSite.GraphicEquipments
                If TypeOf equipment Is GraphicMainframe AndAlso equipment.GraphProperties.IsOnline Then
                    With CType(equipment, GraphicMainframe)
                        list.Add(CType(equipment, GraphicMainframe))
                        ' A null BoardName leaves the count unchanged.
                        If .AssociatedFrame.MainBoard.BoardName IsNot Nothing AndAlso Not .AssociatedFrame.MainBoard.BoardName.Contains("MFR/1") Then
                            nbOfFiles = 8
                        End If
                    End With
                End If
            Next
        Next

        If list.Count = 0 Then
            MsgBox("No or no available mainframe in project.", MsgBoxStyle.Information)
            Exit Sub
        End If

        With dlgGetAllConfig

            ' dlgGetAllConfig is shared with Set All, so its items, selection and text are cleared
            ' before refilling.
            .cmbGetFrom.Items.Clear()
            .cmbGetFrom.SelectedIndex = -1
            .cmbGetFrom.Text = ""

            For i As Integer = 0 To nbOfFiles - 1
                .cmbGetFrom.Items.Add("Config " & CStr(i))
            Next

            dlgGetAllConfig.Text = "Frame Config - Get All"
            dlgGetAllConfig.lbl.Text = "Get from"
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        End With

        ' The selected index equals the config number, since item i reads "Config i".
        Dim indexChoosen As Integer = dlgGetAllConfig.cmbGetFrom.SelectedIndex

        Dim dlg As New dlgConnecting
        dlg.StartPosition = FormStartPosition.CenterScreen
        dlg.TopMost = True
        dlg.lbl.Text = ""
        dlg.PictureBox1.Image = My.Resources.wait
        dlg.Show()
        Application.DoEvents()

        ' Each frame recalls the chosen config through its main board's "Get from " variable.
        ' Finally closes the progress dialog even if a Set call throws; that exception then leaves
        ' the handler and the remaining frames are skipped.
        Try
        For Each mainFrame As GraphicMainframe In list

            dlg.lbl.Text = "Recall Config " & CStr(indexChoosen) & " from " & mainFrame.GraphProperties.Label & " ..."
            Application.DoEvents()
            mainFrame.AssociatedFrame.MainBoard.Variables("Get from ").Set("Config " & indexChoosen, True)

        Next
        Finally
            dlg.Close()
        End Try
        Exit Sub

    End Sub

    ''' <summary>
    ''' Sets, to a chosen config file, the configuration of all the equipment.
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub tsmiSetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSetAll.Click

        ' The selection dialog is shown from inside the loop when the first online mainframe is
        ' reached. So cnt serves both as a "dialog already shown" flag and as the count of frames
        ' processed.
        Dim indexChoosen As Integer
        Dim allChoosen As Boolean = False
        Dim dlg As dlgConnecting = Nothing
        Dim nbOfFiles As Integer = 4 'cf. default

        Dim list As New List(Of GraphicMainframe)
        Dim cnt As Integer = 0

        For Each currentSite As Site In Me.Sites
            For Each equipment As GraphicEquipment In currentSite.GraphicEquipments

                If TypeOf equipment Is GraphicMainframe AndAlso equipment.GraphProperties.IsOnline Then

                    Dim mainFrame As GraphicMainframe

                    mainFrame = CType(equipment, GraphicMainframe)

                    ' nbOfFiles can still rise to eight on later frames, after the list was built
                    ' from the first frame's count; the All branch below loops over the current
                    ' value.
                    If mainFrame.AssociatedFrame.MainBoard.BoardName IsNot Nothing AndAlso Not mainFrame.AssociatedFrame.MainBoard.BoardName.Contains("MFR/1") Then
                        nbOfFiles = 8
                    End If

                    If cnt = 0 Then

                        With dlgGetAllConfig

                            .cmbGetFrom.Items.Clear()
                            .cmbGetFrom.SelectedIndex = -1
                            .cmbGetFrom.Text = ""

                            For i As Integer = 0 To nbOfFiles - 1
                                .cmbGetFrom.Items.Add("Config " & CStr(i))
                            Next

                            ' The extra "All" item sits at index nbOfFiles and is left out for
                            ' setup installations. With four configs the list is Config 0 to
                            ' Config 3, plus All at index 4.
                            If Not Common.IsSetupInstallation Then
                                .cmbGetFrom.Items.Add("All")
                            End If

                            dlgGetAllConfig.Text = "Frame Config - Set All"
                            dlgGetAllConfig.lbl.Text = "Set to"
                            ' Cancel exits before any progress dialog exists, so nothing needs
                            ' closing.
                            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

                        End With

                        indexChoosen = dlgGetAllConfig.cmbGetFrom.SelectedIndex
                        ' allChoosen is fixed once, from the index and count at dialog time;
                        ' without the All item no index can reach nbOfFiles.
                        allChoosen = (indexChoosen = nbOfFiles)

                        dlg = New dlgConnecting
                        dlg.StartPosition = FormStartPosition.CenterScreen
                        dlg.TopMost = True
                        dlg.lbl.Text = ""
                        dlg.PictureBox1.Image = My.Resources.wait
                        dlg.Show()
                        Application.DoEvents()

                    End If

                    cnt += 1

                    ' With All, every config from 0 to nbOfFiles - 1 is saved to this frame in
                    ' order; otherwise only the chosen config is saved.
                    If allChoosen Then
                        'Set all Config files to mainframes..
                        For i2 As Integer = 0 To nbOfFiles - 1
                            dlg.lbl.Text = "Save Config " & CStr(i2) & " to " & mainFrame.GraphProperties.Label & " on " & mainFrame.GraphProperties.ParentSite.SiteName & " ..."
                            Application.DoEvents()
                            While True
                                Try
                                    mainFrame.AssociatedFrame.MainBoard.Variables("Save to ").Set("Config " & CStr(i2), True)
                                    Exit While
                                Catch ex As Exception
                                    ' Retry repeats the same Set call with no limit; Cancel jumps
                                    ' to Exit_Loops, skipping every remaining config and frame.
                                    If CMessageBox.Show(ex.Message, "Set All", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                                        Continue While
                                    Else
                                        GoTo Exit_Loops
                                    End If
                                End Try
                            End While

                        Next
                    Else
                        dlg.lbl.Text = "Save Config " & CStr(indexChoosen) & " to " & mainFrame.GraphProperties.Label & " ..."
                        Application.DoEvents()
                        While True

                            Try

                                mainFrame.AssociatedFrame.MainBoard.Variables("Save to ").Set("Config " & CStr(indexChoosen), True)
                                Exit While

                            Catch ex As Exception
                                If CMessageBox.Show(ex.Message, "Set All", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                                    Continue While
                                Else
                                    GoTo Exit_Loops
                                End If

                            End Try

                        End While

                    End If

                End If

            Next

        Next

Exit_Loops:
        ' dlg is Nothing when no online mainframe was met, so it is closed only if the first-frame
        ' branch created it.
        If dlg IsNot Nothing Then dlg.Close()

        ' cnt is still 0 only when the loops met no online mainframe.
        If cnt = 0 Then
            MsgBox("No or not available mainframe in project.", MsgBoxStyle.Information)
            Exit Sub
        End If

    End Sub

    Private Sub tsmiResetAllModemPerformances_Click(sender As Object, e As EventArgs) Handles tsmiResetAllModemPerformances.Click
        'Reset all the modem performances available in the project if any.

        Dim list As New List(Of GraphicMainframe)
        ' Online mainframes are gathered first so their count is known for the progress bar.
        For Each s As Site In Me.Sites
            For Each equipment As GraphicEquipment In s.GraphicEquipments

                If TypeOf equipment Is GraphicMainframe AndAlso equipment.GraphProperties.IsOnline Then

                    list.Add(CType(equipment, GraphicMainframe))

                End If

            Next
        Next

        If list.Count = 0 Then

            MsgBox("No or no available mainframe in project.", MsgBoxStyle.Information)
            Exit Sub

        End If

        ' Status dialog centred over the main form; its progress bar goes from 0 to 100 across the
        ' collected mainframes.
        Dim dlg As New dlgStatus
        dlg.Left = Me.Left + (Me.Width - dlg.Width) / 2
        dlg.Top = Me.Top + (Me.Height - dlg.Height) / 2
        dlg.Text = ""
        dlg.Message_FirstLine = "Resetting Modem Performances"
        dlg.Message_SecondLine = ""
        dlg.pct.Image = My.Resources.wait
        dlg.pct.Visible = True
        dlg.pBar.Value = 0
        dlg.Show(Me)
        Application.DoEvents()
        Dim nbOfMainframes As Integer = 0

        For Each mainFrame As GraphicMainframe In list

            dlg.Message_SecondLine = mainFrame.GraphProperties.ParentSite.SiteName & " - " & mainFrame.GraphProperties.Label
            Wait(50)

            Dim ramList() As String
            ' count allows three silent attempts. From the third failure on, every failure
            ' prompts, because Retry loops back with count already at or below zero.
            Dim count As Integer = 3

            'request list of files in RAM: 
            While True
                Try
                    count -= 1
                    ramList = mainFrame.AssociatedFrame.ListRamConfigFiles()
                    Array.Sort(ramList)
                    Exit While
                Catch ex As Exception
                    If count <= 0 Then
                        ' The status dialog is closed before the prompt, and its second-line text
                        ' still serves as the prompt title. Abort leaves all frames, while Ignore
                        ' skips this frame but still counts it for progress.
                        Me.CloseForm(dlg)
                        Select Case MsgBox("Error requesting file list: " & ex.Message, MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Critical, dlg.Message_SecondLine)
                            Case Windows.Forms.DialogResult.Abort
                                GoTo Exit_For
                            Case Windows.Forms.DialogResult.Retry
                                Continue While
                            Case Windows.Forms.DialogResult.Ignore
                                GoTo Continue_For
                        End Select
                    End If
                End Try
            End While

            Dim slotsList As New List(Of String)

            ' Only RAM file names starting with "slot" are kept. A slot is processed when its
            ' exact "slotN.txt" name is present and the slot is not empty; for example, slot 3
            ' needs "slot3.txt".
            For Each fileName As String In ramList
                If fileName.StartsWith("slot") Then
                    slotsList.Add(fileName)
                End If
            Next

            For i As Integer = 0 To mainFrame.AssociatedFrame.Slots.Count - 1
                If slotsList.Contains("slot" & i & ".txt") AndAlso Not mainFrame.AssociatedFrame.Slots(CByte(i)).IsEmpty Then
                    'download the slot file
                    Dim count2 As Boolean = True
                    While True
                        Try
                            mainFrame.AssociatedFrame.Slots(CByte(i)).DownloadTextFile()
                        Catch ex As Exception
                            If count2 Then
                                count2 = False
                                Continue While
                            ElseIf ex.Message.Contains("[550]") Then
                                'File doesn't exist in memory.
                            Else
                                Select Case MsgBox("Error downloading slot" & i & ".txt file: " & ex.Message, MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Critical, dlg.Message_SecondLine)
                                    Case Windows.Forms.DialogResult.Abort
                                        GoTo Exit_For
                                    Case Windows.Forms.DialogResult.Retry
                                        Continue While
                                    Case Windows.Forms.DialogResult.Ignore
                                        GoTo Continue_For
                                End Select
                            End If
                        End Try
                        ' After a successful download the loop ends once the board name is known.
                        ' If the name is still Nothing on the first pass, count2 is cleared and
                        ' the file is downloaded once more.
                        If mainFrame.AssociatedFrame.Slots(CByte(i)).BoardName IsNot Nothing OrElse count2 = False Then

                            Exit While

                        End If
                        count2 = False
                    End While
                    ' For boards whose name contains "EK-UNM/3", "Meas En" is switched to "Dis"
                    ' and back to "En", but only when it currently reads "En"; any other value is
                    ' left alone.
                    If mainFrame.AssociatedFrame.Slots(CByte(i)).BoardName IsNot Nothing AndAlso
                        mainFrame.AssociatedFrame.Slots(CByte(i)).BoardName.Contains("EK-UNM/3") Then

                        Dim Meas_En As Board.MenuVariable = mainFrame.AssociatedFrame.Slots(CByte(i)).Variables("Meas En")
                        If Meas_En IsNot Nothing AndAlso Meas_En.CurrentValue.Trim = "En" Then
                            Meas_En.Set("Dis", True)
                            Meas_En.Set("En", True)
                        End If

                    ElseIf mainFrame.AssociatedFrame.Slots(CByte(i)).BoardName IsNot Nothing AndAlso
                           mainFrame.AssociatedFrame.Slots(CByte(i)).BoardName.Contains("EK-UNM/4") Then

                        ' For "EK-UNM/4" boards, "Reset Stat" is set to "Yes" only when it
                        ' currently reads "No". A missing variable, any other value or any other
                        ' board name leaves the slot untouched.
                        Dim Reset_Stat As Board.MenuVariable = mainFrame.AssociatedFrame.Slots(CByte(i)).Variables("Reset Stat")
                        If Reset_Stat IsNot Nothing AndAlso Reset_Stat.CurrentValue.Trim = "No" Then
                            Reset_Stat.Set("Yes", True)
                        End If

                    End If

                End If
            Next

' Ignore jumps here, so a skipped frame still advances the bar; with three frames the value goes
' 33, 67, 100.
Continue_For:
            nbOfMainframes += 1
            dlg.pBar.Value = CInt(nbOfMainframes / list.Count * 100)
            Wait(50)

        Next mainFrame

Exit_For:

        ' Reached both at the end of the loop and on Abort; Activate returns focus to the main
        ' form after the status dialog closes.
        dlg.Close()
        Me.Activate()

    End Sub

    ''' <summary>
    ''' A frame counts as touchscreen equipment when it is online and its main board name contains
    ''' "CTR". An update window that is already visible is only brought to the front.
    ''' </summary>
    Private Sub tsmiTouchscreenDisplayUpdate_Click(sender As System.Object, e As System.EventArgs) Handles tsmiTouchscreenDisplayUpdate.Click
        'Request photo files from a Touchscreen equipment:
        If frmTouchscreenDisplayUpdate.Visible Then
            'If already opened
            frmTouchscreenDisplayUpdate.BringToFront()
            Exit Sub
        End If

        Dim found As Boolean = False

        For Each currentSite As Site In Me.Sites
            For Each g As GraphicEquipment In currentSite.GraphicEquipments

                If TypeOf g Is GraphicMainframe AndAlso
                    g.GraphProperties.IsOnline AndAlso
                   CType(g, GraphicMainframe).AssociatedFrame.MainBoard.BoardName IsNot Nothing AndAlso
                   CType(g, GraphicMainframe).AssociatedFrame.MainBoard.BoardName.Contains("CTR") Then
                    found = True
                    ' Exit For leaves only the inner loop; the outer loop keeps running, but found
                    ' stays True.
                    Exit For
                End If

            Next
        Next

        If found Then
            ' The update window receives the whole Sites collection, not only the matching frame.
            frmTouchscreenDisplayUpdate.Show(Sites)
        Else
            MsgBox("No touchscreen equipment in your project.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Allows the display of the Bitrate Bandwidth CalculatorManager.
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub tsmiBitrateBandwidthCalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBitrateBandwidthCalculator.Click

        'in order to follow all the processors environnement (x86, AMD64, ..) it is necessary to start the process directly
        'from the cmd field else it doesn't work..

        Try

            ' The path is built from the application folder; a missing executable or failed start
            ' is shown in a message box instead of propagating.
            System.Diagnostics.Process.Start(Application.StartupPath & "\Tools\Calculator\Calculator.exe")

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try

    End Sub

    Private Sub tsmitemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiExit.Click

        ' Same outcome as an OK result from the update console: the main form is closed.
        Me.Close()

    End Sub

End Class
