Partial Class frmManager
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManager))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblAcq = New System.Windows.Forms.Label()
        Me.lblFtpControlPort = New System.Windows.Forms.Label()
        Me.lblFtpDataPort = New System.Windows.Forms.Label()
        Me.lblSnmpPort = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbControlPanel = New System.Windows.Forms.ToolStripButton()
        Me.tsbSignalRouting = New System.Windows.Forms.ToolStripButton()
        Me.tsbLog = New System.Windows.Forms.ToolStripButton()
        Me.tsbSlotClearingTool = New System.Windows.Forms.ToolStripButton()
        Me.tsbNotes = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbShowAdvancedTools = New System.Windows.Forms.ToolStripButton()
        Me.tsbAntiTheftManager = New System.Windows.Forms.ToolStripButton()
        Me.tsbKeyLicenseManager = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbReboot = New System.Windows.Forms.ToolStripButton()
        Me.tssbCaptureView = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsmiCaptureView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCaptureAllViews = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsspAlarms = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsmiViewLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEraseLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbUpdate = New System.Windows.Forms.ToolStripButton()
        Me.tsbRestore = New System.Windows.Forms.ToolStripButton()
        Me.tsbBackup = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDebugMode = New System.Windows.Forms.ToolStripButton()
        Me.vbarMemoryState = New System.Windows.Forms.ProgressBar()
        Me.lblMemoryState = New System.Windows.Forms.Label()
        Me.sfdBackup = New System.Windows.Forms.SaveFileDialog()
        Me.ofdRestore = New System.Windows.Forms.OpenFileDialog()
        Me.ofdUpdate = New System.Windows.Forms.OpenFileDialog()
        Me.tmrMenu = New System.Windows.Forms.Timer(Me.components)
        Me.lblIpAddress = New System.Windows.Forms.Label()
        Me.TabStripButton1 = New MyControls.TabStripButton()
        Me.TabStripButton2 = New MyControls.TabStripButton()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tsbConditionBuilder = New System.Windows.Forms.ToolStripButton()
        Me.tsbMIBCompiler = New System.Windows.Forms.ToolStripButton()
        Me.tsbSMSConfig = New System.Windows.Forms.ToolStripButton()
        Me.tsbPPPConfig = New System.Windows.Forms.ToolStripButton()
        Me.tsbNTPServerSetup = New System.Windows.Forms.ToolStripButton()
        Me.tsbFirmwareManager = New System.Windows.Forms.ToolStripButton()
        Me.tsbUsersManagement = New System.Windows.Forms.ToolStripButton()
        Me.tsbShellTerminal = New System.Windows.Forms.ToolStripButton()
        Me.bgwDownloadTextFile = New System.ComponentModel.BackgroundWorker()
        Me.TabControl = New MyControls.MyTabControl()
        Me.FaTabStripItem1 = New MyControls.MyTabControl.MyTabPage()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.lblFormSize = New System.Windows.Forms.Label()
        Me.bgwConnect = New System.ComponentModel.BackgroundWorker()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "black.png")
        Me.ImageList1.Images.SetKeyName(1, "green.png")
        Me.ImageList1.Images.SetKeyName(2, "red.png")
        '
        'lblAcq
        '
        Me.lblAcq.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblAcq.AutoSize = True
        Me.lblAcq.ForeColor = System.Drawing.Color.White
        Me.lblAcq.Location = New System.Drawing.Point(453, 6)
        Me.lblAcq.Name = "lblAcq"
        Me.lblAcq.Size = New System.Drawing.Size(51, 13)
        Me.lblAcq.TabIndex = 77
        Me.lblAcq.Text = "Acquiring"
        Me.lblAcq.Visible = False
        '
        'lblFtpControlPort
        '
        Me.lblFtpControlPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFtpControlPort.ForeColor = System.Drawing.Color.White
        Me.lblFtpControlPort.Location = New System.Drawing.Point(175, 6)
        Me.lblFtpControlPort.Name = "lblFtpControlPort"
        Me.lblFtpControlPort.Size = New System.Drawing.Size(64, 13)
        Me.lblFtpControlPort.TabIndex = 82
        Me.lblFtpControlPort.Text = "FTP: 00000"
        Me.lblFtpControlPort.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFtpDataPort
        '
        Me.lblFtpDataPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFtpDataPort.ForeColor = System.Drawing.Color.White
        Me.lblFtpDataPort.Location = New System.Drawing.Point(94, 6)
        Me.lblFtpDataPort.Name = "lblFtpDataPort"
        Me.lblFtpDataPort.Size = New System.Drawing.Size(75, 13)
        Me.lblFtpDataPort.TabIndex = 81
        Me.lblFtpDataPort.Text = "FTP D: 00000"
        Me.lblFtpDataPort.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSnmpPort
        '
        Me.lblSnmpPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSnmpPort.ForeColor = System.Drawing.Color.White
        Me.lblSnmpPort.Location = New System.Drawing.Point(245, 6)
        Me.lblSnmpPort.Name = "lblSnmpPort"
        Me.lblSnmpPort.Size = New System.Drawing.Size(74, 13)
        Me.lblSnmpPort.TabIndex = 80
        Me.lblSnmpPort.Text = "SNMP: 00000"
        Me.lblSnmpPort.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Silver
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbControlPanel, Me.tsbSignalRouting, Me.tsbLog, Me.tsbSlotClearingTool, Me.tsbNotes, Me.ToolStripSeparator1, Me.tsbShowAdvancedTools, Me.tsbAntiTheftManager, Me.tsbKeyLicenseManager, Me.ToolStripSeparator2, Me.tsbReboot, Me.tssbCaptureView, Me.ToolStripSeparator4, Me.tsspAlarms, Me.tsbUpdate, Me.tsbRestore, Me.tsbBackup, Me.ToolStripSeparator3, Me.tsbDebugMode})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 25)
        Me.ToolStrip1.TabIndex = 83
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbControlPanel
        '
        Me.tsbControlPanel.Checked = True
        Me.tsbControlPanel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbControlPanel.Image = CType(resources.GetObject("tsbControlPanel.Image"), System.Drawing.Image)
        Me.tsbControlPanel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbControlPanel.Name = "tsbControlPanel"
        Me.tsbControlPanel.Size = New System.Drawing.Size(99, 22)
        Me.tsbControlPanel.Text = "Control Panel"
        '
        'tsbSignalRouting
        '
        Me.tsbSignalRouting.Image = CType(resources.GetObject("tsbSignalRouting.Image"), System.Drawing.Image)
        Me.tsbSignalRouting.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSignalRouting.Name = "tsbSignalRouting"
        Me.tsbSignalRouting.Size = New System.Drawing.Size(101, 22)
        Me.tsbSignalRouting.Text = "Signal routing"
        '
        'tsbLog
        '
        Me.tsbLog.Image = CType(resources.GetObject("tsbLog.Image"), System.Drawing.Image)
        Me.tsbLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLog.Name = "tsbLog"
        Me.tsbLog.Size = New System.Drawing.Size(82, 22)
        Me.tsbLog.Text = "Alarm Log"
        Me.tsbLog.ToolTipText = "View alarm history"
        '
        'tsbSlotClearingTool
        '
        Me.tsbSlotClearingTool.Image = My.Resources.Resources.clear_c
        Me.tsbSlotClearingTool.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSlotClearingTool.Name = "tsbSlotClearingTool"
        Me.tsbSlotClearingTool.Size = New System.Drawing.Size(121, 22)
        Me.tsbSlotClearingTool.Text = "Slot Clearing Tool"
        '
        'tsbNotes
        '
        Me.tsbNotes.Image = My.Resources.Resources.notes
        Me.tsbNotes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNotes.Name = "tsbNotes"
        Me.tsbNotes.Size = New System.Drawing.Size(58, 22)
        Me.tsbNotes.Text = "Notes"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbShowAdvancedTools
        '
        Me.tsbShowAdvancedTools.Image = My.Resources.Resources.GearPlus
        Me.tsbShowAdvancedTools.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbShowAdvancedTools.Name = "tsbShowAdvancedTools"
        Me.tsbShowAdvancedTools.Size = New System.Drawing.Size(80, 22)
        Me.tsbShowAdvancedTools.Text = "Advanced"
        Me.tsbShowAdvancedTools.ToolTipText = "Shows advanced tools"
        '
        'tsbAntiTheftManager
        '
        Me.tsbAntiTheftManager.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbAntiTheftManager.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAntiTheftManager.Image = My.Resources.Resources.anti_theft
        Me.tsbAntiTheftManager.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAntiTheftManager.Name = "tsbAntiTheftManager"
        Me.tsbAntiTheftManager.Size = New System.Drawing.Size(23, 22)
        Me.tsbAntiTheftManager.Text = "ToolStripButton1"
        Me.tsbAntiTheftManager.ToolTipText = "Anti Theft Manager"
        Me.tsbAntiTheftManager.Visible = False
        '
        'tsbKeyLicenseManager
        '
        Me.tsbKeyLicenseManager.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbKeyLicenseManager.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbKeyLicenseManager.Image = CType(resources.GetObject("tsbKeyLicenseManager.Image"), System.Drawing.Image)
        Me.tsbKeyLicenseManager.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbKeyLicenseManager.Name = "tsbKeyLicenseManager"
        Me.tsbKeyLicenseManager.Size = New System.Drawing.Size(23, 22)
        Me.tsbKeyLicenseManager.Text = "ToolStripButton1"
        Me.tsbKeyLicenseManager.ToolTipText = "Key License Manager"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbReboot
        '
        Me.tsbReboot.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbReboot.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbReboot.Image = CType(resources.GetObject("tsbReboot.Image"), System.Drawing.Image)
        Me.tsbReboot.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReboot.Name = "tsbReboot"
        Me.tsbReboot.Size = New System.Drawing.Size(23, 22)
        Me.tsbReboot.Text = "ToolStripButton1"
        Me.tsbReboot.ToolTipText = "Reboot"
        '
        'tssbCaptureView
        '
        Me.tssbCaptureView.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tssbCaptureView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tssbCaptureView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCaptureView, Me.tsmiCaptureAllViews})
        Me.tssbCaptureView.Image = My.Resources.Resources.camera_icon_3
        Me.tssbCaptureView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssbCaptureView.Name = "tssbCaptureView"
        Me.tssbCaptureView.Size = New System.Drawing.Size(32, 22)
        Me.tssbCaptureView.Text = "Capture current view"
        '
        'tsmiCaptureView
        '
        Me.tsmiCaptureView.Image = My.Resources.Resources.camera_icon_3
        Me.tsmiCaptureView.Name = "tsmiCaptureView"
        Me.tsmiCaptureView.Size = New System.Drawing.Size(238, 22)
        Me.tsmiCaptureView.Text = "Capture current view"
        '
        'tsmiCaptureAllViews
        '
        Me.tsmiCaptureAllViews.Image = My.Resources.Resources.double_camera
        Me.tsmiCaptureAllViews.Name = "tsmiCaptureAllViews"
        Me.tsmiCaptureAllViews.Size = New System.Drawing.Size(238, 22)
        Me.tsmiCaptureAllViews.Text = "Capture all Control Panel views"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsspAlarms
        '
        Me.tsspAlarms.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsspAlarms.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsspAlarms.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiViewLog, Me.tsmiEraseLog})
        Me.tsspAlarms.Image = CType(resources.GetObject("tsspAlarms.Image"), System.Drawing.Image)
        Me.tsspAlarms.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsspAlarms.Name = "tsspAlarms"
        Me.tsspAlarms.Size = New System.Drawing.Size(32, 22)
        Me.tsspAlarms.Text = "ToolStripSplitButton1"
        Me.tsspAlarms.ToolTipText = "Alarms"
        '
        'tsmiViewLog
        '
        Me.tsmiViewLog.Name = "tsmiViewLog"
        Me.tsmiViewLog.Size = New System.Drawing.Size(124, 22)
        Me.tsmiViewLog.Text = "View Log"
        Me.tsmiViewLog.ToolTipText = "View alarms log"
        '
        'tsmiEraseLog
        '
        Me.tsmiEraseLog.Image = CType(resources.GetObject("tsmiEraseLog.Image"), System.Drawing.Image)
        Me.tsmiEraseLog.Name = "tsmiEraseLog"
        Me.tsmiEraseLog.Size = New System.Drawing.Size(124, 22)
        Me.tsmiEraseLog.Text = "Clear Log"
        Me.tsmiEraseLog.ToolTipText = "Erase alarms log"
        '
        'tsbUpdate
        '
        Me.tsbUpdate.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUpdate.Image = CType(resources.GetObject("tsbUpdate.Image"), System.Drawing.Image)
        Me.tsbUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUpdate.Name = "tsbUpdate"
        Me.tsbUpdate.Size = New System.Drawing.Size(23, 22)
        Me.tsbUpdate.Text = "ToolStripButton1"
        Me.tsbUpdate.ToolTipText = "Update the mainframe unit"
        '
        'tsbRestore
        '
        Me.tsbRestore.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbRestore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRestore.Image = CType(resources.GetObject("tsbRestore.Image"), System.Drawing.Image)
        Me.tsbRestore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRestore.Name = "tsbRestore"
        Me.tsbRestore.Size = New System.Drawing.Size(23, 22)
        Me.tsbRestore.Text = "ToolStripButton1"
        Me.tsbRestore.ToolTipText = "Restore the mainframe unit to a previous saved configuration"
        '
        'tsbBackup
        '
        Me.tsbBackup.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbBackup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBackup.Image = CType(resources.GetObject("tsbBackup.Image"), System.Drawing.Image)
        Me.tsbBackup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBackup.Name = "tsbBackup"
        Me.tsbBackup.Size = New System.Drawing.Size(23, 22)
        Me.tsbBackup.Text = "ToolStripButton1"
        Me.tsbBackup.ToolTipText = "Make a backup of the current mainframe unit configuration"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator3.Visible = False
        '
        'tsbDebugMode
        '
        Me.tsbDebugMode.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbDebugMode.CheckOnClick = True
        Me.tsbDebugMode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDebugMode.Image = My.Resources.Resources.debug
        Me.tsbDebugMode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDebugMode.Name = "tsbDebugMode"
        Me.tsbDebugMode.Size = New System.Drawing.Size(23, 22)
        Me.tsbDebugMode.Text = "ToolStripButton1"
        Me.tsbDebugMode.ToolTipText = "Debug Mode"
        Me.tsbDebugMode.Visible = False
        '
        'vbarMemoryState
        '
        Me.vbarMemoryState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.vbarMemoryState.Location = New System.Drawing.Point(470, 6)
        Me.vbarMemoryState.Name = "vbarMemoryState"
        Me.vbarMemoryState.Size = New System.Drawing.Size(100, 13)
        Me.vbarMemoryState.TabIndex = 85
        Me.vbarMemoryState.Visible = False
        '
        'lblMemoryState
        '
        Me.lblMemoryState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMemoryState.AutoSize = True
        Me.lblMemoryState.ForeColor = System.Drawing.Color.White
        Me.lblMemoryState.Location = New System.Drawing.Point(394, 6)
        Me.lblMemoryState.Name = "lblMemoryState"
        Me.lblMemoryState.Size = New System.Drawing.Size(72, 13)
        Me.lblMemoryState.TabIndex = 84
        Me.lblMemoryState.Text = "Memory State"
        Me.lblMemoryState.Visible = False
        '
        'sfdBackup
        '
        Me.sfdBackup.Filter = "Syremex Backup Files (*.ebf)|*.ebf"
        '
        'ofdRestore
        '
        Me.ofdRestore.Filter = "Syremex Backup Files (*.ebf)|*.ebf|All files|*.*"
        '
        'ofdUpdate
        '
        Me.ofdUpdate.Filter = "Update Files|*.ugf;*.ug2"
        Me.ofdUpdate.Title = "Select update file ..."
        '
        'tmrMenu
        '
        Me.tmrMenu.Interval = 1000
        '
        'lblIpAddress
        '
        Me.lblIpAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIpAddress.AutoSize = True
        Me.lblIpAddress.ForeColor = System.Drawing.Color.White
        Me.lblIpAddress.Location = New System.Drawing.Point(0, 6)
        Me.lblIpAddress.Name = "lblIpAddress"
        Me.lblIpAddress.Size = New System.Drawing.Size(88, 13)
        Me.lblIpAddress.TabIndex = 86
        Me.lblIpAddress.Text = "000.000.000.000"
        '
        'TabStripButton1
        '
        Me.TabStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TabStripButton1.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.TabStripButton1.Image = CType(resources.GetObject("TabStripButton1.Image"), System.Drawing.Image)
        Me.TabStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TabStripButton1.IsSelected = False
        Me.TabStripButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabStripButton1.Name = "TabStripButton1"
        Me.TabStripButton1.Padding = New System.Windows.Forms.Padding(0)
        Me.TabStripButton1.SelectedFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TabStripButton1.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.TabStripButton1.Size = New System.Drawing.Size(23, 23)
        Me.TabStripButton1.Text = "TabStripButton1"
        '
        'TabStripButton2
        '
        Me.TabStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TabStripButton2.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.TabStripButton2.Image = CType(resources.GetObject("TabStripButton2.Image"), System.Drawing.Image)
        Me.TabStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TabStripButton2.IsSelected = False
        Me.TabStripButton2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabStripButton2.Name = "TabStripButton2"
        Me.TabStripButton2.Padding = New System.Windows.Forms.Padding(0)
        Me.TabStripButton2.SelectedFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TabStripButton2.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.TabStripButton2.Size = New System.Drawing.Size(23, 23)
        Me.TabStripButton2.Text = "TabStripButton2"
        '
        'lblUsername
        '
        Me.lblUsername.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsername.AutoSize = True
        Me.lblUsername.ForeColor = System.Drawing.Color.White
        Me.lblUsername.Image = My.Resources.Resources.utente
        Me.lblUsername.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUsername.Location = New System.Drawing.Point(883, 6)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(68, 13)
        Me.lblUsername.TabIndex = 87
        Me.lblUsername.Text = "     username"
        Me.lblUsername.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.Silver
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbConditionBuilder, Me.tsbMIBCompiler, Me.tsbSMSConfig, Me.tsbPPPConfig, Me.tsbNTPServerSetup, Me.tsbFirmwareManager, Me.tsbUsersManagement, Me.tsbShellTerminal})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(1008, 25)
        Me.ToolStrip2.TabIndex = 88
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'tsbConditionBuilder
        '
        Me.tsbConditionBuilder.Image = My.Resources.Resources.condition
        Me.tsbConditionBuilder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbConditionBuilder.Name = "tsbConditionBuilder"
        Me.tsbConditionBuilder.Size = New System.Drawing.Size(120, 22)
        Me.tsbConditionBuilder.Text = "Condition Builder"
        '
        'tsbMIBCompiler
        '
        Me.tsbMIBCompiler.Image = My.Resources.Resources.MibCompiler
        Me.tsbMIBCompiler.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMIBCompiler.Name = "tsbMIBCompiler"
        Me.tsbMIBCompiler.Size = New System.Drawing.Size(100, 22)
        Me.tsbMIBCompiler.Text = "MIB Compiler"
        '
        'tsbSMSConfig
        '
        Me.tsbSMSConfig.Image = My.Resources.Resources.phone
        Me.tsbSMSConfig.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSMSConfig.Name = "tsbSMSConfig"
        Me.tsbSMSConfig.Size = New System.Drawing.Size(89, 22)
        Me.tsbSMSConfig.Text = "SMS Config"
        '
        'tsbPPPConfig
        '
        Me.tsbPPPConfig.Image = My.Resources.Resources.ppp
        Me.tsbPPPConfig.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPPPConfig.Name = "tsbPPPConfig"
        Me.tsbPPPConfig.Size = New System.Drawing.Size(87, 22)
        Me.tsbPPPConfig.Text = "PPP Config"
        '
        'tsbNTPServerSetup
        '
        Me.tsbNTPServerSetup.Image = My.Resources.Resources.ntp
        Me.tsbNTPServerSetup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNTPServerSetup.Name = "tsbNTPServerSetup"
        Me.tsbNTPServerSetup.Size = New System.Drawing.Size(118, 22)
        Me.tsbNTPServerSetup.Text = "NTP Server Setup"
        '
        'tsbFirmwareManager
        '
        Me.tsbFirmwareManager.Image = My.Resources.Resources.firmware
        Me.tsbFirmwareManager.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFirmwareManager.Name = "tsbFirmwareManager"
        Me.tsbFirmwareManager.Size = New System.Drawing.Size(126, 22)
        Me.tsbFirmwareManager.Text = "Firmware Manager"
        '
        'tsbUsersManagement
        '
        Me.tsbUsersManagement.Image = My.Resources.Resources.security
        Me.tsbUsersManagement.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUsersManagement.Name = "tsbUsersManagement"
        Me.tsbUsersManagement.Size = New System.Drawing.Size(124, 22)
        Me.tsbUsersManagement.Text = "User Management"
        '
        'tsbShellTerminal
        '
        Me.tsbShellTerminal.Image = My.Resources.Resources.terminal
        Me.tsbShellTerminal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbShellTerminal.Name = "tsbShellTerminal"
        Me.tsbShellTerminal.Size = New System.Drawing.Size(102, 22)
        Me.tsbShellTerminal.Text = "Shell Terminal"
        Me.tsbShellTerminal.Visible = True
        '
        'TabControl
        '
        Me.TabControl.Alignment = MyControls.MyTabControl.MyTabControlAlignment.Right
        Me.TabControl.AlwaysShowMenuGlyph = False
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.TabControl.BarColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabControl.BarColor2 = System.Drawing.Color.Khaki
        Me.TabControl.BarForeColor = System.Drawing.Color.WhiteSmoke
        Me.TabControl.BarSelectedForeColor = System.Drawing.Color.White
        Me.TabControl.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TabControl.CloseButtonBehavior = MyControls.MyTabControl.CloseButtonFunction.Minimize
        Me.TabControl.CloseButtonEnabled = True
        Me.TabControl.DrawBarBorder = False
        Me.TabControl.DrawPageBars = False
        Me.TabControl.DrawPageBorder = False
        Me.TabControl.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TabControl.ImageList = Me.ImageList1
        Me.TabControl.ImageSize = New System.Drawing.Size(10, 10)
        Me.TabControl.Items.AddRange(New MyControls.MyTabControl.MyTabPage() {Me.FaTabStripItem1})
        Me.TabControl.Location = New System.Drawing.Point(0, 50)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.SelectedItem = Me.FaTabStripItem1
        Me.TabControl.SelectedTabColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.TabControl.SelectedTabColor2 = System.Drawing.SystemColors.Window
        Me.TabControl.Size = New System.Drawing.Size(1008, 624)
        Me.TabControl.TabColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabControl.TabIndex = 1
        Me.TabControl.TabItemPadding = 5
        Me.TabControl.Text = "FaTabStrip1"
        '
        'FaTabStripItem1
        '
        Me.FaTabStripItem1.CanClose = False
        Me.FaTabStripItem1.ImageIndex = -1
        Me.FaTabStripItem1.IsDrawn = True
        Me.FaTabStripItem1.Name = "FaTabStripItem1"
        Me.FaTabStripItem1.Selected = True
        Me.FaTabStripItem1.Size = New System.Drawing.Size(968, 624)
        Me.FaTabStripItem1.TabIndex = 0
        Me.FaTabStripItem1.Title = "Main"
        '
        'pnlBottom
        '
        Me.pnlBottom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBottom.Controls.Add(Me.lblFormSize)
        Me.pnlBottom.Controls.Add(Me.lblIpAddress)
        Me.pnlBottom.Controls.Add(Me.lblMemoryState)
        Me.pnlBottom.Controls.Add(Me.lblSnmpPort)
        Me.pnlBottom.Controls.Add(Me.lblUsername)
        Me.pnlBottom.Controls.Add(Me.lblFtpControlPort)
        Me.pnlBottom.Controls.Add(Me.lblFtpDataPort)
        Me.pnlBottom.Controls.Add(Me.lblAcq)
        Me.pnlBottom.Controls.Add(Me.vbarMemoryState)
        Me.pnlBottom.Location = New System.Drawing.Point(40, 674)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(956, 25)
        Me.pnlBottom.TabIndex = 89
        '
        'lblFormSize
        '
        Me.lblFormSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFormSize.AutoSize = True
        Me.lblFormSize.ForeColor = System.Drawing.Color.White
        Me.lblFormSize.Location = New System.Drawing.Point(747, 6)
        Me.lblFormSize.Name = "lblFormSize"
        Me.lblFormSize.Size = New System.Drawing.Size(0, 13)
        Me.lblFormSize.TabIndex = 88
        Me.lblFormSize.Visible = False
        '
        'frmManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1008, 700)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1024, 738)
        Me.Name = "frmManager"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "frmManager"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
