' Builds, shows, hides and disposes the full-size panels that the manager window lays over its tab
' control. Most Show methods share one sequence: create the panel hidden, add it to the form, size
' it to the tab control's area or to the strip below the toolbars, make it visible, pump messages
' with DoEvents so it paints, then call its download or setup method. Destroy methods dispose the
' panel and clear its field, so the next Show builds a new one. The Hide methods only toggle
' visibility, and the shell terminal and slot clearing panels are reused on later Shows.
' SavePanelChecked records the active toolbar button in OldPanelChecked, and failed Show paths
' click that button to go back.
Imports MyClasses.MyDataGridView
Imports MyClasses
Imports MyControls
Imports MiveTro.LinkGraph.SETTINGS
Imports MyClasses.Mainframe.Board
Imports MyClasses.Data
Imports MyClasses.Files
Imports MyClasses.MySerializer
Imports Renci.SshNet
Imports Telnet
Imports MyControls.CMessageBox
Partial Public Class frmManager
    Inherits System.Windows.Forms.Form


#Region "Show panel"

    ''' <summary>
    ''' Lays out the window before the slot panels appear. The bottom panel is pinned to the client
    ''' area's foot, and the tab control fills the space between ToolStrip1 and that panel. The
    ''' progress bar is then completed, the created flag is set and ShowSlotPanels is called last.
    ''' </summary>
    Private Sub FinalizeShow()
        'Force window size
        If My.Computer.Screen.WorkingArea.Height < Me.Height Then
            Me.Height = My.Computer.Screen.WorkingArea.Height
        End If

        pnlBottom.Top = Me.ClientSize.Height - pnlBottom.Height
        ' The tab control's left margin is mirrored on the right, e.g. client width 800 and Left 4
        ' give a width of 792.
        TabControl.Width = Me.ClientSize.Width - (TabControl.Left * 2)
        TabControl.Height = Me.ClientSize.Height - ToolStrip1.Height - pnlBottom.Height

        dlgStatus.pBar.Value = 100
        ' Lets the status dialog repaint the full bar before the slower slot panel work starts.
        Application.DoEvents()
        created = True
        ShowSlotPanels()
    End Sub

    Delegate Sub ShowSlotPanelsCallback()
    ''' <summary>
    ''' Calls ShowPanels on the slot panels that match fitted boards, then reveals the tab control.
    ''' Panel 0 is shown whenever it exists. The HP PSU, LP PSU and numbered-slot panels are only
    ''' shown when _DestroyNotVisibleSlot is False.
    ''' </summary>
    Private Sub ShowSlotPanels()
        ' When called from another thread, it re-enters itself synchronously on the UI thread and
        ' returns, so the body only ever runs on the form's thread.
        If Me.InvokeRequired Then
            Me.Invoke(New ShowSlotPanelsCallback(AddressOf ShowSlotPanels))
            Exit Sub
        End If
        If Not (_SlotPanels(0) Is Nothing) Then
            _SlotPanels(0).ShowPanels()
        End If

        If Not _DestroyNotVisibleSlot Then


            Dim index As Integer
            ' A BoardName of Nothing is treated as an empty location, and its tab is skipped.
            If (_ParentMainframe.AssociatedFrame.HpPSU.BoardName IsNot Nothing) Then
                index = GetTabIndexFromBoardLocation(BoardLocation.HP)
                ' The code treats -1 as no tab for this location.
                If index <> -1 Then
                    _SlotPanels(index).ShowPanels()
                End If
            End If
            If (_ParentMainframe.AssociatedFrame.LpPSU.BoardName IsNot Nothing) Then
                index = GetTabIndexFromBoardLocation(BoardLocation.LP)
                If index <> -1 Then
                    _SlotPanels(index).ShowPanels()
                End If
            End If
            For num As Integer = 0 To _ParentMainframe.AssociatedFrame.Slots.Count - 1
                index = GetTabIndexFromSlot(num)
                If _ParentMainframe.AssociatedFrame.Slots.Board(CByte(num)).BoardName IsNot Nothing Then
                    index = GetTabIndexFromSlot(num)
                    ' Unlike the PSU branches, this checks the index against the array length and
                    ' skips entries set to Nothing. The array can be shorter or hold gaps after
                    ' RemoveSlotPanel or DestroySlotPanel.
                    If index <> -1 AndAlso _SlotPanels.Length > index Then
                        If _SlotPanels(index) IsNot Nothing Then
                            _SlotPanels(index).ShowPanels()
                        End If
                    End If
                End If
            Next
        End If
        ' The tab control becomes visible only after every chosen panel has been shown.
        TabControl.Visible = True
    End Sub

    ''' <summary>
    ''' Disposes the SlotPanel hosted in tab page index and clears the matching _SlotPanels entry,
    ''' leaving the tab page itself in place. Tab indexes and array indexes are assumed to line up.
    ''' The page's first control must be a SlotPanel, or CType throws.
    ''' </summary>
    Private Sub DestroySlotPanel(ByVal index As Integer)
        ' The control count is used as a Boolean, so any nonzero count means the page hosts a
        ' panel.
        If TabControl.Items(index).Controls.Count Then
            Dim panel As SlotPanel = CType(TabControl.Items(index).Controls(0), SlotPanel)
            If panel.RemoteMenuPanel IsNot Nothing Then
                ' An edit in progress on the remote menu is cancelled before disposal.
                If panel.RemoteMenuPanel.Editing Then
                    panel.RemoteMenuPanel.CancelEditing()
                End If
            End If
            panel.Dispose()
            panel = Nothing

            _SlotPanels(index) = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Finds the tab page whose first control is item, removes item from _SlotPanels, then disposes
    ''' the panel and deletes the page. For example, with [A, B, C] and item B, C moves to index 1
    ''' and the resize leaves [A, C].
    ''' </summary>
    Private Sub RemoveSlotPanel(ByVal item As SlotPanel)
        For Each tabitem As MyControls.MyTabControl.MyTabPage In TabControl.Items
            If tabitem.Controls.Count Then
                Dim panel As SlotPanel = CType(tabitem.Controls(0), SlotPanel)
                If panel Is item Then

                    For num As Integer = 0 To _SlotPanels.Length - 1
                        If _SlotPanels(num) Is item Then
                            For i As Integer = num + 1 To _SlotPanels.Length - 1
                                _SlotPanels(i - 1) = _SlotPanels(i)
                            Next
                        End If
                    Next
                    ' Resize drops the last slot, which after the shift holds a duplicate of the
                    ' final entry.
                    Array.Resize(_SlotPanels, _SlotPanels.Length - 1)

                    ' The page is emptied before the panel is disposed, so the page no longer
                    ' holds a disposed control.
                    tabitem.Controls.Clear()
                    panel.Dispose()
                    panel = Nothing
                    TabControl.Items.Remove(tabitem)
                    ' After removal the first tab is selected, whatever tab was active before.
                    TabControl.SelectedIndex = 0
                    Exit Sub
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' The routing panel covers the tab control at the same location and size and is anchored on
    ''' all sides, so it resizes with the form. It is made visible and painted before Internal is
    ''' set and the download starts.
    ''' </summary>
    Private Sub ShowSignalRoutingPanel()
        _SignalRoutingPanel = New MatrixManagerPanel(Me)
        _SignalRoutingPanel.ReadOnly = _ReadOnly
        _SignalRoutingPanel.Location = TabControl.Location
        _SignalRoutingPanel.Size = TabControl.Size
        _SignalRoutingPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(_SignalRoutingPanel)

        _SignalRoutingPanel.Visible = True
        Application.DoEvents()
        _SignalRoutingPanel.Internal = DebugMode
        _SignalRoutingPanel.Download(True, Nothing)
    End Sub
    ''' <summary>
    ''' Clearing the field makes the next ShowSignalRoutingPanel build a new panel.
    ''' </summary>
    Private Sub DestroyMatrixManagerPanel()
        If Not (_SignalRoutingPanel Is Nothing) Then
            _SignalRoutingPanel.Dispose()
            _SignalRoutingPanel = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Overlays a new log panel on the tab area. When its viewer holds no logs, the menu is
    ''' disabled while AddLog loads from the parent mainframe. When logs are already present, the
    ''' memory-state label and bar are shown instead.
    ''' </summary>
    Private Sub ShowLogPanel()
        _LogPanel = New LogPanel(MainForm, Me)
        _LogPanel.ReadOnly = _ReadOnly
        _LogPanel.Visible = False
        Me.Controls.Add(_LogPanel)
        _LogPanel.Location = TabControl.Location
        _LogPanel.Size = TabControl.Size
        _LogPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        _LogPanel.Visible = True
        Application.DoEvents()

        If _LogPanel.Viewer.Logs.Count = 0 Then


            DisableMenu()
            Try
                _LogPanel.AddLog(_ParentMainframe)
            Catch ex As Exception
                ' With no ChildManager, this returns silently and the menu stays disabled.
                If _ParentMainframe.ChildManager Is Nothing Then Exit Sub
                CMessageBox.Show(ex.Message, _ParentMainframe.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                EnableMenu()
                ' OldPanelChecked comes from SavePanelChecked, and clicking it switches back to
                ' the panel that was active before.
                OldPanelChecked.PerformClick()
                Exit Sub
            End Try

            EnableMenu()
        Else
            lblMemoryState.Visible = True
            vbarMemoryState.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Closes the viewer's balloon before disposal and hides the memory-state controls that
    ''' ShowLogPanel revealed.
    ''' </summary>
    Private Sub DestroyLogPanel()
        If Not (_LogPanel Is Nothing) Then
            _LogPanel._Viewer.CloseBaloon()
            _LogPanel.Dispose()
            _LogPanel = Nothing
            lblMemoryState.Visible = False
            vbarMemoryState.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Reuses an existing terminal panel. Writing an empty string probes the session: if it
    ''' succeeds the method returns without reconnecting, and if it throws the error is swallowed
    ''' and control falls through to Connect. A first call creates the panel, and connect errors are
    ''' reported in a message box while the panel stays shown.
    ''' </summary>
    Private Sub ShowShellTerminalPanel()

        If (_ShellTerminalPanel IsNot Nothing) Then
            _ShellTerminalPanel.Visible = True
            Application.DoEvents()
            Try
                _ShellTerminalPanel.TerminalControl1.WriteString("")
                Exit Sub
            Catch ex As Exception

            End Try


        Else
            _ShellTerminalPanel = New ShellTerminalPanel()
            _ShellTerminalPanel.Visible = False
            Me.Controls.Add(_ShellTerminalPanel)
            _ShellTerminalPanel.Location = TabControl.Location
            _ShellTerminalPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            _ShellTerminalPanel.Size = TabControl.Size
            _ShellTerminalPanel.Visible = True
            Application.DoEvents()
        End If

        Try
            ' Connects to the frame's IP address on the telnet primary session port, using the
            ' form's Username and Password.
            _ShellTerminalPanel.Connect(_ParentMainframe.AssociatedFrame.IpAddress, _ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Port, Username, Password)

        Catch ex As Exception
            CMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Only hides the panel; the field and its session remain for the next ShowShellTerminalPanel.
    ''' </summary>
    Private Sub HideShellTerminalPanel()
        If (_ShellTerminalPanel IsNot Nothing) Then
            _ShellTerminalPanel.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' A new notes panel is built on every call, while HideNotesPanel only hides the current one.
    ''' </summary>
    Private Sub ShowNotesPanel()
        _NotesPanel = New NotesPanel(Me)
        _NotesPanel.ReadOnly = _ReadOnly
        _NotesPanel.Visible = False
        Me.Controls.Add(_NotesPanel)
        _NotesPanel.Location = TabControl.Location
        _NotesPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _NotesPanel.Size = TabControl.Size
        _NotesPanel.Visible = True
        Application.DoEvents()
        _NotesPanel.Download()

    End Sub

    ''' <summary>
    ''' The panel is created once and then reused. SetPanel runs on every show to refresh it before
    ''' it becomes visible.
    ''' </summary>
    Private Sub ShowSlotClearingToolPanel()
        If _SlotClearingToolPanel Is Nothing Then
            _SlotClearingToolPanel = New SlotClearingToolPanel(Me)
            _SlotClearingToolPanel.Visible = False
            Me.Controls.Add(_SlotClearingToolPanel)
            _SlotClearingToolPanel.Location = TabControl.Location
            _SlotClearingToolPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            _SlotClearingToolPanel.Size = TabControl.Size
        End If
        _SlotClearingToolPanel.SetPanel()
        _SlotClearingToolPanel.Visible = True

    End Sub

    Private Sub HideSlotClearingToolPanel()
        If Not (_SlotClearingToolPanel Is Nothing) Then
            _SlotClearingToolPanel.Visible = False
        End If
    End Sub

    Private Sub HideNotesPanel()
        If Not (_NotesPanel Is Nothing) Then
            _NotesPanel.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Places the builder below the toolbars rather than over the tab control. With ToolStrip1 25
    ''' high, ToolStrip2 visible, TabControl.Top 50 and Height 400, it gets Top 50 and Height 400.
    ''' With ToolStrip2 hidden it gets Top 25 and Height 425, so its bottom always meets the tab
    ''' control's bottom.
    ''' </summary>
    Private Sub ShowConditionBuilderPanel()
        _ConditionBuilderPanel = New ConditionBuilderPanel(Me)
        _ConditionBuilderPanel.ReadOnly = _ReadOnly
        _ConditionBuilderPanel.Visible = False
        Me.Controls.Add(_ConditionBuilderPanel)
        _ConditionBuilderPanel.Location = New Point(0, ToolStrip1.Height + IIf(ToolStrip2.Visible, 25, 0))
        _ConditionBuilderPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _ConditionBuilderPanel.Width = ToolStrip1.Width
        _ConditionBuilderPanel.Height = TabControl.Height + (TabControl.Top - ToolStrip1.Height - IIf(ToolStrip2.Visible, 25, 0))
        _ConditionBuilderPanel.Visible = True
        Application.DoEvents()
        _ConditionBuilderPanel.Download()

    End Sub

    Private Sub DestroyConditionBuilderPanel()
        If Not (_ConditionBuilderPanel Is Nothing) Then
            _ConditionBuilderPanel.Dispose()
            _ConditionBuilderPanel = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Chooses one of three panels. UseEmp gives SnmpPanel. Otherwise a non-MFR1 frame with
    ''' firmware at or above 1.99 gives NewMibCompilerPanel, for example revision 2.0. Everything
    ''' else, including a missing revision, gives MibCompilerPanel. All three use the same geometry
    ''' as the condition builder.
    ''' </summary>
    Private Sub ShowMibCompilerPanel()
        Dim Rev As FirmwareRevision = _ParentMainframe.AssociatedFrame.SwRev
        If _ParentMainframe.AssociatedFrame.UseEmp Then

            _SnmpPanel = New SnmpPanel(Me)
            _SnmpPanel.ReadOnly = _ReadOnly
            _SnmpPanel.Visible = False
            Me.Controls.Add(_SnmpPanel)
            _SnmpPanel.Location = New Point(0, ToolStrip1.Height + IIf(ToolStrip2.Visible, 25, 0))
            _SnmpPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            _SnmpPanel.Width = ToolStrip1.Width
            _SnmpPanel.Height = TabControl.Height + (TabControl.Top - ToolStrip1.Height - IIf(ToolStrip2.Visible, 25, 0))
            _SnmpPanel.Visible = True
            Application.DoEvents()
            ' ShowHiddenFields is set before the tree is built and downloaded, so debug fields are
            ' included from the start.
            _SnmpPanel.ShowHiddenFields = DebugMode
            _SnmpPanel.MakeMibTree()


            _SnmpPanel.Download()
        ElseIf Not _ParentMainframe.AssociatedFrame.IsMfr1 AndAlso Rev IsNot Nothing AndAlso Rev.IsGreaterOrEqualsTo("1.99") Then
            _NewMibCompilerPanel = New NewMibCompilerPanel(Me)
            _NewMibCompilerPanel.ReadOnly = _ReadOnly
            _NewMibCompilerPanel.Visible = False
            Me.Controls.Add(_NewMibCompilerPanel)
            _NewMibCompilerPanel.Location = New Point(0, ToolStrip1.Height + IIf(ToolStrip2.Visible, 25, 0))
            _NewMibCompilerPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            _NewMibCompilerPanel.Width = ToolStrip1.Width
            _NewMibCompilerPanel.Height = TabControl.Height + (TabControl.Top - ToolStrip1.Height - IIf(ToolStrip2.Visible, 25, 0))
            _NewMibCompilerPanel.Visible = True
            Application.DoEvents()
            _NewMibCompilerPanel.ShowHiddenFields = DebugMode

            _NewMibCompilerPanel.MakeMibTree()

            _NewMibCompilerPanel.Download()
        Else
            _MIBCompilerPanel = New MibCompilerPanel(Me)
            _MIBCompilerPanel.ReadOnly = _ReadOnly
            _MIBCompilerPanel.Visible = False
            Me.Controls.Add(_MIBCompilerPanel)
            _MIBCompilerPanel.Location = New Point(0, ToolStrip1.Height + IIf(ToolStrip2.Visible, 25, 0))
            _MIBCompilerPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            _MIBCompilerPanel.Width = ToolStrip1.Width
            _MIBCompilerPanel.Height = TabControl.Height + (TabControl.Top - ToolStrip1.Height - IIf(ToolStrip2.Visible, 25, 0))
            _MIBCompilerPanel.Visible = True
            Application.DoEvents()
            _MIBCompilerPanel.ShowHiddenFields = DebugMode
            _MIBCompilerPanel.Download()

        End If
    End Sub

    ''' <summary>
    ''' Disposes whichever compiler panel is set, checking _MIBCompilerPanel first, and disposes the
    ''' SNMP panel separately.
    ''' </summary>
    Private Sub DestroyMibCompilerPanel()
        If _MIBCompilerPanel IsNot Nothing OrElse _NewMibCompilerPanel IsNot Nothing Then
            If Not (_MIBCompilerPanel Is Nothing) Then
                _MIBCompilerPanel.Dispose()
                _MIBCompilerPanel = Nothing
            Else
                _NewMibCompilerPanel.Dispose()
                _NewMibCompilerPanel = Nothing
            End If
        End If
        If _SnmpPanel IsNot Nothing Then
            _SnmpPanel.Dispose()
            _SnmpPanel = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Uses the same below-toolbar geometry as the condition builder.
    ''' </summary>
    Private Sub ShowSmsConfigPanel()
        _SMSConfigPanel = New SmsConfigPanel(Me)
        _SMSConfigPanel.ReadOnly = _ReadOnly
        _SMSConfigPanel.Visible = False
        Me.Controls.Add(_SMSConfigPanel)
        _SMSConfigPanel.Location = New Point(0, ToolStrip1.Height + IIf(ToolStrip2.Visible, 25, 0))
        _SMSConfigPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _SMSConfigPanel.Width = ToolStrip1.Width
        _SMSConfigPanel.Height = TabControl.Height + (TabControl.Top - ToolStrip1.Height - IIf(ToolStrip2.Visible, 25, 0))
        _SMSConfigPanel.Visible = True
        Application.DoEvents()
        _SMSConfigPanel.Download()
    End Sub
    Private Sub DestroySmsConfigPanel()
        If Not (_SMSConfigPanel Is Nothing) Then
            _SMSConfigPanel.Dispose()
            _SMSConfigPanel = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Covers the tab control's area, like the log and notes panels.
    ''' </summary>
    Private Sub ShowPPPConfigPanel()
        _PPPConfigPanel = New PPPConfigPanel(Me)
        _PPPConfigPanel.ReadOnly = _ReadOnly
        _PPPConfigPanel.Visible = False
        Me.Controls.Add(_PPPConfigPanel)
        _PPPConfigPanel.Location = TabControl.Location
        _PPPConfigPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _PPPConfigPanel.Size = TabControl.Size
        _PPPConfigPanel.Visible = True
        Application.DoEvents()
        _PPPConfigPanel.Download()

    End Sub
    ''' <summary>
    ''' Clearing the field makes the next ShowPPPConfigPanel build a new panel.
    ''' </summary>
    Private Sub DestroyPPPConfigPanel()
        If Not (_PPPConfigPanel Is Nothing) Then
            _PPPConfigPanel.Dispose()
            _PPPConfigPanel = Nothing
        End If
    End Sub

    Private Sub ShowNTPServerPanel()
        _NTPServerPanel = New NTPServerPanel(Me)
        _NTPServerPanel.ReadOnly = _ReadOnly

        _NTPServerPanel.Visible = False
        Me.Controls.Add(_NTPServerPanel)
        _NTPServerPanel.Location = TabControl.Location
        _NTPServerPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _NTPServerPanel.Size = TabControl.Size
        _NTPServerPanel.Visible = True
        Application.DoEvents()
        _NTPServerPanel.Download()
    End Sub

    ''' <summary>
    ''' Builds the firmware manager hidden and fills it from the compiled-package downloader. When
    ''' the download has finished, any primary error message is passed on and SetPanel runs. If
    ''' SetPanel throws, the panel stays added but hidden and control returns to the previous panel.
    ''' When the download has not finished, the downloader's state is shown with a fixed message.
    ''' </summary>
    Private Sub ShowFirmwareManagerPanel()

        _FirmwareManagerPanel = New FirmwareManagerPanel(Me)

        _FirmwareManagerPanel.Visible = False
        Me.Controls.Add(_FirmwareManagerPanel)
        _FirmwareManagerPanel.Location = TabControl.Location
        _FirmwareManagerPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _FirmwareManagerPanel.Size = TabControl.Size

        If MainForm.CompiledPackageDownloader.WorkCompleted Then

            ' The secondary message is passed only when the primary message is non-empty.
            If MainForm.CompiledPackageDownloader.PrimaryErrorMessage.Length > 0 Then
                _FirmwareManagerPanel.SetMessage(MainForm.CompiledPackageDownloader.PrimaryErrorMessage, MainForm.CompiledPackageDownloader.SecondaryErrorMessage)
            End If
            Try
                _FirmwareManagerPanel.SetPanel()
            Catch ex As Exception
                CMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                EnableMenu()
                OldPanelChecked.PerformClick()

                Exit Sub
            End Try
        Else
            _FirmwareManagerPanel.SetMessage(MainForm.CompiledPackageDownloader.State, "No up To Date package available.")

        End If

        ' The panel is revealed only after its content has been set.
        _FirmwareManagerPanel.Visible = True
        Application.DoEvents()

    End Sub

    Private Sub DestroyFirmwareManagerPanel()
        If Not (_FirmwareManagerPanel Is Nothing) Then
            _FirmwareManagerPanel.Dispose()
            _FirmwareManagerPanel = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Clearing the field makes the next ShowNTPServerPanel build a new panel.
    ''' </summary>
    Private Sub DestroyNTPServerPanel()
        If Not (_NTPServerPanel Is Nothing) Then
            _NTPServerPanel.Dispose()
            _NTPServerPanel = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Unlike most panels here, this one makes no download call after it becomes visible.
    ''' </summary>
    Private Sub ShowUsersManagementPanel()
        _UsersManagementPanel = New UsersManagementPanel(Me)
        _UsersManagementPanel.ReadOnly = _ReadOnly
        _UsersManagementPanel.Visible = False
        Me.Controls.Add(_UsersManagementPanel)
        _UsersManagementPanel.Location = TabControl.Location
        _UsersManagementPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _UsersManagementPanel.Size = TabControl.Size
        _UsersManagementPanel.Visible = True
        Application.DoEvents()

    End Sub
    Private Sub DestroyUsersManagementPanel()
        If Not (_UsersManagementPanel Is Nothing) Then
            _UsersManagementPanel.Dispose()
            _UsersManagementPanel = Nothing
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Records the checked toolbar button for later fallback. The buttons are tested in a fixed
    ''' order, so if several are checked the last one in this order wins. If none is checked,
    ''' OldPanelChecked keeps its previous value.
    ''' </summary>
    Private Sub SavePanelChecked()
        If tsbControlPanel.Checked Then
            OldPanelChecked = tsbControlPanel
        End If
        If tsbSignalRouting.Checked Then
            OldPanelChecked = tsbSignalRouting
        End If
        If tsbLog.Checked Then
            OldPanelChecked = tsbLog
        End If
        If tsbSlotClearingTool.Checked Then
            OldPanelChecked = tsbSlotClearingTool
        End If
        If tsbNotes.Checked Then
            OldPanelChecked = tsbNotes
        End If
        If tsbShellTerminal.Checked Then
            OldPanelChecked = tsbShellTerminal
        End If
        If tsbConditionBuilder.Checked Then
            OldPanelChecked = tsbConditionBuilder
        End If
        If tsbMIBCompiler.Checked Then
            OldPanelChecked = tsbMIBCompiler
        End If
        If tsbSMSConfig.Checked Then
            OldPanelChecked = tsbSMSConfig
        End If
        If tsbPPPConfig.Checked Then
            OldPanelChecked = tsbPPPConfig
        End If
        If tsbNTPServerSetup.Checked Then
            OldPanelChecked = tsbNTPServerSetup
        End If
        If tsbFirmwareManager.Checked Then
            OldPanelChecked = tsbFirmwareManager
        End If
        If tsbUsersManagement.Checked Then
            OldPanelChecked = tsbUsersManagement
        End If

    End Sub

    ''' <summary>
    ''' Checks only CheckedButton among the thirteen panel buttons. Passing Nothing or a button not
    ''' listed here unchecks all of them.
    ''' </summary>
    Private Sub SetButttonPanelChecked(ByVal CheckedButton As ToolStripButton)
        tsbControlPanel.Checked = CheckedButton Is tsbControlPanel
        tsbSignalRouting.Checked = CheckedButton Is tsbSignalRouting
        tsbLog.Checked = CheckedButton Is tsbLog
        tsbSlotClearingTool.Checked = CheckedButton Is tsbSlotClearingTool
        tsbNotes.Checked = CheckedButton Is tsbNotes
        tsbShellTerminal.Checked = CheckedButton Is tsbShellTerminal
        tsbConditionBuilder.Checked = CheckedButton Is tsbConditionBuilder
        tsbMIBCompiler.Checked = CheckedButton Is tsbMIBCompiler
        tsbSMSConfig.Checked = CheckedButton Is tsbSMSConfig
        tsbPPPConfig.Checked = CheckedButton Is tsbPPPConfig
        tsbNTPServerSetup.Checked = CheckedButton Is tsbNTPServerSetup
        tsbFirmwareManager.Checked = CheckedButton Is tsbFirmwareManager
        tsbUsersManagement.Checked = CheckedButton Is tsbUsersManagement

    End Sub


End Class
