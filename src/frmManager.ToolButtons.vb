' Toolbar click handlers that replace the form's main view with one tool panel at a time. Each
' handler takes the same path: optional guards, then a fixed chain of Yes/No prompts for other
' panels that report pending changes, then SavePanelChecked. After that, and only when the clicked
' button is not already checked, comes a rebuild: it hides the tab control, tears down the slot,
' matrix and log views, shows the chosen panel, and hides or destroys the rest. The panel fields
' (_SignalRoutingPanel, _NotesPanel and the others) are shared form state; the prompts read them
' and the Show, Hide and Destroy helpers change them. A Yes to any prompt runs that panel's own
' apply or save button and ends the click, so the user must click the tool button again to switch.
Imports MyControls

Partial Public Class frmManager
    Inherits System.Windows.Forms.Form

#Region " Tool Strip Buttons "

    ''' <summary>
    ''' Opens the slot clearing tool. This is the only handler that also stops when _ReadOnly is
    ''' set. It checks all five change-tracking panels (signal routing, notes, condition builder,
    ''' MIB, SMS) because none of them is the panel being opened.
    ''' </summary>
    Private Sub tsbSlotClearingTool_Click(sender As Object, e As EventArgs) Handles tsbSlotClearingTool.Click

        ' Returns silently until the form's created flag is set, so a click raised before then
        ' changes nothing. Only this handler and the next two have this guard.
        If Not created Then Return

        ' A read-only session gets a message and no switch. The prompts below are never reached,
        ' so pending changes in other panels are not offered for saving on this path.
        If _ReadOnly Then

            CMessageBox.Show("You have no right privileges.", "")
            Exit Sub

        End If

        ' AndAlso evaluates left to right: the field is tested for Nothing before MatrixChanged is
        ' read, and the dialog appears only when both hold. A Yes clicks the routing panel's
        ' upload button; a No falls through to the next check without calling the upload.
        If _SignalRoutingPanel IsNot Nothing AndAlso _SignalRoutingPanel.MatrixChanged AndAlso
            CMessageBox.Show("Signal routing changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SignalRoutingPanel.tsbUpload.PerformClick()
            ' Exiting here means the view does not switch on this click, even after the upload.
            ' The user must click the tool button again, and this prompt repeats if MatrixChanged
            ' is still true at that point.
            Exit Sub

        End If

        ' Only the first Yes in the chain acts. For example, with notes unsaved and the MIB
        ' changed, answering No here and Yes to the MIB prompt runs the MIB apply and exits, and
        ' the slot clearing tool is not shown.
        If _NotesPanel IsNot Nothing AndAlso _NotesPanel.NotesNotSaved AndAlso
            CMessageBox.Show("Notes not saved." & vbCrLf & "Save now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _NotesPanel.tsbSave.PerformClick()
            Exit Sub

        End If

        ' The condition builder and SMS prompts show identical text and caption, so the user can
        ' tell them apart only by their order in the chain.
        If _ConditionBuilderPanel IsNot Nothing AndAlso _ConditionBuilderPanel.ConditionsChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _ConditionBuilderPanel.btnApply.PerformClick()
            Exit Sub

        End If

        ' MIB is the fourth link; reaching it means the routing, notes and condition builder
        ' checks were either false or answered No.
        If _MIBCompilerPanel IsNot Nothing AndAlso _MIBCompilerPanel.MibChanged AndAlso
            CMessageBox.Show("MIB changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _MIBCompilerPanel.btnApply.PerformClick()
            Exit Sub

        End If

        ' SMS is the last link. If it is skipped or answered No, the handler proceeds to the
        ' switch with any pending changes left unapplied by this code.
        If _SMSConfigPanel IsNot Nothing AndAlso _SMSConfigPanel.ConfigChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SMSConfigPanel.btnApply.PerformClick()
            Exit Sub

        End If

        ' Runs on every click that gets past the prompts, including when the clicked button is
        ' already checked and nothing below changes.
        SavePanelChecked()

        ' Clicking the button of the tool already on screen skips the whole rebuild, so that panel
        ' is neither recreated nor reset.
        If Not tsbSlotClearingTool.Checked Then

            ' SetButttonPanelChecked receives the clicked button and runs before any panel is torn
            ' down or shown.
            SetButttonPanelChecked(tsbSlotClearingTool)

            ' StopRemoteMenuAcquisition runs ahead of every Hide, Destroy and Show call in this
            ' block.
            StopRemoteMenuAcquisition()

            ' The tab control is only hidden, not cleared; its SelectedIndex is still read on the
            ' next line.
            TabControl.Visible = False

            ' Only the slot panel of the currently selected tab is passed for destruction. With no
            ' tab selected, WinForms reports SelectedIndex as -1, and that value goes to
            ' DestroySlotPanel unchanged.
            DestroySlotPanel(TabControl.SelectedIndex)

            DestroyMatrixManagerPanel()

            DestroyLogPanel()

            ' The target panel is shown at its fixed place in the call sequence, between the log
            ' teardown and the calls for the remaining panels.
            ShowSlotClearingToolPanel()

            ' In every handler here, the notes, shell terminal and slot clearing panels go through
            ' Hide calls rather than Destroy; the other tool panels are passed to Destroy whenever
            ' a different tool is opened.
            HideNotesPanel()

            HideShellTerminalPanel()

            ' The remaining Destroy calls name every other destroyable tool panel, so after this
            ' block the chosen one is the only tool panel shown among them.
            DestroyConditionBuilderPanel()

            DestroyMibCompilerPanel()

            DestroySmsConfigPanel()

            DestroyPPPConfigPanel()

            DestroyNTPServerPanel()

            DestroyFirmwareManagerPanel()

            DestroyUsersManagementPanel()

        End If

        ' Runs even when the button was already checked; only the early exits above skip it.
        tsmiCaptureAllViews.Enabled = False

    End Sub

    ''' <summary>
    ''' Opens the notes panel. Its prompt chain leaves out the notes check because the notes panel
    ''' is the one being opened.
    ''' </summary>
    Private Sub tsbNotes_Click(sender As Object, e As EventArgs) Handles tsbNotes.Click

        ' Same created guard as the slot clearing handler; this handler has no read-only check.
        If Not created Then Return

        ' The chain here has four steps instead of five: routing, condition builder, MIB and SMS.
        If _SignalRoutingPanel IsNot Nothing AndAlso _SignalRoutingPanel.MatrixChanged AndAlso
            CMessageBox.Show("Signal routing changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SignalRoutingPanel.tsbUpload.PerformClick()
            Exit Sub

        End If

        If _ConditionBuilderPanel IsNot Nothing AndAlso _ConditionBuilderPanel.ConditionsChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _ConditionBuilderPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _MIBCompilerPanel IsNot Nothing AndAlso _MIBCompilerPanel.MibChanged AndAlso
            CMessageBox.Show("MIB changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _MIBCompilerPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _SMSConfigPanel IsNot Nothing AndAlso _SMSConfigPanel.ConfigChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SMSConfigPanel.btnApply.PerformClick()
            Exit Sub

        End If

        ' Reached with notes still unsaved if they were, since no notes prompt exists in this
        ' handler.
        SavePanelChecked()

        ' When notes is already checked, no panel is touched and the unsaved notes stay as they
        ' are.
        If Not tsbNotes.Checked Then

            SetButttonPanelChecked(tsbNotes)

            StopRemoteMenuAcquisition()

            TabControl.Visible = False

            DestroySlotPanel(TabControl.SelectedIndex)

            DestroyMatrixManagerPanel()

            DestroyLogPanel()

            HideSlotClearingToolPanel()

            ' The slot clearing tool is hidden first, then ShowNotesPanel runs, so a notes panel
            ' hidden earlier by another handler is shown again here.
            ShowNotesPanel()

            HideShellTerminalPanel()

            DestroyConditionBuilderPanel()

            DestroyMibCompilerPanel()

            DestroySmsConfigPanel()

            DestroyPPPConfigPanel()

            DestroyNTPServerPanel()

            DestroyFirmwareManagerPanel()

            DestroyUsersManagementPanel()

        End If

        tsmiCaptureAllViews.Enabled = False

    End Sub

    ''' <summary>
    ''' Opens the shell terminal. Unlike the notes handler, it prompts about unsaved notes, because
    ''' the terminal has no change flag in this chain and notes is one of the other panels.
    ''' </summary>
    Private Sub tsbShellTerminal_Click(sender As Object, e As EventArgs) Handles tsbShellTerminal.Click

        If Not created Then Return

        If _SignalRoutingPanel IsNot Nothing AndAlso _SignalRoutingPanel.MatrixChanged AndAlso
            CMessageBox.Show("Signal routing changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SignalRoutingPanel.tsbUpload.PerformClick()
            Exit Sub

        End If

        ' Notes are prompted for here even though the notes panel is only hidden below, not
        ' destroyed.
        If _NotesPanel IsNot Nothing AndAlso _NotesPanel.NotesNotSaved AndAlso
            CMessageBox.Show("Notes not saved." & vbCrLf & "Save now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _NotesPanel.tsbSave.PerformClick()
            Exit Sub

        End If

        If _ConditionBuilderPanel IsNot Nothing AndAlso _ConditionBuilderPanel.ConditionsChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _ConditionBuilderPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _MIBCompilerPanel IsNot Nothing AndAlso _MIBCompilerPanel.MibChanged AndAlso
            CMessageBox.Show("MIB changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _MIBCompilerPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _SMSConfigPanel IsNot Nothing AndAlso _SMSConfigPanel.ConfigChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SMSConfigPanel.btnApply.PerformClick()
            Exit Sub

        End If

        SavePanelChecked()

        ' As in the other handlers, an already checked terminal button leads straight to the menu
        ' item update below.
        If Not tsbShellTerminal.Checked Then

            SetButttonPanelChecked(tsbShellTerminal)

            StopRemoteMenuAcquisition()

            TabControl.Visible = False

            DestroySlotPanel(TabControl.SelectedIndex)

            DestroyMatrixManagerPanel()

            DestroyLogPanel()

            HideSlotClearingToolPanel()

            HideNotesPanel()

            ' The shell terminal is shown while the notes and slot clearing panels are hidden;
            ' none of these three is passed to a Destroy call by this handler.
            ShowShellTerminalPanel()

            DestroyConditionBuilderPanel()

            DestroyMibCompilerPanel()

            DestroySmsConfigPanel()

            DestroyPPPConfigPanel()

            DestroyNTPServerPanel()

            DestroyFirmwareManagerPanel()

            DestroyUsersManagementPanel()

        End If

        tsmiCaptureAllViews.Enabled = False

    End Sub

#Region " Configuration Builder "

    ''' <summary>
    ''' Opens the condition builder. This handler and those after it have no created guard, and the
    ''' condition builder's own ConditionsChanged flag is not checked because it is the panel being
    ''' opened.
    ''' </summary>
    Private Sub tsbConditionBuilder_Click(sender As Object, e As EventArgs) Handles tsbConditionBuilder.Click

        ' The chain for this handler runs routing, notes, MIB, then SMS.
        If _SignalRoutingPanel IsNot Nothing AndAlso _SignalRoutingPanel.MatrixChanged AndAlso
            CMessageBox.Show("Signal routing changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SignalRoutingPanel.tsbUpload.PerformClick()
            Exit Sub

        End If

        If _NotesPanel IsNot Nothing AndAlso _NotesPanel.NotesNotSaved AndAlso
            CMessageBox.Show("Notes not saved." & vbCrLf & "Save now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _NotesPanel.tsbSave.PerformClick()
            Exit Sub

        End If

        If _MIBCompilerPanel IsNot Nothing AndAlso _MIBCompilerPanel.MibChanged AndAlso
            CMessageBox.Show("MIB changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _MIBCompilerPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _SMSConfigPanel IsNot Nothing AndAlso _SMSConfigPanel.ConfigChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SMSConfigPanel.btnApply.PerformClick()
            Exit Sub

        End If

        SavePanelChecked()

        ' When the condition builder is already checked, its pending conditions are left alone and
        ' no prompt about them was shown.
        If Not tsbConditionBuilder.Checked Then

            SetButttonPanelChecked(tsbConditionBuilder)

            StopRemoteMenuAcquisition()

            TabControl.Visible = False

            DestroySlotPanel(TabControl.SelectedIndex)

            DestroyMatrixManagerPanel()

            DestroyLogPanel()

            HideSlotClearingToolPanel()

            HideNotesPanel()

            HideShellTerminalPanel()

            ' This is the only handler that shows the condition builder; every other handler
            ' passes it to DestroyConditionBuilderPanel.
            ShowConditionBuilderPanel()

            DestroyMibCompilerPanel()

            DestroySmsConfigPanel()

            DestroyPPPConfigPanel()

            DestroyNTPServerPanel()

            DestroyFirmwareManagerPanel()

            DestroyUsersManagementPanel()

        End If

        tsmiCaptureAllViews.Enabled = False

    End Sub

#End Region

#Region " MIB Compiler "

    ''' <summary>
    ''' Opens the MIB compiler. Its chain drops the MIB step and keeps routing, notes, condition
    ''' builder and SMS, in that order.
    ''' </summary>
    Private Sub tsbMIBCompiler_Click(sender As Object, e As EventArgs) Handles tsbMIBCompiler.Click

        If _SignalRoutingPanel IsNot Nothing AndAlso _SignalRoutingPanel.MatrixChanged AndAlso
            CMessageBox.Show("Signal routing changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SignalRoutingPanel.tsbUpload.PerformClick()
            Exit Sub

        End If

        If _NotesPanel IsNot Nothing AndAlso _NotesPanel.NotesNotSaved AndAlso
            CMessageBox.Show("Notes not saved." & vbCrLf & "Save now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _NotesPanel.tsbSave.PerformClick()
            Exit Sub

        End If

        If _ConditionBuilderPanel IsNot Nothing AndAlso _ConditionBuilderPanel.ConditionsChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _ConditionBuilderPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _SMSConfigPanel IsNot Nothing AndAlso _SMSConfigPanel.ConfigChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SMSConfigPanel.btnApply.PerformClick()
            Exit Sub

        End If

        SavePanelChecked()

        ' Re-clicking the checked MIB button keeps the current MIB panel and any unapplied MIB
        ' edits in place.
        If Not tsbMIBCompiler.Checked Then

            SetButttonPanelChecked(tsbMIBCompiler)

            StopRemoteMenuAcquisition()

            TabControl.Visible = False

            DestroySlotPanel(TabControl.SelectedIndex)

            DestroyMatrixManagerPanel()

            DestroyLogPanel()

            HideSlotClearingToolPanel()

            HideNotesPanel()

            HideShellTerminalPanel()

            DestroyConditionBuilderPanel()

            ' The MIB compiler is shown right after the condition builder is destroyed, following
            ' the same fixed call order as the other handlers.
            ShowMibCompilerPanel()

            DestroySmsConfigPanel()

            DestroyPPPConfigPanel()

            DestroyNTPServerPanel()

            DestroyFirmwareManagerPanel()

            DestroyUsersManagementPanel()

        End If

        tsmiCaptureAllViews.Enabled = False

    End Sub

#End Region

#Region " SMS Configuration "

    ''' <summary>
    ''' Opens the SMS configuration. Its chain drops the SMS step, which is the last link in the
    ''' other handlers.
    ''' </summary>
    Private Sub tsbSMSConfig_Click(sender As Object, e As EventArgs) Handles tsbSMSConfig.Click

        If _SignalRoutingPanel IsNot Nothing AndAlso _SignalRoutingPanel.MatrixChanged AndAlso
            CMessageBox.Show("Signal routing changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SignalRoutingPanel.tsbUpload.PerformClick()
            Exit Sub

        End If

        If _NotesPanel IsNot Nothing AndAlso _NotesPanel.NotesNotSaved AndAlso
            CMessageBox.Show("Notes not saved." & vbCrLf & "Save now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _NotesPanel.tsbSave.PerformClick()
            Exit Sub

        End If

        ' Here the "Configuration changed" text can only mean the condition builder, since the SMS
        ' prompt with the same text is absent from this handler.
        If _ConditionBuilderPanel IsNot Nothing AndAlso _ConditionBuilderPanel.ConditionsChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _ConditionBuilderPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _MIBCompilerPanel IsNot Nothing AndAlso _MIBCompilerPanel.MibChanged AndAlso
            CMessageBox.Show("MIB changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _MIBCompilerPanel.btnApply.PerformClick()
            Exit Sub

        End If

        SavePanelChecked()

        ' An already checked SMS button skips the rebuild, so the SMS panel keeps its current
        ' unapplied configuration.
        If Not tsbSMSConfig.Checked Then

            SetButttonPanelChecked(tsbSMSConfig)

            StopRemoteMenuAcquisition()

            TabControl.Visible = False

            DestroySlotPanel(TabControl.SelectedIndex)

            DestroyMatrixManagerPanel()

            DestroyLogPanel()

            HideSlotClearingToolPanel()

            HideNotesPanel()

            HideShellTerminalPanel()

            DestroyConditionBuilderPanel()

            DestroyMibCompilerPanel()

            ' ShowSmsConfigPanel comes after the MIB compiler teardown and before the PPP, NTP,
            ' firmware and users panels are destroyed.
            ShowSmsConfigPanel()

            DestroyPPPConfigPanel()

            DestroyNTPServerPanel()

            DestroyFirmwareManagerPanel()

            DestroyUsersManagementPanel()

        End If

        tsmiCaptureAllViews.Enabled = False

    End Sub

#End Region

#Region " PPP Configuration "

    ''' <summary>
    ''' Opens the PPP configuration. No PPP flag is read here, so all five prompts can run, in the
    ''' order routing, notes, condition builder, MIB, SMS.
    ''' </summary>
    Private Sub tsbPPPConfigPanel_Click(sender As Object, e As EventArgs) Handles tsbPPPConfig.Click

        If _SignalRoutingPanel IsNot Nothing AndAlso _SignalRoutingPanel.MatrixChanged AndAlso
            CMessageBox.Show("Signal routing changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SignalRoutingPanel.tsbUpload.PerformClick()
            Exit Sub

        End If

        If _NotesPanel IsNot Nothing AndAlso _NotesPanel.NotesNotSaved AndAlso
            CMessageBox.Show("Notes not saved." & vbCrLf & "Save now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _NotesPanel.tsbSave.PerformClick()
            Exit Sub

        End If

        If _ConditionBuilderPanel IsNot Nothing AndAlso _ConditionBuilderPanel.ConditionsChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _ConditionBuilderPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _MIBCompilerPanel IsNot Nothing AndAlso _MIBCompilerPanel.MibChanged AndAlso
            CMessageBox.Show("MIB changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _MIBCompilerPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _SMSConfigPanel IsNot Nothing AndAlso _SMSConfigPanel.ConfigChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SMSConfigPanel.btnApply.PerformClick()
            Exit Sub

        End If

        SavePanelChecked()

        ' The Checked test uses tsbPPPConfig, the button listed in this handler's Handles clause.
        If Not tsbPPPConfig.Checked Then

            SetButttonPanelChecked(tsbPPPConfig)

            StopRemoteMenuAcquisition()

            TabControl.Visible = False

            DestroySlotPanel(TabControl.SelectedIndex)

            DestroyMatrixManagerPanel()

            DestroyLogPanel()

            HideSlotClearingToolPanel()

            HideNotesPanel()

            HideShellTerminalPanel()

            DestroyConditionBuilderPanel()

            DestroyMibCompilerPanel()

            DestroySmsConfigPanel()

            ' The PPP panel is shown between the SMS and NTP teardown calls, keeping the same
            ' sequence as the other handlers.
            ShowPPPConfigPanel()

            DestroyNTPServerPanel()

            DestroyFirmwareManagerPanel()

            DestroyUsersManagementPanel()

        End If

        tsmiCaptureAllViews.Enabled = False

    End Sub

#End Region

#Region " NTP Server Setup "

    ''' <summary>
    ''' Opens the NTP server setup. Like the PPP handler, it runs all five prompts, since no NTP
    ''' change flag is read here.
    ''' </summary>
    Private Sub tsbNTPServerPanel_Click(sender As Object, e As EventArgs) Handles tsbNTPServerSetup.Click

        If _SignalRoutingPanel IsNot Nothing AndAlso _SignalRoutingPanel.MatrixChanged AndAlso
            CMessageBox.Show("Signal routing changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SignalRoutingPanel.tsbUpload.PerformClick()
            Exit Sub

        End If

        If _NotesPanel IsNot Nothing AndAlso _NotesPanel.NotesNotSaved AndAlso
            CMessageBox.Show("Notes not saved." & vbCrLf & "Save now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _NotesPanel.tsbSave.PerformClick()
            Exit Sub

        End If

        If _ConditionBuilderPanel IsNot Nothing AndAlso _ConditionBuilderPanel.ConditionsChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _ConditionBuilderPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _MIBCompilerPanel IsNot Nothing AndAlso _MIBCompilerPanel.MibChanged AndAlso
            CMessageBox.Show("MIB changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _MIBCompilerPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _SMSConfigPanel IsNot Nothing AndAlso _SMSConfigPanel.ConfigChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SMSConfigPanel.btnApply.PerformClick()
            Exit Sub

        End If

        SavePanelChecked()

        ' The Checked test reads tsbNTPServerSetup, the button this handler is wired to.
        If Not tsbNTPServerSetup.Checked Then

            SetButttonPanelChecked(tsbNTPServerSetup)

            StopRemoteMenuAcquisition()

            TabControl.Visible = False

            DestroySlotPanel(TabControl.SelectedIndex)

            DestroyMatrixManagerPanel()

            DestroyLogPanel()

            HideSlotClearingToolPanel()

            HideNotesPanel()

            HideShellTerminalPanel()

            DestroyConditionBuilderPanel()

            DestroyMibCompilerPanel()

            DestroySmsConfigPanel()

            DestroyPPPConfigPanel()

            ' ShowNTPServerPanel runs after the PPP panel is destroyed and before the firmware and
            ' users panels are.
            ShowNTPServerPanel()

            DestroyFirmwareManagerPanel()

            DestroyUsersManagementPanel()

        End If

        tsmiCaptureAllViews.Enabled = False

    End Sub

#End Region

#Region " Firmware Manager "

    ''' <summary>
    ''' Opens the firmware manager, the only tool here that waits on MainForm:
    ''' CompiledPackageDownloader must report WorkCompleted before anything else happens.
    ''' </summary>
    Private Sub tsbFirmwareManager_Click(sender As Object, e As EventArgs) Handles tsbFirmwareManager.Click

        ' This check comes before any prompt, so while the download is running the user sees only
        ' the retry message and no unsaved-change dialogs.
        If Not MainForm.CompiledPackageDownloader.WorkCompleted Then

            ' This message uses MsgBox rather than CMessageBox, and the exit comes before
            ' SavePanelChecked, so the current view and tsmiCaptureAllViews stay unchanged.
            MsgBox("Firmware database package download in process." & vbCrLf & "Retry later.", MsgBoxStyle.Information)

            Exit Sub

        End If

        ' Once the download has finished, the full five-step chain runs as in the PPP and NTP
        ' handlers.
        If _SignalRoutingPanel IsNot Nothing AndAlso _SignalRoutingPanel.MatrixChanged AndAlso
            CMessageBox.Show("Signal routing changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SignalRoutingPanel.tsbUpload.PerformClick()
            Exit Sub

        End If

        If _NotesPanel IsNot Nothing AndAlso _NotesPanel.NotesNotSaved AndAlso
            CMessageBox.Show("Notes not saved." & vbCrLf & "Save now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _NotesPanel.tsbSave.PerformClick()
            Exit Sub

        End If

        If _ConditionBuilderPanel IsNot Nothing AndAlso _ConditionBuilderPanel.ConditionsChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _ConditionBuilderPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _MIBCompilerPanel IsNot Nothing AndAlso _MIBCompilerPanel.MibChanged AndAlso
            CMessageBox.Show("MIB changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _MIBCompilerPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _SMSConfigPanel IsNot Nothing AndAlso _SMSConfigPanel.ConfigChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SMSConfigPanel.btnApply.PerformClick()
            Exit Sub

        End If

        SavePanelChecked()

        If Not tsbFirmwareManager.Checked Then

            SetButttonPanelChecked(tsbFirmwareManager)

            StopRemoteMenuAcquisition()

            TabControl.Visible = False

            DestroySlotPanel(TabControl.SelectedIndex)

            DestroyMatrixManagerPanel()

            DestroyLogPanel()

            HideSlotClearingToolPanel()

            HideNotesPanel()

            HideShellTerminalPanel()

            DestroyConditionBuilderPanel()

            DestroyMibCompilerPanel()

            DestroySmsConfigPanel()

            DestroyPPPConfigPanel()

            DestroyNTPServerPanel()

            DestroyUsersManagementPanel()

            ' The firmware manager is shown last, after the users management panel is destroyed.
            ' The other handlers instead show their panel at its own position in the list.
            ShowFirmwareManagerPanel()

        End If

        tsmiCaptureAllViews.Enabled = False

    End Sub

#End Region

#Region " Users Management "

    ''' <summary>
    ''' Opens users management. All five prompts can run because no users management flag takes part
    ''' in the chain.
    ''' </summary>
    Private Sub tsbUsersManagement_Click(sender As Object, e As EventArgs) Handles tsbUsersManagement.Click

        If _SignalRoutingPanel IsNot Nothing AndAlso _SignalRoutingPanel.MatrixChanged AndAlso
            CMessageBox.Show("Signal routing changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SignalRoutingPanel.tsbUpload.PerformClick()
            Exit Sub

        End If

        If _NotesPanel IsNot Nothing AndAlso _NotesPanel.NotesNotSaved AndAlso
            CMessageBox.Show("Notes not saved." & vbCrLf & "Save now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _NotesPanel.tsbSave.PerformClick()
            Exit Sub

        End If

        If _ConditionBuilderPanel IsNot Nothing AndAlso _ConditionBuilderPanel.ConditionsChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _ConditionBuilderPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _MIBCompilerPanel IsNot Nothing AndAlso _MIBCompilerPanel.MibChanged AndAlso
            CMessageBox.Show("MIB changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _MIBCompilerPanel.btnApply.PerformClick()
            Exit Sub

        End If

        If _SMSConfigPanel IsNot Nothing AndAlso _SMSConfigPanel.ConfigChanged AndAlso
            CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            _SMSConfigPanel.btnApply.PerformClick()
            Exit Sub

        End If

        SavePanelChecked()

        If Not tsbUsersManagement.Checked Then

            SetButttonPanelChecked(tsbUsersManagement)

            StopRemoteMenuAcquisition()

            TabControl.Visible = False

            ' As everywhere, the tab control is hidden before its selected slot panel is
            ' destroyed, so it is not left visible over the new panel.
            DestroySlotPanel(TabControl.SelectedIndex)

            DestroyMatrixManagerPanel()

            DestroyLogPanel()

            HideSlotClearingToolPanel()

            HideNotesPanel()

            HideShellTerminalPanel()

            DestroyConditionBuilderPanel()

            DestroyMibCompilerPanel()

            DestroySmsConfigPanel()

            DestroyPPPConfigPanel()

            DestroyNTPServerPanel()

            DestroyFirmwareManagerPanel()

            ' ShowUsersManagementPanel comes last, right after the firmware manager is destroyed,
            ' so no other destroyable tool panel remains shown alongside it.
            ShowUsersManagementPanel()

        End If

        ' Every handler ends by disabling this menu item whenever it gets past its exits, and none
        ' of the handlers here enables it again.
        tsmiCaptureAllViews.Enabled = False

    End Sub

#End Region

#End Region

End Class
