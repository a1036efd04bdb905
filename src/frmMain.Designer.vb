Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsConnection = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmitemRemoveConnection = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrRemoveClose = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRemoveShow = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tlpConnectionFrom = New System.Windows.Forms.TableLayoutPanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbIpAddress = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox3 = New System.Windows.Forms.ToolStripTextBox()
        Me.chkStatusBar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnShowHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNewProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNewMainframe = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNewThirdPartsEquipment = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiProjectSecurity = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiScheduler = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEmailAlert = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAcousticAlert = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiCloseProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLogger = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAlarms = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLogViewer = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEraseAllLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFrameConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiGetAllConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSetAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiModemPerformances = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiResetAllModemPerformances = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiTouchscreenDisplayUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiBitrateBandwidthCalculator = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiSecurityManagement = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiBoardManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAdvanced = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAdvancedOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAdvancedSnmpSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAdvancedSnmpGet = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDebugMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMstOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRevisionHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ofdProject = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.sfdProject = New System.Windows.Forms.SaveFileDialog()
        Me.tmrShowAtStartup = New System.Windows.Forms.Timer(Me.components)
        Me.ofdUpdate = New System.Windows.Forms.OpenFileDialog()
        Me.tmrScheduler = New System.Windows.Forms.Timer(Me.components)
        Me.sfdBackup = New System.Windows.Forms.SaveFileDialog()
        Me.ofdRestore = New System.Windows.Forms.OpenFileDialog()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pctScheduler = New System.Windows.Forms.PictureBox()
        Me.pctEmailAlert = New System.Windows.Forms.PictureBox()
        Me.bgwSendAlertEmails = New System.ComponentModel.BackgroundWorker()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.miniToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.pnlProject = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tsbNewProject = New System.Windows.Forms.ToolStripButton()
        Me.tsbNewMfr = New System.Windows.Forms.ToolStripButton()
        Me.tsbNewThirdPartsEquipment = New System.Windows.Forms.ToolStripButton()
        Me.tsbClimChamber = New System.Windows.Forms.ToolStripButton()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSecurityManagement = New System.Windows.Forms.ToolStripButton()
        Me.tsbProjectSecurity = New System.Windows.Forms.ToolStripButton()
        Me.TabStrip1 = New MyControls.MyTabControl()
        Me.TabStrip2 = New MyControls.MyTabControl()
        Me.lblAcq = New System.Windows.Forms.Label()
        Me.lblUpdatePkgDownload = New System.Windows.Forms.Label()
        Me.lblUpdatePkgDate = New System.Windows.Forms.Label()
        Me.tmrFirmwareUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.pctAcousticAlert = New System.Windows.Forms.PictureBox()
        Me.MyToolStrip1 = New MyToolStrip()
        Me.tsbCaptureList = New MyToolStrip.MyToolStripButton()
        Me.tmrOpenManagerAfterUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pnlSiteBrowser = New SiteBrowserPanel()
        Me.MyPanel23 = New MyControls.MyPanel()
        Me.btnHideSiteBrowser = New MyControls.ImageButton()
        Me.tmrReDrawLinks = New System.Windows.Forms.Timer(Me.components)
        Me.cmsConnection.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.tlpConnectionFrom.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        CType(Me.pctScheduler, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctEmailAlert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.TabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabStrip2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctAcousticAlert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyToolStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.MyPanel23.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem2.Text = "FTP Port"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem1.Text = "SNMP Port"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem3.Text = "Telnet Port"
        '
        'cmsConnection
        '
        Me.cmsConnection.AutoSize = False
        Me.cmsConnection.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.cmsConnection.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmitemRemoveConnection})
        Me.cmsConnection.Name = "cmsConnection"
        Me.cmsConnection.ShowImageMargin = False
        Me.cmsConnection.Size = New System.Drawing.Size(76, 26)
        '
        'tsmitemRemoveConnection
        '
        Me.tsmitemRemoveConnection.AutoSize = False
        Me.tsmitemRemoveConnection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmitemRemoveConnection.Name = "tsmitemRemoveConnection"
        Me.tsmitemRemoveConnection.Size = New System.Drawing.Size(74, 22)
        Me.tsmitemRemoveConnection.Text = "Remove Link"
        Me.tsmitemRemoveConnection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrRemoveClose
        '
        Me.tmrRemoveClose.Interval = 2000
        '
        'tmrRemoveShow
        '
        Me.tmrRemoveShow.Interval = 10
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel10.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel10.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.Label8.Location = New System.Drawing.Point(0, 6)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0, 6, 3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Site:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.Label10.Location = New System.Drawing.Point(34, 6)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0, 6, 3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Label10"
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.Label12, 0, 0)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel11.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel11.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.Label12.Location = New System.Drawing.Point(0, 6)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0, 6, 3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(28, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Site:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.Label13.Location = New System.Drawing.Point(34, 6)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0, 6, 3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Label13"
        '
        'tlpConnectionFrom
        '
        Me.tlpConnectionFrom.ColumnCount = 2
        Me.tlpConnectionFrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpConnectionFrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpConnectionFrom.Controls.Add(Me.Label16, 0, 2)
        Me.tlpConnectionFrom.Controls.Add(Me.Label14, 0, 0)
        Me.tlpConnectionFrom.Location = New System.Drawing.Point(0, 0)
        Me.tlpConnectionFrom.Name = "tlpConnectionFrom"
        Me.tlpConnectionFrom.RowCount = 3
        Me.tlpConnectionFrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpConnectionFrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpConnectionFrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpConnectionFrom.Size = New System.Drawing.Size(200, 100)
        Me.tlpConnectionFrom.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.Label16.Location = New System.Drawing.Point(0, 46)
        Me.Label16.Margin = New System.Windows.Forms.Padding(0, 6, 3, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "PPP:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.Label14.Location = New System.Drawing.Point(0, 6)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0, 6, 3, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Site:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.Label15.Location = New System.Drawing.Point(0, 39)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0, 6, 3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(20, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "IP:"
        '
        'cmbIpAddress
        '
        Me.cmbIpAddress.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmbIpAddress.Name = "cmbIpAddress"
        Me.cmbIpAddress.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem5.Text = "FTP Port"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 23)
        Me.ToolStripTextBox1.Text = "21"
        Me.ToolStripTextBox1.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox2})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem6.Text = "SNMP Port"
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(100, 23)
        Me.ToolStripTextBox2.Text = "161"
        Me.ToolStripTextBox2.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox3})
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem7.Text = "Telnet Port"
        '
        'ToolStripTextBox3
        '
        Me.ToolStripTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        Me.ToolStripTextBox3.Size = New System.Drawing.Size(100, 23)
        Me.ToolStripTextBox3.Text = "23"
        Me.ToolStripTextBox3.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkStatusBar
        '
        Me.chkStatusBar.Checked = True
        Me.chkStatusBar.CheckOnClick = True
        Me.chkStatusBar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStatusBar.Name = "chkStatusBar"
        Me.chkStatusBar.Size = New System.Drawing.Size(135, 22)
        Me.chkStatusBar.Text = "&Status Bar"
        '
        'btnShowHelp
        '
        Me.btnShowHelp.Name = "btnShowHelp"
        Me.btnShowHelp.Size = New System.Drawing.Size(183, 22)
        Me.btnShowHelp.Text = "Open Help File"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(180, 6)
        '
        'btnAbout
        '
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(183, 22)
        Me.btnAbout.Text = "About Remote Menu"
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.Color.Silver
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuProject, Me.mnuTools, Me.tsmiMstOptions, Me.mnuHelp})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip.TabIndex = 20
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNewProject, Me.tsmiOpen, Me.ToolStripSeparator6, Me.tsmiSave, Me.tsmiSaveAs, Me.ToolStripSeparator7, Me.tsmiExit})
        Me.mnuFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'tsmiNewProject
        '
        Me.tsmiNewProject.Image = My.Resources.NewProject
        Me.tsmiNewProject.Name = "tsmiNewProject"
        Me.tsmiNewProject.ShortcutKeys = System.Windows.Forms.Keys.N Or System.Windows.Forms.Keys.Control
        Me.tsmiNewProject.Size = New System.Drawing.Size(195, 22)
        Me.tsmiNewProject.Text = "New Project"
        '
        'tsmiOpen
        '
        Me.tsmiOpen.Image = CType(resources.GetObject("tsmiOpen.Image"), System.Drawing.Image)
        Me.tsmiOpen.Name = "tsmiOpen"
        Me.tsmiOpen.ShortcutKeys = System.Windows.Forms.Keys.O Or System.Windows.Forms.Keys.Control
        Me.tsmiOpen.Size = New System.Drawing.Size(195, 22)
        Me.tsmiOpen.Text = "&Open Project"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(192, 6)
        '
        'tsmiSave
        '
        Me.tsmiSave.Enabled = False
        Me.tsmiSave.Image = CType(resources.GetObject("tsmiSave.Image"), System.Drawing.Image)
        Me.tsmiSave.Name = "tsmiSave"
        Me.tsmiSave.ShortcutKeys = System.Windows.Forms.Keys.S Or System.Windows.Forms.Keys.Control
        Me.tsmiSave.Size = New System.Drawing.Size(195, 22)
        Me.tsmiSave.Text = "&Save"
        '
        'tsmiSaveAs
        '
        Me.tsmiSaveAs.Enabled = False
        Me.tsmiSaveAs.Name = "tsmiSaveAs"
        Me.tsmiSaveAs.Size = New System.Drawing.Size(195, 22)
        Me.tsmiSaveAs.Text = "Save &As ..."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(192, 6)
        '
        'tsmiExit
        '
        Me.tsmiExit.Name = "tsmiExit"
        Me.tsmiExit.ShortcutKeys = System.Windows.Forms.Keys.F4 Or System.Windows.Forms.Keys.Alt
        Me.tsmiExit.Size = New System.Drawing.Size(195, 22)
        Me.tsmiExit.Text = "&Exit"
        '
        'mnuProject
        '
        Me.mnuProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNewMainframe, Me.tsmiNewThirdPartsEquipment, Me.tsmiProjectSecurity, Me.tsmiOptions, Me.ToolStripSeparator11, Me.tsmiCloseProject})
        Me.mnuProject.Name = "mnuProject"
        Me.mnuProject.Size = New System.Drawing.Size(56, 20)
        Me.mnuProject.Text = "&Project"
        '
        'tsmiNewMainframe
        '
        Me.tsmiNewMainframe.Image = My.Resources.NewMfr
        Me.tsmiNewMainframe.Name = "tsmiNewMainframe"
        Me.tsmiNewMainframe.Size = New System.Drawing.Size(219, 22)
        Me.tsmiNewMainframe.Text = "New Mainframe"
        '
        'tsmiNewThirdPartsEquipment
        '
        Me.tsmiNewThirdPartsEquipment.Image = My.Resources.NewGenericEquipment
        Me.tsmiNewThirdPartsEquipment.Name = "tsmiNewThirdPartsEquipment"
        Me.tsmiNewThirdPartsEquipment.Size = New System.Drawing.Size(219, 22)
        Me.tsmiNewThirdPartsEquipment.Text = "New Third Parts Equipment"
        '
        'tsmiProjectSecurity
        '
        Me.tsmiProjectSecurity.Enabled = False
        Me.tsmiProjectSecurity.Image = My.Resources.ProjectSecurity
        Me.tsmiProjectSecurity.Name = "tsmiProjectSecurity"
        Me.tsmiProjectSecurity.Size = New System.Drawing.Size(219, 22)
        Me.tsmiProjectSecurity.Text = "Project Security"
        '
        'tsmiOptions
        '
        Me.tsmiOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiScheduler, Me.tsmiEmailAlert, Me.tsmiAcousticAlert})
        Me.tsmiOptions.Enabled = False
        Me.tsmiOptions.Name = "tsmiOptions"
        Me.tsmiOptions.Size = New System.Drawing.Size(219, 22)
        Me.tsmiOptions.Text = "Options"
        '
        'tsmiScheduler
        '
        Me.tsmiScheduler.Image = My.Resources.scheduler
        Me.tsmiScheduler.Name = "tsmiScheduler"
        Me.tsmiScheduler.Size = New System.Drawing.Size(148, 22)
        Me.tsmiScheduler.Text = "Scheduler"
        '
        'tsmiEmailAlert
        '
        Me.tsmiEmailAlert.Image = My.Resources.AlertEnvelope
        Me.tsmiEmailAlert.Name = "tsmiEmailAlert"
        Me.tsmiEmailAlert.Size = New System.Drawing.Size(148, 22)
        Me.tsmiEmailAlert.Text = "Email Alert"
        '
        'tsmiAcousticAlert
        '
        Me.tsmiAcousticAlert.Image = My.Resources.AcousticAlert
        Me.tsmiAcousticAlert.Name = "tsmiAcousticAlert"
        Me.tsmiAcousticAlert.Size = New System.Drawing.Size(148, 22)
        Me.tsmiAcousticAlert.Text = "Acoustic Alert"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(216, 6)
        '
        'tsmiCloseProject
        '
        Me.tsmiCloseProject.Enabled = False
        Me.tsmiCloseProject.Name = "tsmiCloseProject"
        Me.tsmiCloseProject.Size = New System.Drawing.Size(219, 22)
        Me.tsmiCloseProject.Text = "Close Project"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLogger, Me.tsmiAlarms, Me.tsmiFrameConfig, Me.tsmiModemPerformances, Me.ToolStripSeparator9, Me.tsmiTouchscreenDisplayUpdate, Me.tsmiBitrateBandwidthCalculator, Me.ToolStripSeparator10, Me.tsmiSecurityManagement, Me.ToolStripSeparator8, Me.tsmiBoardManager, Me.tsmiAdvanced, Me.tsmiDebugMode})
        Me.mnuTools.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(48, 20)
        Me.mnuTools.Text = "&Tools"
        '
        'tsmiLogger
        '
        Me.tsmiLogger.Image = My.Resources.logger
        Me.tsmiLogger.Name = "tsmiLogger"
        Me.tsmiLogger.Size = New System.Drawing.Size(238, 22)
        Me.tsmiLogger.Text = "Logger"
        '
        'tsmiAlarms
        '
        Me.tsmiAlarms.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLogViewer, Me.tsmiEraseAllLog})
        Me.tsmiAlarms.Image = My.Resources.red_flashing
        Me.tsmiAlarms.Name = "tsmiAlarms"
        Me.tsmiAlarms.Size = New System.Drawing.Size(238, 22)
        Me.tsmiAlarms.Text = "Log Management"
        '
        'tsmiLogViewer
        '
        Me.tsmiLogViewer.Name = "tsmiLogViewer"
        Me.tsmiLogViewer.Size = New System.Drawing.Size(156, 22)
        Me.tsmiLogViewer.Text = "Alarm Log Tool"
        '
        'tsmiEraseAllLog
        '
        Me.tsmiEraseAllLog.Name = "tsmiEraseAllLog"
        Me.tsmiEraseAllLog.Size = New System.Drawing.Size(156, 22)
        Me.tsmiEraseAllLog.Text = "Erase all"
        '
        'tsmiFrameConfig
        '
        Me.tsmiFrameConfig.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiGetAllConfig, Me.tsmiSetAll})
        Me.tsmiFrameConfig.Name = "tsmiFrameConfig"
        Me.tsmiFrameConfig.Size = New System.Drawing.Size(238, 22)
        Me.tsmiFrameConfig.Text = "Frame Config"
        '
        'tsmiGetAllConfig
        '
        Me.tsmiGetAllConfig.Name = "tsmiGetAllConfig"
        Me.tsmiGetAllConfig.Size = New System.Drawing.Size(115, 22)
        Me.tsmiGetAllConfig.Text = "Get All"
        '
        'tsmiSetAll
        '
        Me.tsmiSetAll.Name = "tsmiSetAll"
        Me.tsmiSetAll.Size = New System.Drawing.Size(115, 22)
        Me.tsmiSetAll.Text = "Save All"
        '
        'tsmiModemPerformances
        '
        Me.tsmiModemPerformances.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiResetAllModemPerformances})
        Me.tsmiModemPerformances.Name = "tsmiModemPerformances"
        Me.tsmiModemPerformances.Size = New System.Drawing.Size(238, 22)
        Me.tsmiModemPerformances.Text = "Modem Performances"
        '
        'tsmiResetAllModemPerformances
        '
        Me.tsmiResetAllModemPerformances.Name = "tsmiResetAllModemPerformances"
        Me.tsmiResetAllModemPerformances.Size = New System.Drawing.Size(119, 22)
        Me.tsmiResetAllModemPerformances.Text = "Reset All"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(235, 6)
        '
        'tsmiTouchscreenDisplayUpdate
        '
        Me.tsmiTouchscreenDisplayUpdate.Image = My.Resources.display_update
        Me.tsmiTouchscreenDisplayUpdate.Name = "tsmiTouchscreenDisplayUpdate"
        Me.tsmiTouchscreenDisplayUpdate.Size = New System.Drawing.Size(238, 22)
        Me.tsmiTouchscreenDisplayUpdate.Text = "Touchscreen Display Update"
        '
        'tsmiBitrateBandwidthCalculator
        '
        Me.tsmiBitrateBandwidthCalculator.Image = CType(resources.GetObject("tsmiBitrateBandwidthCalculator.Image"), System.Drawing.Image)
        Me.tsmiBitrateBandwidthCalculator.Name = "tsmiBitrateBandwidthCalculator"
        Me.tsmiBitrateBandwidthCalculator.Size = New System.Drawing.Size(238, 22)
        Me.tsmiBitrateBandwidthCalculator.Text = "Bitrate && Bandwidth Calculator"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(235, 6)
        '
        'tsmiSecurityManagement
        '
        Me.tsmiSecurityManagement.Image = My.Resources.security
        Me.tsmiSecurityManagement.Name = "tsmiSecurityManagement"
        Me.tsmiSecurityManagement.Size = New System.Drawing.Size(238, 22)
        Me.tsmiSecurityManagement.Text = "Security Management"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(235, 6)
        '
        'tsmiBoardManager
        '
        Me.tsmiBoardManager.Name = "tsmiBoardManager"
        Me.tsmiBoardManager.Size = New System.Drawing.Size(238, 22)
        Me.tsmiBoardManager.Text = "Board Manager"
        '
        'tsmiAdvanced
        '
        Me.tsmiAdvanced.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAdvancedOptions, Me.tsmiAdvancedSnmpSet, Me.tsmiAdvancedSnmpGet})
        Me.tsmiAdvanced.Name = "tsmiAdvanced"
        Me.tsmiAdvanced.Size = New System.Drawing.Size(238, 22)
        Me.tsmiAdvanced.Text = "Advanced"
        '
        'tsmiAdvancedOptions
        '
        Me.tsmiAdvancedOptions.Name = "tsmiAdvancedOptions"
        Me.tsmiAdvancedOptions.Size = New System.Drawing.Size(184, 22)
        Me.tsmiAdvancedOptions.Text = "Advanced Options"
        Me.tsmiAdvancedOptions.Visible = False
        '
        'tsmiAdvancedSnmpSet
        '
        Me.tsmiAdvancedSnmpSet.Name = "tsmiAdvancedSnmpSet"
        Me.tsmiAdvancedSnmpSet.Size = New System.Drawing.Size(184, 22)
        Me.tsmiAdvancedSnmpSet.Text = "Advanced SNMP Set"
        Me.tsmiAdvancedSnmpSet.Visible = False
        '
        'tsmiAdvancedSnmpGet
        '
        Me.tsmiAdvancedSnmpGet.Name = "tsmiAdvancedSnmpGet"
        Me.tsmiAdvancedSnmpGet.Size = New System.Drawing.Size(184, 22)
        Me.tsmiAdvancedSnmpGet.Text = "Advanced SNMP Get"
        Me.tsmiAdvancedSnmpGet.Visible = False
        '
        'tsmiDebugMode
        '
        Me.tsmiDebugMode.CheckOnClick = True
        Me.tsmiDebugMode.Image = My.Resources.debug
        Me.tsmiDebugMode.Name = "tsmiDebugMode"
        Me.tsmiDebugMode.Size = New System.Drawing.Size(238, 22)
        Me.tsmiDebugMode.Text = "Debug Mode"
        '
        'tsmiMstOptions
        '
        Me.tsmiMstOptions.Name = "tsmiMstOptions"
        Me.tsmiMstOptions.Size = New System.Drawing.Size(61, 20)
        Me.tsmiMstOptions.Text = "Options"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiHelp, Me.tsmiUpdate, Me.tsmiRevisionHistory, Me.ToolStripSeparator3, Me.tsmiAbout})
        Me.mnuHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'tsmiHelp
        '
        Me.tsmiHelp.Name = "tsmiHelp"
        Me.tsmiHelp.Size = New System.Drawing.Size(202, 22)
        Me.tsmiHelp.Text = "Open Help File"
        '
        'tsmiUpdate
        '
        Me.tsmiUpdate.Name = "tsmiUpdate"
        Me.tsmiUpdate.Size = New System.Drawing.Size(202, 22)
        Me.tsmiUpdate.Text = "Update"
        '
        'tsmiRevisionHistory
        '
        Me.tsmiRevisionHistory.Name = "tsmiRevisionHistory"
        Me.tsmiRevisionHistory.Size = New System.Drawing.Size(202, 22)
        Me.tsmiRevisionHistory.Text = "Revision History (italian)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(199, 6)
        '
        'tsmiAbout
        '
        Me.tsmiAbout.Name = "tsmiAbout"
        Me.tsmiAbout.Size = New System.Drawing.Size(202, 22)
        Me.tsmiAbout.Text = "About eNMS"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(185, 6)
        '
        'ofdProject
        '
        Me.ofdProject.Filter = "*.epf|*.epf"
        Me.ofdProject.Title = "Open ..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'sfdProject
        '
        Me.sfdProject.DefaultExt = "epf"
        Me.sfdProject.Filter = "*.epf|*.epf"
        Me.sfdProject.Title = "Save"
        '
        'tmrShowAtStartup
        '
        Me.tmrShowAtStartup.Interval = 400
        '
        'ofdUpdate
        '
        Me.ofdUpdate.Filter = "Update files|*.ugf;*.ug2"
        Me.ofdUpdate.Title = "Select update file ..."
        '
        'tmrScheduler
        '
        Me.tmrScheduler.Interval = 5000
        '
        'sfdBackup
        '
        Me.sfdBackup.Filter = "*.ebf|*.ebf"
        '
        'ofdRestore
        '
        Me.ofdRestore.Filter = "*.ebf|*.ebf|All files|*.*"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'pctScheduler
        '
        Me.pctScheduler.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.pctScheduler.Image = My.Resources.scheduler
        Me.pctScheduler.Location = New System.Drawing.Point(974, 677)
        Me.pctScheduler.Name = "pctScheduler"
        Me.pctScheduler.Size = New System.Drawing.Size(16, 16)
        Me.pctScheduler.TabIndex = 26
        Me.pctScheduler.TabStop = False
        Me.pctScheduler.Visible = False
        '
        'pctEmailAlert
        '
        Me.pctEmailAlert.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.pctEmailAlert.Image = My.Resources.AlertEnvelope
        Me.pctEmailAlert.Location = New System.Drawing.Point(952, 677)
        Me.pctEmailAlert.Name = "pctEmailAlert"
        Me.pctEmailAlert.Size = New System.Drawing.Size(16, 16)
        Me.pctEmailAlert.TabIndex = 27
        Me.pctEmailAlert.TabStop = False
        Me.pctEmailAlert.Visible = False
        '
        'lblUsername
        '
        Me.lblUsername.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lblUsername.AutoSize = True
        Me.lblUsername.ForeColor = System.Drawing.Color.White
        Me.lblUsername.Image = My.Resources.utente
        Me.lblUsername.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUsername.Location = New System.Drawing.Point(10, 679)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(70, 13)
        Me.lblUsername.TabIndex = 88
        Me.lblUsername.Text = "     Username"
        Me.lblUsername.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ProjectExplorer.png")
        Me.ImageList1.Images.SetKeyName(1, "logger.png")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(188, 199, 216)
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripSeparator12, Me.ToolStripButton5, Me.ToolStripButton6})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(391, 25)
        Me.ToolStrip1.TabIndex = 27
        Me.ToolStrip1.Text = "ToolStrip7"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.AutoSize = False
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(8, 22)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton2"
        Me.ToolStripButton1.ToolTipText = "New project"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton1"
        Me.ToolStripButton2.ToolTipText = "New mainframe"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton2"
        Me.ToolStripButton3.ToolTipText = "Open project"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Enabled = False
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "Save Project"
        Me.ToolStripButton4.ToolTipText = "Save project"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "Security Management"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Enabled = False
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "ToolStripButton1"
        Me.ToolStripButton6.ToolTipText = "Project Security"
        '
        'miniToolStrip
        '
        Me.miniToolStrip.AutoSize = False
        Me.miniToolStrip.BackColor = System.Drawing.Color.FromArgb(188, 199, 216)
        Me.miniToolStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.miniToolStrip.CanOverflow = False
        Me.miniToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.miniToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.miniToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.miniToolStrip.Location = New System.Drawing.Point(152, 3)
        Me.miniToolStrip.Name = "miniToolStrip"
        Me.miniToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.miniToolStrip.Size = New System.Drawing.Size(391, 25)
        Me.miniToolStrip.TabIndex = 27
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.AutoSize = False
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(8, 22)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "ToolStripButton2"
        Me.ToolStripButton7.ToolTipText = "New project"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "ToolStripButton1"
        Me.ToolStripButton8.ToolTipText = "New mainframe"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "ToolStripButton2"
        Me.ToolStripButton9.ToolTipText = "Open project"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Enabled = False
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "Save Project"
        Me.ToolStripButton10.ToolTipText = "Save project"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "Security Management"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Enabled = False
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "ToolStripButton1"
        Me.ToolStripButton12.ToolTipText = "Project Security"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.FromArgb(188, 199, 216)
        Me.ToolStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripSeparator13, Me.ToolStripButton11, Me.ToolStripButton12})
        Me.ToolStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(391, 25)
        Me.ToolStrip2.TabIndex = 27
        Me.ToolStrip2.Text = "ToolStrip7"
        '
        'pnlProject
        '
        Me.pnlProject.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.pnlProject.AutoScroll = True
        Me.pnlProject.BackColor = System.Drawing.Color.White
        Me.pnlProject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.pnlProject.Location = New System.Drawing.Point(26, 0)
        Me.pnlProject.Name = "pnlProject"
        Me.pnlProject.Size = New System.Drawing.Size(792, 601)
        Me.pnlProject.TabIndex = 22
        '
        'ToolStrip
        '
        Me.ToolStrip.BackColor = System.Drawing.Color.Silver
        Me.ToolStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNewProject, Me.tsbNewMfr, Me.tsbNewThirdPartsEquipment, Me.tsbClimChamber, Me.tsbOpen, Me.tsbSave, Me.ToolStripSeparator4, Me.tsbSecurityManagement, Me.tsbProjectSecurity})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip.Size = New System.Drawing.Size(1008, 25)
        Me.ToolStrip.TabIndex = 22
        Me.ToolStrip.Text = "ToolStrip7"
        '
        'tsbNewProject
        '
        Me.tsbNewProject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNewProject.Image = My.Resources.NewProject
        Me.tsbNewProject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewProject.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.tsbNewProject.Name = "tsbNewProject"
        Me.tsbNewProject.Size = New System.Drawing.Size(23, 22)
        Me.tsbNewProject.Text = "ToolStripButton2"
        Me.tsbNewProject.ToolTipText = "New project"
        '
        'tsbNewMfr
        '
        Me.tsbNewMfr.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNewMfr.Image = My.Resources.NewMfr
        Me.tsbNewMfr.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewMfr.Name = "tsbNewMfr"
        Me.tsbNewMfr.Size = New System.Drawing.Size(23, 22)
        Me.tsbNewMfr.Text = "ToolStripButton1"
        Me.tsbNewMfr.ToolTipText = "New mainframe"
        '
        'tsbNewThirdPartsEquipment
        '
        Me.tsbNewThirdPartsEquipment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNewThirdPartsEquipment.Image = My.Resources.NewGenericEquipment
        Me.tsbNewThirdPartsEquipment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewThirdPartsEquipment.Name = "tsbNewThirdPartsEquipment"
        Me.tsbNewThirdPartsEquipment.Size = New System.Drawing.Size(23, 22)
        Me.tsbNewThirdPartsEquipment.Text = "New Third Parts Equipment"
        '
        'tsbClimChamber
        '
        Me.tsbClimChamber.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClimChamber.Image = My.Resources.clim_chamber
        Me.tsbClimChamber.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClimChamber.Name = "tsbClimChamber"
        Me.tsbClimChamber.Size = New System.Drawing.Size(23, 22)
        Me.tsbClimChamber.Text = "ToolStripButton13"
        Me.tsbClimChamber.ToolTipText = "Add Climatic Chambers Site"
        Me.tsbClimChamber.Visible = False
        '
        'tsbOpen
        '
        Me.tsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpen.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpen.Text = "ToolStripButton2"
        Me.tsbOpen.ToolTipText = "Open project"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Enabled = False
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(23, 22)
        Me.tsbSave.Text = "Save Project"
        Me.tsbSave.ToolTipText = "Save project"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSecurityManagement
        '
        Me.tsbSecurityManagement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSecurityManagement.Image = My.Resources.security
        Me.tsbSecurityManagement.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSecurityManagement.Name = "tsbSecurityManagement"
        Me.tsbSecurityManagement.Size = New System.Drawing.Size(23, 22)
        Me.tsbSecurityManagement.Text = "Security Management"
        '
        'tsbProjectSecurity
        '
        Me.tsbProjectSecurity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbProjectSecurity.Enabled = False
        Me.tsbProjectSecurity.Image = My.Resources.ProjectSecurity
        Me.tsbProjectSecurity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbProjectSecurity.Name = "tsbProjectSecurity"
        Me.tsbProjectSecurity.Size = New System.Drawing.Size(23, 22)
        Me.tsbProjectSecurity.Text = "ToolStripButton1"
        Me.tsbProjectSecurity.ToolTipText = "Project Security"
        '
        'TabStrip1
        '
        Me.TabStrip1.Alignment = MyControls.MyTabControl.MyTabControlAlignment.Top
        Me.TabStrip1.AlwaysShowClose = False
        Me.TabStrip1.AlwaysShowMenuGlyph = False
        Me.TabStrip1.BarColor = System.Drawing.SystemColors.Control
        Me.TabStrip1.BarColor2 = System.Drawing.SystemColors.Control
        Me.TabStrip1.BarForeColor = System.Drawing.SystemColors.WindowText
        Me.TabStrip1.BarSelectedForeColor = System.Drawing.SystemColors.WindowText
        Me.TabStrip1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TabStrip1.CloseButtonBehavior = MyControls.MyTabControl.CloseButtonFunction.CloseTab
        Me.TabStrip1.CloseButtonEnabled = True
        Me.TabStrip1.DrawBarBorder = False
        Me.TabStrip1.DrawPageBars = True
        Me.TabStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TabStrip1.ImageList = Nothing
        Me.TabStrip1.ImageSize = New System.Drawing.Size(10, 10)
        Me.TabStrip1.Location = New System.Drawing.Point(0, 0)
        Me.TabStrip1.Name = "TabStrip1"
        Me.TabStrip1.SelectedIndex = -1
        Me.TabStrip1.SelectedTabColor = System.Drawing.SystemColors.ControlLightLight
        Me.TabStrip1.SelectedTabColor2 = System.Drawing.SystemColors.Window
        Me.TabStrip1.Size = New System.Drawing.Size(350, 200)
        Me.TabStrip1.TabColor = System.Drawing.SystemColors.ControlLightLight
        Me.TabStrip1.TabIndex = 0
        Me.TabStrip1.TabItemPadding = 3
        Me.TabStrip1.Text = "TabStrip1"
        '
        'TabStrip2
        '
        Me.TabStrip2.Alignment = MyControls.MyTabControl.MyTabControlAlignment.Top
        Me.TabStrip2.AlwaysShowClose = False
        Me.TabStrip2.AlwaysShowMenuGlyph = False
        Me.TabStrip2.BarColor = System.Drawing.SystemColors.Control
        Me.TabStrip2.BarColor2 = System.Drawing.SystemColors.Control
        Me.TabStrip2.BarForeColor = System.Drawing.SystemColors.WindowText
        Me.TabStrip2.BarSelectedForeColor = System.Drawing.SystemColors.WindowText
        Me.TabStrip2.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TabStrip2.CloseButtonBehavior = MyControls.MyTabControl.CloseButtonFunction.CloseTab
        Me.TabStrip2.CloseButtonEnabled = True
        Me.TabStrip2.DrawBarBorder = False
        Me.TabStrip2.DrawPageBars = True
        Me.TabStrip2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TabStrip2.ImageList = Nothing
        Me.TabStrip2.ImageSize = New System.Drawing.Size(10, 10)
        Me.TabStrip2.Location = New System.Drawing.Point(244, 77)
        Me.TabStrip2.Name = "TabStrip2"
        Me.TabStrip2.SelectedIndex = -1
        Me.TabStrip2.SelectedTabColor = System.Drawing.Color.LightYellow
        Me.TabStrip2.SelectedTabColor2 = System.Drawing.Color.Khaki
        Me.TabStrip2.Size = New System.Drawing.Size(393, 296)
        Me.TabStrip2.TabColor = System.Drawing.SystemColors.ControlLightLight
        Me.TabStrip2.TabIndex = 90
        Me.TabStrip2.TabItemPadding = 3
        Me.TabStrip2.Text = "TabStrip2"
        '
        'lblAcq
        '
        Me.lblAcq.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblAcq.AutoSize = True
        Me.lblAcq.ForeColor = System.Drawing.Color.White
        Me.lblAcq.Location = New System.Drawing.Point(479, 678)
        Me.lblAcq.Name = "lblAcq"
        Me.lblAcq.Size = New System.Drawing.Size(51, 13)
        Me.lblAcq.TabIndex = 90
        Me.lblAcq.Text = "Acquiring"
        '
        'lblUpdatePkgDownload
        '
        Me.lblUpdatePkgDownload.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lblUpdatePkgDownload.AutoSize = True
        Me.lblUpdatePkgDownload.ForeColor = System.Drawing.Color.White
        Me.lblUpdatePkgDownload.Location = New System.Drawing.Point(172, 679)
        Me.lblUpdatePkgDownload.Name = "lblUpdatePkgDownload"
        Me.lblUpdatePkgDownload.Size = New System.Drawing.Size(93, 13)
        Me.lblUpdatePkgDownload.TabIndex = 91
        Me.lblUpdatePkgDownload.Text = "Downloading data"
        Me.lblUpdatePkgDownload.Visible = False
        '
        'lblUpdatePkgDate
        '
        Me.lblUpdatePkgDate.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lblUpdatePkgDate.AutoSize = True
        Me.lblUpdatePkgDate.ForeColor = System.Drawing.Color.White
        Me.lblUpdatePkgDate.Image = My.Resources.firmware
        Me.lblUpdatePkgDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUpdatePkgDate.Location = New System.Drawing.Point(86, 679)
        Me.lblUpdatePkgDate.Name = "lblUpdatePkgDate"
        Me.lblUpdatePkgDate.Size = New System.Drawing.Size(80, 13)
        Me.lblUpdatePkgDate.TabIndex = 92
        Me.lblUpdatePkgDate.Text = "     00/00/0000"
        Me.lblUpdatePkgDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUpdatePkgDate.Visible = False
        '
        'tmrFirmwareUpdate
        '
        Me.tmrFirmwareUpdate.Interval = 60000
        '
        'pctAcousticAlert
        '
        Me.pctAcousticAlert.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.pctAcousticAlert.Image = My.Resources.AcousticAlert
        Me.pctAcousticAlert.Location = New System.Drawing.Point(930, 677)
        Me.pctAcousticAlert.Name = "pctAcousticAlert"
        Me.pctAcousticAlert.Size = New System.Drawing.Size(16, 16)
        Me.pctAcousticAlert.TabIndex = 93
        Me.pctAcousticAlert.TabStop = False
        Me.pctAcousticAlert.Visible = False
        '
        'MyToolStrip1
        '
        Me.MyToolStrip1.AutoSize = False
        Me.MyToolStrip1.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.MyToolStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.MyToolStrip1.FlipButtons = True
        Me.MyToolStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.MyToolStrip1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.MyToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbCaptureList})
        Me.MyToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MyToolStrip1.Name = "MyToolStrip1"
        Me.MyToolStrip1.RenderStyle = System.Windows.Forms.ToolStripRenderMode.Custom
        Me.MyToolStrip1.RotateImageWithText = True
        Me.MyToolStrip1.SelectedIndex = -1
        Me.MyToolStrip1.SelectedTab = Nothing
        Me.MyToolStrip1.SelectionColor = System.Drawing.Color.Gray
        Me.MyToolStrip1.ShowSelection = True
        Me.MyToolStrip1.Size = New System.Drawing.Size(26, 601)
        Me.MyToolStrip1.TabIndex = 23
        Me.MyToolStrip1.Text = "MyToolStrip1"
        Me.MyToolStrip1.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical90
        Me.MyToolStrip1.UseVisualStyles = False
        '
        'tsbCaptureList
        '
        Me.tsbCaptureList.AlarmState = False
        Me.tsbCaptureList.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.tsbCaptureList.BorderColor = System.Drawing.Color.Transparent
        Me.tsbCaptureList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbCaptureList.ForeColor = System.Drawing.Color.White
        Me.tsbCaptureList.HotTextColor = System.Drawing.Color.White
        Me.tsbCaptureList.Image = CType(resources.GetObject("tsbCaptureList.Image"), System.Drawing.Image)
        Me.tsbCaptureList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCaptureList.IsSelected = False
        Me.tsbCaptureList.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbCaptureList.Name = "tsbCaptureList"
        Me.tsbCaptureList.Padding = New System.Windows.Forms.Padding(0)
        Me.tsbCaptureList.SelectedBackcolor = System.Drawing.Color.Gray
        Me.tsbCaptureList.SelectedFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsbCaptureList.SelectedTextColor = System.Drawing.Color.White
        Me.tsbCaptureList.SelectEnabled = False
        Me.tsbCaptureList.Size = New System.Drawing.Size(25, 80)
        Me.tsbCaptureList.Text = "Site Browser"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 71)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlSiteBrowser)
        Me.SplitContainer1.Panel1.Controls.Add(Me.MyPanel23)
        Me.SplitContainer1.Panel1MinSize = 176
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.MyToolStrip1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlProject)
        Me.SplitContainer1.Size = New System.Drawing.Size(1002, 601)
        Me.SplitContainer1.SplitterDistance = 180
        Me.SplitContainer1.TabIndex = 24
        Me.SplitContainer1.TabStop = False
        '
        'pnlSiteBrowser
        '
        Me.pnlSiteBrowser.BackColor = System.Drawing.Color.Silver
        Me.pnlSiteBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSiteBrowser.Location = New System.Drawing.Point(0, 21)
        Me.pnlSiteBrowser.Name = "pnlSiteBrowser"
        Me.pnlSiteBrowser.Size = New System.Drawing.Size(180, 580)
        Me.pnlSiteBrowser.TabIndex = 24
        '
        'MyPanel23
        '
        Me.MyPanel23.BackColor = System.Drawing.Color.DimGray
        Me.MyPanel23.BackColor2 = System.Drawing.Color.FromArgb(81, 102, 139)
        Me.MyPanel23.BlendFactor = 1.0!
        Me.MyPanel23.BlendPosition = 0.5!
        Me.MyPanel23.BorderColor = System.Drawing.Color.DimGray
        Me.MyPanel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel23.BorderWidth = 1.0!
        Me.MyPanel23.Controls.Add(Me.btnHideSiteBrowser)
        Me.MyPanel23.CurveMode = MyControls.CornerCurveMode.TopLeft_TopRight
        Me.MyPanel23.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel23.ForeColor = System.Drawing.Color.White
        Me.MyPanel23.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel23.Name = "MyPanel23"
        Me.MyPanel23.PreventMouseWheelScroll = False
        Me.MyPanel23.Size = New System.Drawing.Size(180, 21)
        Me.MyPanel23.TabIndex = 23
        Me.MyPanel23.Text = "Site Browser"
        Me.MyPanel23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel23.TextMarginHorizontal = 2
        Me.MyPanel23.TextMarginVertical = 0
        '
        'btnHideSiteBrowser
        '
        Me.btnHideSiteBrowser.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnHideSiteBrowser.BackColor = System.Drawing.Color.DimGray
        Me.btnHideSiteBrowser.HoverImage = My.Resources.left_white_pressed
        Me.btnHideSiteBrowser.Image = My.Resources.left_white
        Me.btnHideSiteBrowser.IsBackgroungTransparent = False
        Me.btnHideSiteBrowser.Location = New System.Drawing.Point(161, 3)
        Me.btnHideSiteBrowser.Name = "btnHideSiteBrowser"
        Me.btnHideSiteBrowser.PressedImage = My.Resources.left_white_pressed
        Me.btnHideSiteBrowser.Size = New System.Drawing.Size(16, 16)
        Me.btnHideSiteBrowser.TabIndex = 0
        Me.btnHideSiteBrowser.Text = "ImageButton1"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.ClientSize = New System.Drawing.Size(1008, 700)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.pctAcousticAlert)
        Me.Controls.Add(Me.lblUpdatePkgDate)
        Me.Controls.Add(Me.lblAcq)
        Me.Controls.Add(Me.lblUpdatePkgDownload)
        Me.Controls.Add(Me.lblUsername)
        Me.Controls.Add(Me.pctEmailAlert)
        Me.Controls.Add(Me.pctScheduler)
        Me.Controls.Add(Me.MenuStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1024, 570)
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.cmsConnection.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.tlpConnectionFrom.ResumeLayout(False)
        Me.tlpConnectionFrom.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        CType(Me.pctScheduler, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctEmailAlert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabStrip2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctAcousticAlert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyToolStrip1.ResumeLayout(False)
        Me.MyToolStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.MyPanel23.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsConnection As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmitemRemoveConnection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrRemoveClose As System.Windows.Forms.Timer
    Friend WithEvents tmrRemoveShow As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tlpConnectionFrom As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbIpAddress As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ToolStripTextBox1 As ToolStripTextBox
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents ToolStripTextBox2 As ToolStripTextBox
    Friend WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents ToolStripTextBox3 As ToolStripTextBox
    Friend WithEvents chkStatusBar As ToolStripMenuItem
    Friend WithEvents btnShowHelp As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btnAbout As ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents tsmiNewProject As ToolStripMenuItem
    Friend WithEvents tsmiOpen As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents tsmiSave As ToolStripMenuItem
    Friend WithEvents tsmiSaveAs As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents tsmiExit As ToolStripMenuItem
    Friend WithEvents mnuProject As ToolStripMenuItem
    Friend WithEvents tsmiNewMainframe As ToolStripMenuItem
    Friend WithEvents tsmiNewThirdPartsEquipment As ToolStripMenuItem
    Friend WithEvents tsmiProjectSecurity As ToolStripMenuItem
    Friend WithEvents tsmiOptions As ToolStripMenuItem
    Friend WithEvents tsmiScheduler As ToolStripMenuItem
    Friend WithEvents tsmiEmailAlert As ToolStripMenuItem
    Friend WithEvents tsmiAcousticAlert As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents tsmiCloseProject As ToolStripMenuItem
    Friend WithEvents mnuTools As ToolStripMenuItem
    Friend WithEvents tsmiLogger As ToolStripMenuItem
    Friend WithEvents tsmiAlarms As ToolStripMenuItem
    Friend WithEvents tsmiLogViewer As ToolStripMenuItem
    Friend WithEvents tsmiEraseAllLog As ToolStripMenuItem
    Friend WithEvents tsmiFrameConfig As ToolStripMenuItem
    Friend WithEvents tsmiGetAllConfig As ToolStripMenuItem
    Friend WithEvents tsmiSetAll As ToolStripMenuItem
    Friend WithEvents tsmiModemPerformances As ToolStripMenuItem
    Friend WithEvents tsmiResetAllModemPerformances As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents tsmiTouchscreenDisplayUpdate As ToolStripMenuItem
    Friend WithEvents tsmiBitrateBandwidthCalculator As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents tsmiSecurityManagement As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents tsmiBoardManager As ToolStripMenuItem
    Friend WithEvents tsmiAdvanced As ToolStripMenuItem
    Friend WithEvents tsmiAdvancedOptions As ToolStripMenuItem
    Friend WithEvents tsmiAdvancedSnmpSet As ToolStripMenuItem
    Friend WithEvents tsmiAdvancedSnmpGet As ToolStripMenuItem
    Friend WithEvents tsmiDebugMode As ToolStripMenuItem
    Friend WithEvents tsmiMstOptions As ToolStripMenuItem
    Friend WithEvents mnuHelp As ToolStripMenuItem
    Friend WithEvents tsmiHelp As ToolStripMenuItem
    Friend WithEvents tsmiUpdate As ToolStripMenuItem
    Friend WithEvents tsmiRevisionHistory As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsmiAbout As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ofdProject As OpenFileDialog
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents sfdProject As SaveFileDialog
    Friend WithEvents tmrShowAtStartup As System.Windows.Forms.Timer
    Friend WithEvents ofdUpdate As OpenFileDialog
    Friend WithEvents tmrScheduler As System.Windows.Forms.Timer
    Friend WithEvents sfdBackup As SaveFileDialog
    Friend WithEvents ofdRestore As OpenFileDialog
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents pctScheduler As PictureBox
    Friend WithEvents pctEmailAlert As PictureBox
    Friend WithEvents bgwSendAlertEmails As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblUsername As Label
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ToolStripButton5 As ToolStripButton
    Friend WithEvents ToolStripButton6 As ToolStripButton
    Friend WithEvents miniToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents ToolStripButton7 As ToolStripButton
    Friend WithEvents ToolStripButton8 As ToolStripButton
    Friend WithEvents ToolStripButton9 As ToolStripButton
    Friend WithEvents ToolStripButton10 As ToolStripButton
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents ToolStripButton11 As ToolStripButton
    Friend WithEvents ToolStripButton12 As ToolStripButton
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents pnlProject As Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNewProject As ToolStripButton
    Friend WithEvents tsbNewMfr As ToolStripButton
    Friend WithEvents tsbNewThirdPartsEquipment As ToolStripButton
    Friend WithEvents tsbClimChamber As ToolStripButton
    Friend WithEvents tsbOpen As ToolStripButton
    Friend WithEvents tsbSave As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tsbSecurityManagement As ToolStripButton
    Friend WithEvents tsbProjectSecurity As ToolStripButton
    Friend WithEvents TabStrip1 As MyControls.MyTabControl
    Friend WithEvents TabStrip2 As MyControls.MyTabControl
    Friend WithEvents lblAcq As Label
    Friend WithEvents lblUpdatePkgDownload As Label
    Friend WithEvents lblUpdatePkgDate As Label
    Friend WithEvents tmrFirmwareUpdate As System.Windows.Forms.Timer
    Friend WithEvents pctAcousticAlert As PictureBox
    Friend WithEvents MyToolStrip1 As MyToolStrip
    Friend WithEvents tsbCaptureList As MyToolStrip.MyToolStripButton
    Friend WithEvents tmrOpenManagerAfterUpdate As System.Windows.Forms.Timer
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents pnlSiteBrowser As SiteBrowserPanel
    Friend WithEvents MyPanel23 As MyControls.MyPanel
    Friend WithEvents btnHideSiteBrowser As MyControls.ImageButton
    Friend WithEvents tmrReDrawLinks As System.Windows.Forms.Timer
End Class
