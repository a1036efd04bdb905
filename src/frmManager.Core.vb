' Runs the management window for one mainframe. The window links itself to its GraphicMainframe,
' sizes itself to the screen and keeps one SlotPanel per tab in _SlotPanels, with tab 0 reserved
' for the empty location. Show connects, gives the read-only flag to each created slot panel and
' shows a status dialog while loading; the Shown event then starts Timer1 and remote menu
' acquisition. The toolbar handlers switch the main area among the slot control panel, signal
' routing and log views: they first offer to apply pending edits, then destroy the other views and
' build the chosen one. Acquisition pauses around resizing, text downloads and view switches, and
' closing stops it before releasing the FTP and Telnet sessions and the parent's back-reference.
Partial Public Class frmManager
    Inherits System.Windows.Forms.Form

#Region " Declarations "



#Region " Controls "

#End Region

    ''' <summary>
    ''' Indexed by tab position, with entries 0 to 10. Entry 0 is the one-pixel placeholder built in
    ''' the constructor for the empty location, and tsbControlPanel_Click stores each new panel at
    ''' the index GetTabIndexFromBoardLocation returns for its tab.
    ''' </summary>
    Private _SlotPanels(10) As SlotPanel
    Private WithEvents _SignalRoutingPanel As MatrixManagerPanel
    Private WithEvents _LogPanel As LogPanel
    Private WithEvents _FirmwareManagerPanel As FirmwareManagerPanel

    Private MD5 As New System.Security.Cryptography.MD5CryptoServiceProvider
    ''' <summary>
    ''' Copied into a new slot panel's RemoteMenuPanel when the control panel view is built.
    ''' </summary>
    Private DebugMode As Boolean = False
    Private _DestroyNotVisibleSlot As Boolean = False
    Private _ReadOnly As Boolean = False
    ''' <summary>
    ''' Set at the start of FormClosing, before acquisition stops and the sessions are closed.
    ''' </summary>
    Private ClosingForm As Boolean = False
    Private TerminalWriteEnable As Boolean = False
    Private SearchNewBoardCycleCounter As Int32 = 0

#End Region

#Region " Properties "

    ''' <summary>
    ''' Fixed by the constructor. Show pushes it into each created slot panel, and when it is True
    ''' it disables the restore, update, erase-log, reboot and key license commands.
    ''' </summary>
    Public ReadOnly Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
    End Property

    Public ReadOnly Property ParentMainframe() As GraphicMainframe
        Get
            Return _ParentMainframe
        End Get
    End Property

    Public ReadOnly Property SlotPanels() As SlotPanel()
        Get
            Return _SlotPanels
        End Get
    End Property

    ''' <summary>
    ''' Holds the last window state other than Minimized, as recorded by frmManager_SizeChanged.
    ''' </summary>
    Public ReadOnly Property NoMinimazedWindowState() As FormWindowState
        Get
            Return _NoMinimazedWindowState
        End Get
    End Property

    Public ReadOnly Property Connecting() As Boolean
        Get
            Return _Connecting
        End Get
    End Property

    Public ReadOnly Property Refreshing() As Boolean
        Get
            Return _Refreshing
        End Get
    End Property

    ''' <summary>
    ''' Read from the selected tab's Tag, which holds that tab's board location.
    ''' </summary>
    Public ReadOnly Property SelectedBoard() As MyClasses.Mainframe.Board.BoardLocation
        Get
            Return GetBoardLocationFromTab(TabControl.SelectedItem)
        End Get
    End Property

    Public Property DestroyNotVisibleSlot() As Boolean
        Get
            Return _DestroyNotVisibleSlot
        End Get
        Set(ByVal value As Boolean)
            _DestroyNotVisibleSlot = value
            ' Turning the option off destroys nothing. Turning it on at once destroys the panel of
            ' every drawn tab except the selected one.
            If value Then
                For i As Int32 = 0 To TabControl.Items.DrawnCount - 1
                    ' Controls.Count is converted to Boolean, so a tab with no controls is skipped
                    ' before Controls(0) is read.
                    If TabControl.Items(i).Controls.Count AndAlso TabControl.Items(i).Controls(0) IsNot Nothing AndAlso i <> TabControl.SelectedIndex Then
                        DestroySlotPanel(i)
                    End If
                Next
            End If
        End Set
    End Property

    Public ReadOnly Property KeyLicenseManagerOpen() As Boolean
        Get
            Return _KeyLicenseManagerOpened
        End Get
    End Property

    Public ReadOnly Property ChangingIpAddress() As Boolean
        Get
            Return _ChangingIpAddress
        End Get
    End Property

    Public ReadOnly Property FirmwareManagerPanel() As FirmwareManagerPanel
        Get
            Return _FirmwareManagerPanel
        End Get
    End Property

    Public ReadOnly Property ManagingAntiTheft() As Boolean
        Get
            Return _AntiTheftManagerOpened
        End Get
    End Property

#End Region

    ''' <summary>
    ''' The designer controls are built first, and the parent frame's _ChildManager is then pointed
    ''' at this window until FormClosing clears it.
    ''' </summary>
    Public Sub New(ByVal ownerForm As frmMain, ByVal parentFrame As GraphicMainframe, ByVal isReadOnly As Boolean)
        Me.InitializeComponent()
        Me.MainForm = ownerForm
        _ParentMainframe = parentFrame
        _ReadOnly = isReadOnly

        parentFrame._ChildManager = Me
        ' A frame opened from the command line lies on no map: its control gets its handle here, so its workers' setters reach this thread.
        If Not parentFrame.IsHandleCreated Then parentFrame.Handle.ToInt64()
        ToolStrip2.Visible = False
        With TabControl
            ' Once the second tool strip is hidden, the tab area grows upward by 25 pixels into
            ' its space. frmManager_Load later sets TabControl.Top to ToolStrip1.Bottom.
            .Top -= 25
            .Height += 25
        End With

        'create new empty slot panel
        Dim empty As New SlotPanel(Me, MyClasses.Mainframe.Board.BoardLocation.Empty)
        ' The placeholder is one pixel square and is never docked; it only fills tab 0 so that
        ' entry 0 of _SlotPanels is set.
        empty.Size = New Size(1, 1)
        TabControl.Items(0).Controls.Add(empty)
        _SlotPanels(0) = empty
        TabControl.CloseButtonEnabled = False

        Dim w As Int32 = My.Computer.Screen.WorkingArea.Width
        Dim h As Int32 = My.Computer.Screen.WorkingArea.Height
        ' Scaling happens only when the working area exceeds both limits. For 1920 x 1040, the
        ' height becomes 728, and since 1920/1040 is about 1.85 the width becomes 1092. For 1280 x
        ' 1024, the height is 717, and the ratio of 1.25 gives a width of 1004 (717 x 1.4,
        ' rounded).
        If h > 738 AndAlso w > 1024 Then 'lower limit of resolution (do not scale under 1024x738)
            Me.Height = h * 0.7
            If w / h > 1.4 Then
                Me.Width = Me.Height * 1.5
            Else
                Me.Width = Me.Height * 1.4
            End If
        End If

        ' Signal routing is hidden for a main board whose name contains CTR/5B. It is also hidden
        ' for one containing CTR/5C unless its trimmed Ctrlr Mode value equals 2. With no board
        ' name, the button keeps its designer visibility.
        If Not String.IsNullOrEmpty(parentFrame.AssociatedFrame.MainBoard.BoardName) Then
            tsbSignalRouting.Visible = Not parentFrame.AssociatedFrame.MainBoard.BoardName.Contains("CTR/5B") AndAlso (Not parentFrame.AssociatedFrame.MainBoard.BoardName.Contains("CTR/5C") OrElse parentFrame.AssociatedFrame.MainBoard.Variables("Ctrlr Mode").CurrentValue.Trim = "2")
        End If

    End Sub

    ''' <summary>
    ''' Hides Form.Show and returns whether the manager opened. _Connecting stays True for the whole
    ''' call and is reset on every exit path.
    ''' </summary>
    Public Function Show() As Boolean
        _Connecting = True
        ' EMP frames lose the slot clearing, SMS, PPP and firmware tools, and the MIB compiler
        ' button is relabelled.
        If _ParentMainframe.AssociatedFrame.UseEmp Then
            tsbSlotClearingTool.Visible = False
            tsbMIBCompiler.Text = "SNMP"
            tsbSMSConfig.Visible = False
            tsbPPPConfig.Visible = False
            tsbFirmwareManager.Visible = False
        End If

        ' When Connect fails, the form is never shown and the caller gets False.
        If Not Connect() Then
            _Connecting = False
            Return False
        End If
        For Each panel As SlotPanel In _SlotPanels
            If panel IsNot Nothing Then
                panel.ReadOnly = _ReadOnly
            End If
        Next

        Dim localNetworkComputer As MyClasses.NetworkInformation = MyClasses.NetworkInformation.LocalComputer
        ' AndAlso binds tighter than OrElse, so the debug button appears on either of two separate
        ' grounds: a logged-in root user, or a machine joined to the named domain.
        If Common.LoggedUser IsNot Nothing AndAlso Common.LoggedUser.Username = "root" OrElse localNetworkComputer.Status = MyClasses.NetworkInformation.JoinStatus.Domain AndAlso localNetworkComputer.DomainName = "SYREMEXTEL" Then
            SetToolStripButtonVisible(tsbDebugMode, True)
            SetToolStripSeparatorVisible(ToolStripSeparator3, True)
        End If

        SetToolStripButtonEnable(tsbRestore, Not _ReadOnly)
        SetToolStripButtonEnable(tsbUpdate, Not _ReadOnly)
        SetToolStripMenuItemEnable(tsmiEraseLog, Not _ReadOnly)
        SetToolStripButtonEnable(tsbReboot, Not _ReadOnly)
        SetToolStripButtonEnable(tsbKeyLicenseManager, Not _ReadOnly)

        Dim statusDialog As New dlgStatus
        ' Centres the dialog on the form. With Left 100, Width 800 and a dialog 300 wide, Left
        ' becomes 100 + 250 = 350.
        statusDialog.Left = Me.Left + (Me.Width - statusDialog.Width) / 2
        statusDialog.Top = Me.Top + (Me.Height - statusDialog.Height) / 2
        statusDialog.Message_FirstLine = "Loading manager ..."
        statusDialog.pct.Image = My.Resources.wait
        statusDialog.pBar.Visible = False
        statusDialog.pct.Visible = True
        ShowModal(statusDialog, Me)
        Application.DoEvents()
        ' DoEvents lets pending messages run, which can include a close of this form. A disposed
        ' form therefore closes the dialog and ends the call with False.
        If Me.IsDisposed Then
            CloseForm(statusDialog)
            _Connecting = False
            Return False
        End If

        SetText(lblUsername, "     " & Username)
        ' Places the label's right edge 70 pixels inside the form's width.
        SetLeft(lblUsername, Me.Width - lblUsername.Width - 70)
        MyBase.Show()
        Application.DoEvents()
        SetVisible(Me, True)
        ' The status dialog is closed only after the base Show and SetVisible have run.
        CloseForm(statusDialog)
        Application.DoEvents()
        _Connecting = False
        Return True
    End Function

    ''' <summary>
    ''' Disables both tool strips and the tab control together; EnableMenu re-enables the same
    ''' three.
    ''' </summary>
    Public Sub DisableMenu()
        SetEnable(ToolStrip1, False)
        SetEnable(ToolStrip2, False)
        SetEnable(TabControl, False)
    End Sub

    Public Sub EnableMenu()
        SetEnable(ToolStrip1, True)
        SetEnable(ToolStrip2, True)
        SetEnable(TabControl, True)
    End Sub

    ''' <summary>
    ''' Searches the tabs in order, comparing each Tag with the slot number through late-bound
    ''' equality. Returns -1 when no tab matches.
    ''' </summary>
    Private Function GetTabIndexFromSlot(ByVal Slot As Integer) As Integer
        For i As Integer = 0 To TabControl.Items.Count - 1
            If TabControl.Items(i).Tag = Slot Then
                Return i
            End If
        Next
        Return -1
    End Function

    Private Function GetTabIndexFromBoardLocation(ByVal Location As MyClasses.Mainframe.Board.BoardLocation) As Integer
        ' Tab 0 is reserved for the empty location, so the search starts at 1; -1 means no tab
        ' holds the location.
        If Location = MyClasses.Mainframe.Board.BoardLocation.Empty Then Return 0
        For i As Integer = 1 To TabControl.Items.Count - 1
            If TabControl.Items(i).Tag = Location Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Uses the same search as GetTabIndexFromBoardLocation but returns the page itself, or Nothing
    ''' when no tab matches.
    ''' </summary>
    Public Function GetTabFromBoardLocation(ByVal Location As MyClasses.Mainframe.Board.BoardLocation) As MyControls.MyTabControl.MyTabPage
        If Location = MyClasses.Mainframe.Board.BoardLocation.Empty Then Return TabControl.Items(0)
        For i As Integer = 1 To TabControl.Items.Count - 1
            If TabControl.Items(i).Tag = Location Then
                Return TabControl.Items(i)
            End If
        Next
        Return Nothing
    End Function

    Public Function GetBoardLocationFromTab(ByVal Tab As MyControls.MyTabControl.MyTabPage) As MyClasses.Mainframe.Board.BoardLocation
        ' Each tab's Tag holds its board location, so the stored value is returned as it is.
        Return Tab.Tag
    End Function

    ''' <summary>
    ''' Remote menu acquisition pauses and lblAcq is shown for the length of the download. A failed
    ''' download is reported in a message box, and since the exception is caught, acquisition always
    ''' restarts.
    ''' </summary>
    Public Sub DownloadTextFile(ByVal boardLocation As MyClasses.Mainframe.Board.BoardLocation)
        StopRemoteMenuAcquisition()
        lblAcq.Visible = True
        Application.DoEvents()

        Try
            _ParentMainframe.AssociatedFrame.GetBoard(boardLocation).DownloadTextFile()
        Catch ex As Exception
            MyControls.CMessageBox.Show("Text file download failed." & vbCrLf & ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        lblAcq.Visible = False
        Application.DoEvents()
        StartRemoteMenuAcquisition()
    End Sub

#Region " Events "

    Private Sub frmManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Replaces the 25-pixel shift made in the constructor by placing the tab area directly
        ' under ToolStrip1.
        TabControl.Top = ToolStrip1.Bottom
    End Sub

    Private Sub frmManager_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Layout uses tab 0's geometry, since that page is created in the constructor. The
        ' username label ends 5 pixels inside the bottom panel.
        pnlBottom.Left = TabControl.Items(0).Left
        pnlBottom.Width = TabControl.Items(0).Width - 12
        lblUsername.Left = pnlBottom.Width - 5 - lblUsername.Width
        ' Acquisition starts only once the form has been shown, not inside Show.
        Timer1.Start()
        StartRemoteMenuAcquisition()
    End Sub

    Private Sub frmManager_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' Wheel zoom applies only while the log view is selected. A positive delta zooms in; zero
        ' or a negative delta zooms out.
        If tsbLog.Checked Then
            If e.Delta > 0 Then
                _LogPanel._Viewer.ZoomIn()
            Else
                _LogPanel._Viewer.ZoomOut()
            End If
        End If
    End Sub

    Private Sub frmManager_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        ' Acquisition pauses during a drag-resize, and bResizing keeps frmManager_SizeChanged from
        ' restarting it before ResizeEnd.
        StopRemoteMenuAcquisition()
        bResizing = True
        lblFormSize.Text = Me.Width & " x " & Me.Height
        lblFormSize.Visible = True
    End Sub

    Private Sub frmManager_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        lblFormSize.Text = Me.Width & " x " & Me.Height
    End Sub

    Private Sub frmManager_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        bResizing = False
        If created Then
            ' Acquisition restarts only when the control panel view is active, the window is not
            ' minimized, and the parent mainframe is not backing up, restoring or updating.
            If Not WindowState = FormWindowState.Minimized AndAlso tsbControlPanel.Checked AndAlso Not _ParentMainframe.BackingUp AndAlso Not _ParentMainframe.Restoring AndAlso Not _ParentMainframe.Updating Then
                StartRemoteMenuAcquisition()
            End If
            lblFormSize.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Handles size changes that do not come from dragging, such as maximize, restore or minimize,
    ''' which raise no ResizeBegin or ResizeEnd.
    ''' </summary>
    Private Sub frmManager_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If created Then
            If Not Me.WindowState = FormWindowState.Minimized Then
                ' Minimized is never stored here, so the property reports the state to return to.
                _NoMinimazedWindowState = Me.WindowState
            End If
            If Not bResizing Then
                If Not WindowState = FormWindowState.Minimized AndAlso tsbControlPanel.Checked AndAlso Not _ParentMainframe.BackingUp AndAlso Not _ParentMainframe.Restoring AndAlso Not _ParentMainframe.Updating Then
                    StartRemoteMenuAcquisition()
                Else
                    ' Minimizing, leaving the control panel view, or a busy parent stops
                    ' acquisition.
                    StopRemoteMenuAcquisition()
                End If
            End If
        End If
    End Sub

    Private Sub frmManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Acquisition and any running log download stop before the FTP and Telnet sessions are
        ' closed.
        ClosingForm = True
        StopRemoteMenuAcquisition()
        If _LogPanel IsNot Nothing AndAlso _LogPanel.Downloading Then
            _LogPanel.CancelDownload()
        End If
        For Each panel As SlotPanel In _SlotPanels
            ' Only HCT4 graphic panels receive the ClosingParent notice.
            If panel IsNot Nothing AndAlso panel.GraphicPanel IsNot Nothing AndAlso TypeOf panel.GraphicPanel Is HCT4Panel Then
                CType(panel.GraphicPanel, HCT4Panel).ClosingParent()
            End If
        Next

        If _ParentMainframe.AssociatedFrame IsNot Nothing AndAlso _ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.IsConnected Then
            ' Disconnect errors are swallowed so that closing goes on.
            Try
                _ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Disconnect()
            Catch ex As Exception
            End Try
        End If

        If _ParentMainframe.AssociatedFrame IsNot Nothing AndAlso _ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
            Try
                _ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
            Catch ex As Exception
            End Try
        End If

        ' Undoes the link set in the constructor.
        ParentMainframe._ChildManager = Nothing
    End Sub

    ''' <summary>
    ''' A Yes to any pending-change prompt presses that panel's apply or save button and returns
    ''' without switching, so the user must click again to change view. A No moves on, and the
    ''' switch then destroys or hides that panel together with its edits.
    ''' </summary>
    Private Sub tsbControlPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbControlPanel.Click
        If created Then
            If _SignalRoutingPanel IsNot Nothing AndAlso _SignalRoutingPanel.MatrixChanged AndAlso MyControls.CMessageBox.Show("Signal routing changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _SignalRoutingPanel.tsbUpload.PerformClick()
                Exit Sub
            End If
            If _NotesPanel IsNot Nothing AndAlso _NotesPanel.NotesNotSaved AndAlso MyControls.CMessageBox.Show("Notes not saved." & vbCrLf & "Save now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _NotesPanel.tsbSave.PerformClick()
                Exit Sub
            End If
            If _ConditionBuilderPanel IsNot Nothing AndAlso _ConditionBuilderPanel.ConditionsChanged AndAlso MyControls.CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _ConditionBuilderPanel.btnApply.PerformClick()
                Exit Sub
            End If
            If _MIBCompilerPanel IsNot Nothing AndAlso _MIBCompilerPanel.MibChanged AndAlso MyControls.CMessageBox.Show("MIB changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _MIBCompilerPanel.btnApply.PerformClick()
                Exit Sub
            End If
            If _SMSConfigPanel IsNot Nothing AndAlso _SMSConfigPanel.ConfigChanged AndAlso MyControls.CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _SMSConfigPanel.btnApply.PerformClick()
                Exit Sub
            End If
            ' Runs before the checked test, even when the control panel is already shown.
            SavePanelChecked()
            ' Clicking the view that is already active only re-enables Capture all views.
            If Not tsbControlPanel.Checked Then
                SetButttonPanelChecked(tsbControlPanel)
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
                DestroyUsersManagementPanel()
                ' A fresh SlotPanel is built for the selected tab on every switch, because leaving
                ' this view destroys it.
                Dim boardLocation As MyClasses.Mainframe.Board.BoardLocation = GetBoardLocationFromTab(TabControl.SelectedItem)
                Dim panel As New SlotPanel(Me, boardLocation)
                AddHandler panel.SlotLabelChanged, AddressOf SlotPanel_SlotLabelChanged
                AddHandler panel.EmptySlotCleared, AddressOf SlotPanel_EmptySlotCleared
                panel.ReadOnly = _ReadOnly
                panel.Size = TabControl.SelectedItem.Size
                panel.Dock = DockStyle.Fill
                TabControl.SelectedItem.Controls.Add(panel)
                ' The panel is stored at its tab's index, so later lookups by tab position find
                ' it.
                Dim index As Int32 = GetTabIndexFromBoardLocation(boardLocation)
                _SlotPanels(index) = panel
                _SlotPanels(index).Selected = True
                _SlotPanels(index).Connect(True)
                ' RemoteMenuPanel is read only after Connect and may still be Nothing.
                If _SlotPanels(index).RemoteMenuPanel IsNot Nothing Then
                    _SlotPanels(index).RemoteMenuPanel.DebugMode = DebugMode
                End If
                _SlotPanels(index).ShowPanels()
                lblMemoryState.Visible = False
                vbarMemoryState.Visible = False
                StartRemoteMenuAcquisition()
                TabControl.Visible = True
            End If
            tsmiCaptureAllViews.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The same prompt sequence as the other switches, but without the signal routing check, since
    ''' this is the signal routing view itself.
    ''' </summary>
    Private Sub tsbSignalRouting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSignalRouting.Click
        If created Then
            If _ConditionBuilderPanel IsNot Nothing AndAlso _ConditionBuilderPanel.ConditionsChanged AndAlso MyControls.CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _ConditionBuilderPanel.btnApply.PerformClick()
                Exit Sub
            End If
            If _NotesPanel IsNot Nothing AndAlso _NotesPanel.NotesNotSaved AndAlso MyControls.CMessageBox.Show("Notes not saved." & vbCrLf & "Save now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _NotesPanel.tsbSave.PerformClick()
                Exit Sub
            End If
            If _MIBCompilerPanel IsNot Nothing AndAlso _MIBCompilerPanel.MibChanged AndAlso MyControls.CMessageBox.Show("MIB changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _MIBCompilerPanel.btnApply.PerformClick()
                Exit Sub
            End If
            If _SMSConfigPanel IsNot Nothing AndAlso _SMSConfigPanel.ConfigChanged AndAlso MyControls.CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _SMSConfigPanel.btnApply.PerformClick()
                Exit Sub
            End If
            SavePanelChecked()
            If Not tsbSignalRouting.Checked Then
                SetButttonPanelChecked(tsbSignalRouting)
                ' Acquisition stops before the tab area is hidden and the selected slot panel is
                ' destroyed.
                StopRemoteMenuAcquisition()
                TabControl.Visible = False
                lblMemoryState.Visible = False
                vbarMemoryState.Visible = False
                DestroySlotPanel(TabControl.SelectedIndex)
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
                DestroyUsersManagementPanel()
                ShowSignalRoutingPanel()
            End If
            ' Capture all views is available only in the control panel view.
            tsmiCaptureAllViews.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Also bound to the View Log menu item, so both run the same switch.
    ''' </summary>
    Private Sub tsbLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLog.Click, tsmiViewLog.Click
        If created Then
            If _SignalRoutingPanel IsNot Nothing AndAlso _SignalRoutingPanel.MatrixChanged AndAlso MyControls.CMessageBox.Show("Signal routing changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _SignalRoutingPanel.tsbUpload.PerformClick()
                Exit Sub
            End If
            If _NotesPanel IsNot Nothing AndAlso _NotesPanel.NotesNotSaved AndAlso MyControls.CMessageBox.Show("Notes not saved." & vbCrLf & "Save now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _NotesPanel.tsbSave.PerformClick()
                Exit Sub
            End If
            If _ConditionBuilderPanel IsNot Nothing AndAlso _ConditionBuilderPanel.ConditionsChanged AndAlso MyControls.CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _ConditionBuilderPanel.btnApply.PerformClick()
                Exit Sub
            End If
            If _MIBCompilerPanel IsNot Nothing AndAlso _MIBCompilerPanel.MibChanged AndAlso MyControls.CMessageBox.Show("MIB changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _MIBCompilerPanel.btnApply.PerformClick()
                Exit Sub
            End If
            If _SMSConfigPanel IsNot Nothing AndAlso _SMSConfigPanel.ConfigChanged AndAlso MyControls.CMessageBox.Show("Configuration changed." & vbCrLf & "Apply changes now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                _SMSConfigPanel.btnApply.PerformClick()
                Exit Sub
            End If
            SavePanelChecked()
            If Not tsbLog.Checked Then
                SetButttonPanelChecked(tsbLog)
                ' Unlike the signal routing switch, this one leaves the memory-state indicators as
                ' they are.
                StopRemoteMenuAcquisition()
                TabControl.Visible = False
                DestroySlotPanel(TabControl.SelectedIndex)
                DestroyMatrixManagerPanel()
                HideSlotClearingToolPanel()
                HideNotesPanel()
                HideShellTerminalPanel()
                DestroyConditionBuilderPanel()
                DestroyMibCompilerPanel()
                DestroySmsConfigPanel()
                DestroyPPPConfigPanel()
                DestroyNTPServerPanel()
                DestroyFirmwareManagerPanel()
                DestroyUsersManagementPanel()
                ShowLogPanel()
            End If
            tsmiCaptureAllViews.Enabled = False
        End If
    End Sub

#End Region

End Class
