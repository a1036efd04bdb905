' Handles the manager form's toolbar and menu actions for one mainframe. The actions are: showing
' or hiding the advanced toolstrip, building slot panels when tabs are selected, capturing views
' to bitmap files, and starting reboot, backup, restore, update, licence and log-erase operations.
' The main shared state is _SlotPanels, indexed by tab index, together with remote menu
' acquisition. Long operations call StopRemoteMenuAcquisition before they begin; backup, restore
' and log erase call StartRemoteMenuAcquisition again when they finish. tmrMenu_Tick hands each
' periodic remote menu download to bgwDownloadTextFile, and skips its work while the mainframe is
' backing up, restoring, updating or rebooting.
Imports MyClasses.Mainframe.Common
Imports MiveTro.Common
Imports Renci.SshNet
Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Imports System.Threading
Imports System.ComponentModel
Imports MyClasses.Mainframe
Imports MyControls

Partial Public Class frmManager
    Inherits Form

#Region "Private Methods"

#Region "Menu Setup"

#Region "File"

#Region "Tools"

    ''' <summary>
    ''' Showing or hiding ToolStrip2 moves the tab control and every created tool panel by the
    ''' toolstrip's height. For example, with a height of 25, a tab control at Top 50 and Height 400
    ''' becomes Top 75 and Height 375. Clicks that arrive before the form is created are ignored, so
    ''' the layout is not shifted while the form is still being built.
    ''' </summary>
    Private Sub tsbAdvanced_Click(sender As Object, e As EventArgs) Handles tsbShowAdvancedTools.Click
        If Created Then
            If Not tsbShowAdvancedTools.Checked Then
                tsbShowAdvancedTools.Checked = True
                ToolStrip2.Visible = True

                'Current tabcontrol + Advanced toolstrip = toolstrip + tabcontrol in initialcomponent 
                'Units Define property are based on toolstrip + tabcontrol

                TabControl.Top += ToolStrip2.Height
                ' Reducing the height by the same amount keeps the bottom edge in place. Panels
                ' that have not been created yet (Nothing) are skipped.
                TabControl.Height -= ToolStrip2.Height
                If _SignalRoutingPanel IsNot Nothing Then
                    _SignalRoutingPanel.Top += ToolStrip2.Height
                    _SignalRoutingPanel.Height -= ToolStrip2.Height
                End If
                If _LogPanel IsNot Nothing Then
                    _LogPanel.Top += ToolStrip2.Height
                    _LogPanel.Height -= ToolStrip2.Height
                End If
                If _SlotClearingToolPanel IsNot Nothing Then
                    _SlotClearingToolPanel.Top += ToolStrip2.Height
                    _SlotClearingToolPanel.Height -= ToolStrip2.Height
                End If
                If _NotesPanel IsNot Nothing Then
                    _NotesPanel.Top += ToolStrip2.Height
                    _NotesPanel.Height -= ToolStrip2.Height
                End If
                If _ShellTerminalPanel IsNot Nothing Then
                    _ShellTerminalPanel.Top += ToolStrip2.Height
                    _ShellTerminalPanel.Height -= ToolStrip2.Height
                End If
                If _ConditionBuilderPanel IsNot Nothing Then
                    _ConditionBuilderPanel.Top += ToolStrip2.Height
                    _ConditionBuilderPanel.Height -= ToolStrip2.Height
                End If
                If _MIBCompilerPanel IsNot Nothing Then
                    _MIBCompilerPanel.Top += ToolStrip2.Height
                    _MIBCompilerPanel.Height -= ToolStrip2.Height
                End If
                If _SMSConfigPanel IsNot Nothing Then
                    _SMSConfigPanel.Top += ToolStrip2.Height
                    _SMSConfigPanel.Height -= ToolStrip2.Height
                End If
                If _PPPConfigPanel IsNot Nothing Then
                    _PPPConfigPanel.Top += ToolStrip2.Height
                    _PPPConfigPanel.Height -= ToolStrip2.Height
                End If
                If _NTPServerPanel IsNot Nothing Then
                    _NTPServerPanel.Top += ToolStrip2.Height
                    _NTPServerPanel.Height -= ToolStrip2.Height
                End If
                If _FirmwareManagerPanel IsNot Nothing Then
                    _FirmwareManagerPanel.Top += ToolStrip2.Height
                    _FirmwareManagerPanel.Height -= ToolStrip2.Height
                End If
                If _UsersManagementPanel IsNot Nothing Then
                    _UsersManagementPanel.Top += ToolStrip2.Height
                    _UsersManagementPanel.Height -= ToolStrip2.Height
                End If
            Else
                ' Hiding undoes exactly what showing did. The two branches must stay symmetric, or
                ' a show followed by a hide will not return the controls to their original
                ' geometry.
                tsbShowAdvancedTools.Checked = False
                ToolStrip2.Visible = False

                ' The tab control is moved back up by the same ToolStrip2.Height that was added
                ' when the toolstrip was shown.
                TabControl.Top -= ToolStrip2.Height
                TabControl.Height += ToolStrip2.Height
                If _SignalRoutingPanel IsNot Nothing Then
                    _SignalRoutingPanel.Top -= ToolStrip2.Height
                    _SignalRoutingPanel.Height += ToolStrip2.Height
                End If
                If _LogPanel IsNot Nothing Then
                    _LogPanel.Top -= ToolStrip2.Height
                    _LogPanel.Height += ToolStrip2.Height
                End If
                If _SlotClearingToolPanel IsNot Nothing Then
                    _SlotClearingToolPanel.Top -= ToolStrip2.Height
                    _SlotClearingToolPanel.Height += ToolStrip2.Height
                End If
                If _NotesPanel IsNot Nothing Then
                    _NotesPanel.Top -= ToolStrip2.Height
                    _NotesPanel.Height += ToolStrip2.Height
                End If
                If _ShellTerminalPanel IsNot Nothing Then
                    _ShellTerminalPanel.Top -= ToolStrip2.Height
                    _ShellTerminalPanel.Height += ToolStrip2.Height
                End If
                If _ConditionBuilderPanel IsNot Nothing Then
                    _ConditionBuilderPanel.Top -= ToolStrip2.Height
                    _ConditionBuilderPanel.Height += ToolStrip2.Height
                End If
                If _MIBCompilerPanel IsNot Nothing Then
                    _MIBCompilerPanel.Top -= ToolStrip2.Height
                    _MIBCompilerPanel.Height += ToolStrip2.Height
                End If
                If _SMSConfigPanel IsNot Nothing Then
                    _SMSConfigPanel.Top -= ToolStrip2.Height
                    _SMSConfigPanel.Height += ToolStrip2.Height
                End If
                If _PPPConfigPanel IsNot Nothing Then
                    _PPPConfigPanel.Top -= ToolStrip2.Height
                    _PPPConfigPanel.Height += ToolStrip2.Height
                End If
                If _NTPServerPanel IsNot Nothing Then
                    _NTPServerPanel.Top -= ToolStrip2.Height
                    _NTPServerPanel.Height += ToolStrip2.Height
                End If
                If _FirmwareManagerPanel IsNot Nothing Then
                    _FirmwareManagerPanel.Top -= ToolStrip2.Height
                    _FirmwareManagerPanel.Height += ToolStrip2.Height
                End If
                If _UsersManagementPanel IsNot Nothing Then
                    _UsersManagementPanel.Top -= ToolStrip2.Height
                    _UsersManagementPanel.Height += ToolStrip2.Height
                End If
            End If
        End If
    End Sub

#End Region

#End Region

#End Region

    ''' <summary>
    ''' Attached to each new slot panel when it is created in TabControl_TabPageSelectionChanged.
    ''' The panel is removed first, and then remote menu acquisition is restarted.
    ''' </summary>
    Private Sub SlotPanel_EmptySlotCleared(item As SlotPanel)
        RemoveSlotPanel(item)
        StartRemoteMenuAcquisition()
    End Sub

#Region "Tab"

#Region "TabControl"
    ''' <summary>
    ''' Runs before the current tab is left. While the first tab is titled "Main", every selection
    ''' change is cancelled. Otherwise, the panel being left has any pending remote menu edit
    ''' cancelled. When _DestroyNotVisibleSlot is set, the panel is also disposed so that
    ''' TabControl_TabPageSelectionChanged rebuilds it on return.
    ''' </summary>
    Private Sub TabControl_Selecting(e As MyControls.MyTabControl.MyTabPageSelectingEventArgs) Handles TabControl.TabPageSelecting
        If TabControl.Items(0).Title = "Main" Then
            e.Cancel = True
        Else
            ' The tab's first control is assumed to be its SlotPanel.
            If TabControl.SelectedItem.Controls.Count <> 0 Then
                'Current selected tab usercontrol is Slot panel
                Dim _CurrentSelectedSlotPanel As SlotPanel = TabControl.SelectedItem.Controls.Item(0)
                'Cancel any edition in menu
                If _CurrentSelectedSlotPanel.RemoteMenuPanel IsNot Nothing Then
                    If _CurrentSelectedSlotPanel.RemoteMenuPanel.Editing Then
                        _CurrentSelectedSlotPanel.RemoteMenuPanel.CancelEditing()
                    End If
                End If
                'Dispose un-selected slot panel and update array to empty
                If _DestroyNotVisibleSlot Then
                    _CurrentSelectedSlotPanel.Dispose()
                    _CurrentSelectedSlotPanel = Nothing
                    ' The array slot is cleared at the tab's index, which makes the rebuild
                    ' condition in the selection-changed handler true for this tab.
                    _SlotPanels(TabControl.SelectedIndex) = Nothing
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Acts only on real page selection changes, with a valid index and a mainframe, and not while
    ''' connecting. If a slot panel already exists for the tab, it is reused. Otherwise a new one is
    ''' created, connected and docked.
    ''' </summary>
    Private Sub TabControl_TabPageSelectionChanged(e As MyControls.MyTabControl.MyTabPageChangedEventArgs) Handles TabControl.TabPageSelectionChanged
        If e.ChangeType = MyControls.MyTabControl.MyTabPageChangeTypes.PageSelectionChanged Then
            If TabControl.SelectedIndex <> -1 AndAlso _ParentMainframe IsNot Nothing AndAlso Not _Connecting Then
                frmMain.VerifyUserObjects()
                'Current selected tab board location
                Dim _SelectedBoardLocation As MyClasses.Mainframe.Board.BoardLocation = GetBoardLocationFromTab(e.Item)
                ' The length check comes first so that a tab whose index is beyond the array falls
                ' to the creation path instead of throwing.
                If _SlotPanels.Length > e.Item.TabIndex AndAlso _SlotPanels(e.Item.TabIndex) IsNot Nothing AndAlso e.Item.Controls.Count <> 0 Then
                    'Another switch in the tab control from 1 slot to another
                    For z As Integer = 0 To _SlotPanels.Length - 1
                        If _SlotPanels(z) IsNot Nothing Then
                            If z <> e.Item.TabIndex Then
                                _SlotPanels(z).Selected = False
                            Else
                                _SlotPanels(z).Selected = True
                            End If
                        End If
                    Next

                    'Set Close button enable accordingly
                    TabControl.CloseButtonEnabled = (TabControl.SelectedIndex <> 0) AndAlso (Not TabControl.SelectedItem.Title.Contains("PSU")) AndAlso (Not TabControl.SelectedItem.Title.Contains("Empty"))

                    ' An inner SelectedIndex of -1 means the panel's sub-panels have never been
                    ' shown.
                    If _SlotPanels(e.Item.TabIndex).MyTabControl1.SelectedIndex = -1 Then
                        _SlotPanels(e.Item.TabIndex).ShowPanels()
                    End If

                    Wait(50)

                    ' Static controls are moved behind the others only after the short wait, and
                    ' only when the slot has a graphic panel.
                    If _SlotPanels(e.Item.TabIndex).GraphicPanel IsNot Nothing Then
                        _SlotPanels(e.Item.TabIndex).GraphicPanel.MoveStaticControlsToBackground()

                        frmMain.VerifyUserObjects()
                    End If
                Else
                    ' Creation path. The board location is taken from the tab and then mapped back
                    ' to a tab index.
                    Dim _SelectedTabIndex As Integer = GetTabIndexFromBoardLocation(_SelectedBoardLocation)
                    'Current select board
                    Dim _CurrentSelectedBoard As Board = _ParentMainframe.AssociatedFrame.GetBoard(_SelectedBoardLocation)
                    ' A panel is rebuilt when destroying is enabled, when the array is too short,
                    ' when the entry is Nothing, or when the tab holds no control.
                    If _DestroyNotVisibleSlot OrElse _SlotPanels.Length <= _SelectedTabIndex OrElse _SlotPanels(_SelectedTabIndex) Is Nothing OrElse e.Item.Controls.Count = 0 Then
                        ' Grows the array to the tab index plus one. For example, a length of 3
                        ' and tab 5 gives a length of 6, with entries 3 and 4 left as Nothing.
                        If _SlotPanels.Length <= e.Item.TabIndex Then Array.Resize(_SlotPanels, e.Item.TabIndex + 1)
                        _SlotPanels(e.Item.TabIndex) = New SlotPanel(Me, _SelectedBoardLocation)
                        AddHandler _SlotPanels(e.Item.TabIndex).SlotLabelChanged, AddressOf SlotPanel_SlotLabelChanged
                        AddHandler _SlotPanels(e.Item.TabIndex).EmptySlotCleared, AddressOf SlotPanel_EmptySlotCleared
                        With _SlotPanels(e.Item.TabIndex)
                            .ReadOnly = _ReadOnly
                            .DebugMode = tsbDebugMode.Checked
                            ' The panel starts at 1x1 and is docked to fill the tab only at the
                            ' end, after connection and panel setup.
                            .Size = New Size(1, 1)
                            e.Item.Controls.Add(_SlotPanels(_SelectedTabIndex))
                            'Connect only if module present
                            If Not _CurrentSelectedBoard.IsEmpty Then
                                'This will also add RemotemenuPanel if present
                                _SlotPanels(e.Item.TabIndex).Connect(True)
                                ' The debug mode is copied only when connecting produced a remote
                                ' menu panel.
                                If _SlotPanels(e.Item.TabIndex).RemoteMenuPanel IsNot Nothing Then _SlotPanels(_SelectedTabIndex).RemoteMenuPanel.DebugMode = DebugMode
                                'Looking for frm control
                                _SlotPanels(e.Item.TabIndex).ShowPanels()
                            Else
                                ' Empty slots are never connected. They are only marked as empty.
                                _SlotPanels(e.Item.TabIndex).SetAsEmptySlot()
                            End If
                            _SlotPanels(e.Item.TabIndex).Dock = DockStyle.Fill
                        End With
                    End If
                End If
            End If
        End If
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' The control to capture is chosen from the first checked view button, in the order listed.
    ''' The image is then saved as a BMP file, and any save error is shown in a message box.
    ''' </summary>
    Private Sub tsmiCaptureView_Click(sender As Object, e As EventArgs) Handles tssbCaptureView.ButtonClick, tsmiCaptureView.Click
        Dim _Image As Bitmap

        If tsbControlPanel.Checked Then
            _Image = GetControlImage(TabControl)
        ElseIf tsbSignalRouting.Checked Then
            _Image = GetControlImage(_SignalRoutingPanel)
        ElseIf tsbLog.Checked Then
            _Image = GetControlImage(_LogPanel)
        ElseIf tsbSlotClearingTool.Checked Then
            _Image = GetControlImage(_SlotClearingToolPanel)
        ElseIf tsbNotes.Checked Then
            _Image = GetControlImage(_NotesPanel)
        ElseIf tsbShellTerminal.Checked Then
            _Image = GetControlImage(_ShellTerminalPanel)
        ElseIf tsbConditionBuilder.Checked Then
            _Image = GetControlImage(_ConditionBuilderPanel)
        ElseIf tsbMIBCompiler.Checked Then
            _Image = GetControlImage(_MIBCompilerPanel)
        ElseIf tsbSMSConfig.Checked Then
            _Image = GetControlImage(_SMSConfigPanel)
        ElseIf tsbPPPConfig.Checked Then
            _Image = GetControlImage(_PPPConfigPanel)
        ElseIf tsbNTPServerSetup.Checked Then
            _Image = GetControlImage(_NTPServerPanel)
        ElseIf tsbUsersManagement.Checked Then
            _Image = GetControlImage(_UsersManagementPanel)
        ElseIf tsbFirmwareManager.Checked Then
            _Image = GetControlImage(_FirmwareManagerPanel)
        End If

        Dim _SaveFileDialog As New SaveFileDialog()
        _SaveFileDialog.Filter = "Bitmap files|*.bmp"
        ' Only OK saves the file. Cancelling the dialog leaves the captured image unused.
        If _SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                _Image.Save(_SaveFileDialog.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
            Catch ex As Exception
                CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Selects each visible tab in turn and saves one bitmap per tab into the chosen folder. The
    ''' originally selected tab is restored afterwards.
    ''' </summary>
    Private Sub tsmiCaptureAllViews_Click(sender As Object, e As EventArgs) Handles tsmiCaptureAllViews.Click
        Dim _FolderBrowserDialog As New FolderBrowserDialog
        Dim _CurrentTab As MyControls.MyTabControl.MyTabPage
        Dim _Image As Bitmap

        _FolderBrowserDialog.RootFolder = Environment.SpecialFolder.Desktop

        ' Every dialog result except Cancel starts the capture.
        If _FolderBrowserDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            _CurrentTab = TabControl.SelectedItem
            For i As Integer = 0 To TabControl.Items.VisibleCount - 1
                TabControl.SelectedItem = TabControl.Items.Item(i)
                With CType(TabControl.SelectedItem.Controls.Item(0), SlotPanel)
                    ' When a slot has a function or graphic panel, its inner tab is switched to
                    ' index 0, so each capture shows the same first view.
                    If .FunctionOrGraphicPanelPresent AndAlso .MyTabControl1.SelectedIndex <> 0 Then
                        .MyTabControl1.SelectedIndex = 0
                    End If
                End With
                ' A pause after switching tabs, before the tab control is captured.
                Wait(250)
                _Image = GetControlImage(TabControl)
                While True
                    Try
                        ' The file name is the tab title with "/" removed and CR/LF turned into a
                        ' space. For example, "Slot 3/A" + CRLF + "Encoder" becomes "Slot 3A
                        ' Encoder.bmp".
                        _Image.Save(IO.Path.Combine(_FolderBrowserDialog.SelectedPath, TabControl.SelectedItem.Title.Replace("/", "").Replace(vbCrLf, " ") & ".bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
                    Catch ex As Exception
                        ' Abort ends the whole loop, but the original tab is still reselected
                        ' afterwards. Retry attempts the same save again. Ignore skips to the next
                        ' tab.
                        Dim res As MsgBoxResult = MsgBox(ex.Message, MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Critical)
                        If res = MsgBoxResult.Abort Then
                            Exit For
                        ElseIf res = MsgBoxResult.Retry Then
                            Continue While
                        End If
                    End Try
                    Exit While
                End While
            Next
            TabControl.SelectedItem = _CurrentTab
        End If
    End Sub

    ''' <summary>
    ''' Only Yes reboots. No and Cancel leave the frame untouched. The form stops acquisition, hides
    ''' its tabs, starts the asynchronous reboot, waits, and then closes itself.
    ''' </summary>
    Private Sub tsbReboot_Click(sender As Object, e As EventArgs) Handles tsbReboot.Click
        Dim res As DialogResult

        res = CMessageBox.Show("The frame at " & _ParentMainframe.AssociatedFrame.IpAddress & " on site " & _ParentMainframe.GraphProperties.ParentSite.SiteName & " will be restarted!" & vbCrLf & "Continue?", _ParentMainframe.GraphProperties.Label, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)

        If res = Windows.Forms.DialogResult.Yes Then
            StopRemoteMenuAcquisition()
            Me.TabControl.Visible = False
            _ParentMainframe.DoRebootAsync(Me)
            Wait(1000)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the licence dialog's board list from the tabs, skipping the first tab. Only installed
    ''' boards whose slot contains a "License" submenu are listed.
    ''' </summary>
    Private Sub tsbKeyLicenseManager_Click(sender As Object, e As EventArgs) Handles tsbKeyLicenseManager.Click
        _KeyLicenseManagerOpened = True
        StopRemoteMenuAcquisition()
        frmKeyLicenseManager.cmbBoard.Items.Clear()
        For i As Integer = 1 To TabControl.Items.DrawnCount - 1
            Dim _BoardLocation As Board.BoardLocation = GetBoardLocationFromTab(TabControl.Items(i))
            ' Locations at or beyond NotInstalled have no board in the frame and are skipped.
            If _BoardLocation < Board.BoardLocation.NotInstalled Then
                If ParentMainframe.AssociatedFrame.Slots.Board(_BoardLocation).ContainsSubmenu("License") Then
                    ' Line feeds are removed and carriage returns become " - ". For example, "Slot
                    ' 2" + CRLF + "Encoder" becomes "Slot 2 - Encoder".
                    frmKeyLicenseManager.cmbBoard.Items.Add(TabControl.Items(i).Title.Replace(vbLf, "").Replace(vbCr, " - "))
                End If
            End If
        Next
        If frmKeyLicenseManager.cmbBoard.Items.Count = 0 Then
            CMessageBox.Show("No board to manage.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The dialog is modal, so acquisition is restarted and the flag cleared only after it
            ' closes.
            frmKeyLicenseManager.ShowDialog(Me)
            StartRemoteMenuAcquisition()
            _KeyLicenseManagerOpened = False
        End If
    End Sub

    ''' <summary>
    ''' Any change of the checked state, including one made in code, goes through SetDebugMode.
    ''' </summary>
    Private Sub tsbDebugMode_CheckedChanged(sender As Object, e As EventArgs) Handles tsbDebugMode.CheckedChanged
        'Called from setting in options menu when closed. 
        SetDebugMode()
    End Sub

    ''' <summary>
    ''' Backs up the frame to a file chosen under the application's Backups folder. CreateDirectory
    ''' does nothing if the folder already exists.
    ''' </summary>
    Private Sub tsbBackup_Click(sender As Object, e As EventArgs) Handles tsbBackup.Click

        ' Mono's file dialogs open only on a folder that exists.
        IO.Directory.CreateDirectory(GetAppDataFolder() & "\Backups")
        sfdBackup.InitialDirectory = GetAppDataFolder() & "\Backups"

        If sfdBackup.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            StopRemoteMenuAcquisition()
            ' The backup runs asynchronously. After a one-second wait, the loop pumps window
            ' messages until BackingUp is False, so the form stays responsive while it waits.
            _ParentMainframe.DoBackupAsync(New GraphicMainframe.BackupParam(Me, sfdBackup.FileName, True, False))
            Wait(1000)
            Do
                Application.DoEvents()
            Loop While _ParentMainframe.BackingUp
            ' Acquisition is resumed only if the control panel view is active and the current slot
            ' shows its remote menu. _SlotPanels is indexed here by the selected tab index.
            If (tsbControlPanel.Checked AndAlso _SlotPanels(TabControl.SelectedIndex).IsRemoteMenuPanelSelected) Then
                StartRemoteMenuAcquisition()
            End If
        End If
    End Sub

    Private Sub tsbRestore_Click(sender As Object, e As EventArgs) Handles tsbRestore.Click
        ' The default button is the second one (No), so pressing Enter does not start a restore.
        Dim res As DialogResult = CMessageBox.Show("Performing a restore process the current configuration of the EK-MFR " & _
                                        "frame '" & _ParentMainframe.GraphProperties.Label & "' (IP Address: " & _ParentMainframe.AssociatedFrame.IpAddress & ") " & _
                                        "located on site '" & _ParentMainframe.GraphProperties.ParentSite.SiteName & "' will be lost!" & _
                                        vbNewLine & vbNewLine & "Continue with the restore process?", _
                                        _ParentMainframe.GraphProperties.Label, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        ' Both No and Cancel end the handler here.
        If res <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        ofdRestore.InitialDirectory = GetAppDataFolder() & "\Backups"

        If ofdRestore.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            ' Acquisition is not stopped before the restore, but tmrMenu_Tick skips its work while
            ' Restoring is True.
            ParentMainframe.DoRestoreAsync(New GraphicMainframe.RestoreParam(Me, ofdRestore.FileName, True, False, True))
            Wait(1000)
            ' The same message-pumping wait as in backup, here polling Restoring.
            Do
                Application.DoEvents()
            Loop While _ParentMainframe.Restoring
            If tsbControlPanel.Checked AndAlso _SlotPanels(TabControl.SelectedIndex).IsRemoteMenuPanelSelected Then
                StartRemoteMenuAcquisition()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Update is refused when the flag is True after BeforeUpdate is raised. Otherwise, after a
    ''' file is chosen and Yes is confirmed, the work is handed to DoUpdate listeners instead of
    ''' being run here.
    ''' </summary>
    Private Sub tsbUpdate_Click(sender As Object, e As EventArgs) Handles tsbUpdate.Click
        Dim _UpdateActive As Boolean = False
        RaiseEvent BeforeUpdate(Me, _UpdateActive)

        If _UpdateActive = True Then
            CMessageBox.Show("Update process already active for other frame. Please wait end of the process.", _ParentMainframe.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If


        If ofdUpdate.ShowDialog(Me) <> DialogResult.Cancel Then
            Dim res As DialogResult = CMessageBox.Show(Me.Text & " and/or its boards will be updated by " & "'" & My.Computer.FileSystem.GetName(ofdUpdate.FileName) & "' Update File." & vbNewLine & "Continue?", _ParentMainframe.GraphProperties.Label, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If res = Windows.Forms.DialogResult.Yes Then
                RaiseEvent DoUpdate(Me, ofdUpdate.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Erases the alarm log synchronously on the UI thread. A centred status dialog is shown and
    ''' the menu is disabled while the erase runs.
    ''' </summary>
    Private Sub tsmiEraseLog_Click(sender As Object, e As EventArgs) Handles tsmiEraseLog.Click
        Dim res As DialogResult = CMessageBox.Show("Alarm log will be cleared." & vbNewLine & "Continue?", _ParentMainframe.GraphProperties.Label, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If res = Windows.Forms.DialogResult.Yes Then
            StopRemoteMenuAcquisition()
            Dim _dlgStatus As New dlgStatus
            ' Centres the dialog on the form. For example, a form at Left 100 and Width 800 with a
            ' dialog 300 wide gives 100 + 250 = 350.
            _dlgStatus.Left = Me.Left + ((Me.Width - _dlgStatus.Width) / 2)
            _dlgStatus.Top = Me.Top + ((Me.Height - _dlgStatus.Height) / 2)
            _dlgStatus.pct.Visible = True
            _dlgStatus.pBar.Visible = False
            _dlgStatus.pct.Image = My.Resources.wait
            _dlgStatus.lbl.Text = "Clearing log data memory ..."
            _dlgStatus.Show(Me)
            DisableMenu()
            ' Lets the status dialog paint before the blocking erase call.
            Application.DoEvents()
            Try
                EraseLog.Erase(_ParentMainframe)
            Catch ex As Exception
                EnableMenu()
                _dlgStatus.Close()
                CMessageBox.Show("Error while clearing Log data memory: " & ex.Message, _ParentMainframe.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                StartRemoteMenuAcquisition()
                Exit Sub
            End Try
            EnableMenu()
            _dlgStatus.Close()
            Dim _msg As New ModelessMessageBox
            _msg.Show(Me, "Log memory cleared.", _ParentMainframe.GraphProperties.Label, MessageBoxIcon.Information)
            StartRemoteMenuAcquisition()
        End If
    End Sub

    Private Sub tsbPuTTY_Click(sender As Object, e As EventArgs)
        ' Launches the bundled putty.exe with "-telnet <frame IP>:<primary telnet port>/" as its
        ' argument.
        Process.Start(Application.StartupPath & "\putty.exe", "-telnet " & _ParentMainframe.AssociatedFrame.IpAddress & ":" & CStr(_ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Port) & "/")
    End Sub

    Private Sub tmrMenu_Tick(sender As Object, e As EventArgs) Handles tmrMenu.Tick
        'This timer is used to read remote menu text file periodically on main control panel.
        If Not RemoteMenuTimerEnabled Then tmrMenu.Stop() : _Refreshing = False : Exit Sub
        If TabControl.SelectedItem Is Nothing Then tmrMenu.Stop() : Exit Sub

        If TabControl.SelectedItem.Title Is Nothing Then tmrMenu.Stop() : Exit Sub

        ' The tab's Tag holds the board location as an integer.
        Dim _SelectedBoardLocation As Board.BoardLocation = CInt(TabControl.SelectedItem.Tag)
        'Current selected slot panel
        Dim _CurrentSlotPanelIndex As Integer = GetTabIndexFromBoardLocation(_SelectedBoardLocation)

        ' Downloads are skipped while the mainframe is busy with any long operation, or when the
        ' tab has no slot panel.
        If tsbControlPanel.Checked AndAlso Not _ParentMainframe.BackingUp AndAlso Not _ParentMainframe.Restoring AndAlso Not _ParentMainframe.Updating AndAlso Not _ParentMainframe.Rebooting AndAlso TabControl.SelectedItem.Controls.Count <> 0 Then
            'Current index slot panel
            Dim _CurrentSlotPanel As SlotPanel = TabControl.SelectedItem.Controls.Item(0)
            'Check if remote menu selected
            If Not bgwDownloadTextFile.IsBusy AndAlso Me.WindowState <> FormWindowState.Minimized _
            AndAlso tsbControlPanel.Checked AndAlso _CurrentSlotPanel.IsRemoteMenuPanelSelected Then
                ' The timer is stopped before the background download starts, so ticks never
                ' overlap a running download. It is not restarted here.
                tmrMenu.Stop()
                lblAcq.Visible = True
                Application.DoEvents()
                _Refreshing = True
                ' The board location is passed to the worker as its argument, and _Refreshing
                ' marks that a download is in progress.
                bgwDownloadTextFile.RunWorkerAsync(_SelectedBoardLocation)
            End If
        End If
    End Sub

#End Region

End Class
