Partial Class SiTablePanel
    Inherits System.Windows.Forms.UserControl

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SiTablePanel))
        Me.bgwGenerateAndBuild = New System.ComponentModel.BackgroundWorker()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.gbxGeneral = New System.Windows.Forms.GroupBox()
        Me.zpnl1 = New MyControls.ZPanel()
        Me.nudOriginalNetworkIdS = New System.Windows.Forms.NumericUpDown()
        Me.lblOrigNetIdS = New System.Windows.Forms.Label()
        Me.gbxOrigNetId = New System.Windows.Forms.GroupBox()
        Me.txtOriginalNetworkIdT = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.gbxNetId = New System.Windows.Forms.GroupBox()
        Me.lblNetIdRange = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.nudNetworkIdT = New System.Windows.Forms.NumericUpDown()
        Me.txtNetIdRange = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbNetworkType = New MyControls.ReadOnlyComboBox()
        Me.lblNetworkType = New System.Windows.Forms.Label()
        Me.cmbRegions = New MyControls.ReadOnlyComboBox()
        Me.lblRange = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTsIdRange = New System.Windows.Forms.TextBox()
        Me.lblRegion = New System.Windows.Forms.Label()
        Me.nudTransportStreamIdT = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudNetworkIdS = New System.Windows.Forms.NumericUpDown()
        Me.lblNetIdS = New System.Windows.Forms.Label()
        Me.nudTransportStreamIdS = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbCountries = New MyControls.ComboBoxResizable()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.gbxNIT = New System.Windows.Forms.GroupBox()
        Me.zpnl2 = New MyControls.ZPanel()
        Me.cmbModulationSystem = New MyControls.ReadOnlyComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbRollOff = New MyControls.ReadOnlyComboBox()
        Me.lblRollOff = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbTxMode = New MyControls.ReadOnlyComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbFecHP = New MyControls.ReadOnlyComboBox()
        Me.cmbBW = New MyControls.ReadOnlyComboBox()
        Me.cmbFecLP = New MyControls.ReadOnlyComboBox()
        Me.cmbGuardInterval = New MyControls.ReadOnlyComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.nudFrequencyT = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbHierarchyInfo = New MyControls.ReadOnlyComboBox()
        Me.lblFecLp = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbPriority = New MyControls.ReadOnlyComboBox()
        Me.cmbModulationT = New MyControls.ReadOnlyComboBox()
        Me.txtNetworkNameT = New System.Windows.Forms.TextBox()
        Me.cmbOtherFrequency = New MyControls.ReadOnlyComboBox()
        Me.txtNetworkNameS = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudFrequencyS = New System.Windows.Forms.NumericUpDown()
        Me.cmbPolarization = New MyControls.ReadOnlyComboBox()
        Me.cmbModulationS = New MyControls.ReadOnlyComboBox()
        Me.cmbWestEast = New MyControls.ReadOnlyComboBox()
        Me.cmbFEC = New MyControls.ReadOnlyComboBox()
        Me.nudOrbitalPosition = New System.Windows.Forms.NumericUpDown()
        Me.nudSymbolRate = New System.Windows.Forms.NumericUpDown()
        Me.rdbTerrestrial = New System.Windows.Forms.RadioButton()
        Me.lblDelivery = New System.Windows.Forms.Label()
        Me.rdbSatellite = New System.Windows.Forms.RadioButton()
        Me.chkSDT = New System.Windows.Forms.CheckBox()
        Me.chkPAT = New System.Windows.Forms.CheckBox()
        Me.chkNIT = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDownload = New System.Windows.Forms.ToolStripButton()
        Me.tsbUpload = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAddProgram = New System.Windows.Forms.ToolStripButton()
        Me.tsbRemoveProgram = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TabPage14.SuspendLayout()
        Me.gbxGeneral.SuspendLayout()
        Me.zpnl1.SuspendLayout()
        CType(Me.nudOriginalNetworkIdS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxOrigNetId.SuspendLayout()
        Me.gbxNetId.SuspendLayout()
        CType(Me.nudNetworkIdT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudTransportStreamIdT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNetworkIdS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTransportStreamIdS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxNIT.SuspendLayout()
        Me.zpnl2.SuspendLayout()
        CType(Me.nudFrequencyT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFrequencyS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOrbitalPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSymbolRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bgwGenerateAndBuild
        '
        Me.bgwGenerateAndBuild.WorkerSupportsCancellation = True
        '
        'TabPage14
        '
        Me.TabPage14.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage14.Controls.Add(Me.gbxGeneral)
        Me.TabPage14.Controls.Add(Me.gbxNIT)
        Me.TabPage14.Controls.Add(Me.rdbTerrestrial)
        Me.TabPage14.Controls.Add(Me.lblDelivery)
        Me.TabPage14.Controls.Add(Me.rdbSatellite)
        Me.TabPage14.Controls.Add(Me.chkSDT)
        Me.TabPage14.Controls.Add(Me.chkPAT)
        Me.TabPage14.Controls.Add(Me.chkNIT)
        Me.TabPage14.Location = New System.Drawing.Point(4, 25)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabPage14.Size = New System.Drawing.Size(903, 507)
        Me.TabPage14.TabIndex = 15
        Me.TabPage14.Text = "SI Tables"
        '
        'gbxGeneral
        '
        Me.gbxGeneral.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbxGeneral.Controls.Add(Me.zpnl1)
        Me.gbxGeneral.Controls.Add(Me.cmbCountries)
        Me.gbxGeneral.Controls.Add(Me.Label19)
        Me.gbxGeneral.Location = New System.Drawing.Point(99, 121)
        Me.gbxGeneral.Name = "gbxGeneral"
        Me.gbxGeneral.Size = New System.Drawing.Size(312, 350)
        Me.gbxGeneral.TabIndex = 81
        Me.gbxGeneral.TabStop = False
        Me.gbxGeneral.Text = "General"
        '
        'zpnl1
        '
        Me.zpnl1.Controls.Add(Me.nudOriginalNetworkIdS)
        Me.zpnl1.Controls.Add(Me.lblOrigNetIdS)
        Me.zpnl1.Controls.Add(Me.gbxOrigNetId)
        Me.zpnl1.Controls.Add(Me.gbxNetId)
        Me.zpnl1.Controls.Add(Me.GroupBox1)
        Me.zpnl1.Controls.Add(Me.nudNetworkIdS)
        Me.zpnl1.Controls.Add(Me.lblNetIdS)
        Me.zpnl1.Controls.Add(Me.nudTransportStreamIdS)
        Me.zpnl1.Controls.Add(Me.Label9)
        Me.zpnl1.Location = New System.Drawing.Point(23, 49)
        Me.zpnl1.Name = "zpnl1"
        Me.zpnl1.PanelCount = 2
        Me.zpnl1.SelectedIndex = 0
        Me.zpnl1.Size = New System.Drawing.Size(266, 298)
        Me.zpnl1.TabIndex = 79
        '
        'nudOriginalNetworkIdS
        '
        Me.nudOriginalNetworkIdS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudOriginalNetworkIdS.Location = New System.Drawing.Point(148, 6)
        Me.nudOriginalNetworkIdS.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudOriginalNetworkIdS.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudOriginalNetworkIdS.Name = "nudOriginalNetworkIdS"
        Me.nudOriginalNetworkIdS.Size = New System.Drawing.Size(88, 20)
        Me.nudOriginalNetworkIdS.TabIndex = 101
        Me.nudOriginalNetworkIdS.Tag = CType(1, Byte)
        Me.nudOriginalNetworkIdS.Value = New Decimal(New Integer() {256, 0, 0, 0})
        '
        'lblOrigNetIdS
        '
        Me.lblOrigNetIdS.AutoSize = True
        Me.lblOrigNetIdS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrigNetIdS.Location = New System.Drawing.Point(20, 8)
        Me.lblOrigNetIdS.Margin = New System.Windows.Forms.Padding(3)
        Me.lblOrigNetIdS.Name = "lblOrigNetIdS"
        Me.lblOrigNetIdS.Size = New System.Drawing.Size(97, 13)
        Me.lblOrigNetIdS.TabIndex = 100
        Me.lblOrigNetIdS.Tag = CType(1, Byte)
        Me.lblOrigNetIdS.Text = "Original Network Id"
        Me.lblOrigNetIdS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbxOrigNetId
        '
        Me.gbxOrigNetId.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbxOrigNetId.Controls.Add(Me.txtOriginalNetworkIdT)
        Me.gbxOrigNetId.Controls.Add(Me.Label30)
        Me.gbxOrigNetId.Controls.Add(Me.Label29)
        Me.gbxOrigNetId.Location = New System.Drawing.Point(12, 5)
        Me.gbxOrigNetId.Name = "gbxOrigNetId"
        Me.gbxOrigNetId.Size = New System.Drawing.Size(243, 54)
        Me.gbxOrigNetId.TabIndex = 99
        Me.gbxOrigNetId.TabStop = False
        Me.gbxOrigNetId.Tag = CType(0, Byte)
        Me.gbxOrigNetId.Text = "                               "
        '
        'txtOriginalNetworkIdT
        '
        Me.txtOriginalNetworkIdT.BackColor = System.Drawing.SystemColors.Info
        Me.txtOriginalNetworkIdT.Location = New System.Drawing.Point(98, 20)
        Me.txtOriginalNetworkIdT.Name = "txtOriginalNetworkIdT"
        Me.txtOriginalNetworkIdT.ReadOnly = True
        Me.txtOriginalNetworkIdT.Size = New System.Drawing.Size(126, 20)
        Me.txtOriginalNetworkIdT.TabIndex = 94
        Me.txtOriginalNetworkIdT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(19, 23)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(37, 13)
        Me.Label30.TabIndex = 92
        Me.Label30.Text = "Value:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(8, 0)
        Me.Label29.Margin = New System.Windows.Forms.Padding(3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(97, 13)
        Me.Label29.TabIndex = 91
        Me.Label29.Tag = CType(0, Byte)
        Me.Label29.Text = "Original Network Id"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbxNetId
        '
        Me.gbxNetId.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbxNetId.Controls.Add(Me.lblNetIdRange)
        Me.gbxNetId.Controls.Add(Me.Label24)
        Me.gbxNetId.Controls.Add(Me.nudNetworkIdT)
        Me.gbxNetId.Controls.Add(Me.txtNetIdRange)
        Me.gbxNetId.Controls.Add(Me.Label2)
        Me.gbxNetId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxNetId.Location = New System.Drawing.Point(12, 65)
        Me.gbxNetId.Name = "gbxNetId"
        Me.gbxNetId.Size = New System.Drawing.Size(243, 82)
        Me.gbxNetId.TabIndex = 78
        Me.gbxNetId.TabStop = False
        Me.gbxNetId.Tag = CType(0, Byte)
        Me.gbxNetId.Text = "                "
        '
        'lblNetIdRange
        '
        Me.lblNetIdRange.AutoSize = True
        Me.lblNetIdRange.Location = New System.Drawing.Point(19, 25)
        Me.lblNetIdRange.Name = "lblNetIdRange"
        Me.lblNetIdRange.Size = New System.Drawing.Size(63, 13)
        Me.lblNetIdRange.TabIndex = 86
        Me.lblNetIdRange.Text = "Valid range:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(19, 50)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(37, 13)
        Me.Label24.TabIndex = 90
        Me.Label24.Text = "Value:"
        '
        'nudNetworkIdT
        '
        Me.nudNetworkIdT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudNetworkIdT.Location = New System.Drawing.Point(98, 48)
        Me.nudNetworkIdT.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudNetworkIdT.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNetworkIdT.Name = "nudNetworkIdT"
        Me.nudNetworkIdT.Size = New System.Drawing.Size(126, 20)
        Me.nudNetworkIdT.TabIndex = 89
        Me.nudNetworkIdT.Value = New Decimal(New Integer() {256, 0, 0, 0})
        '
        'txtNetIdRange
        '
        Me.txtNetIdRange.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetIdRange.Location = New System.Drawing.Point(98, 22)
        Me.txtNetIdRange.Name = "txtNetIdRange"
        Me.txtNetIdRange.ReadOnly = True
        Me.txtNetIdRange.Size = New System.Drawing.Size(126, 20)
        Me.txtNetIdRange.TabIndex = 88
        Me.txtNetIdRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 73
        Me.Label2.Tag = CType(0, Byte)
        Me.Label2.Text = "Network Id"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbNetworkType)
        Me.GroupBox1.Controls.Add(Me.lblNetworkType)
        Me.GroupBox1.Controls.Add(Me.cmbRegions)
        Me.GroupBox1.Controls.Add(Me.lblRange)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtTsIdRange)
        Me.GroupBox1.Controls.Add(Me.lblRegion)
        Me.GroupBox1.Controls.Add(Me.nudTransportStreamIdT)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 153)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(243, 140)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = CType(0, Byte)
        Me.GroupBox1.Text = "                           "
        '
        'cmbNetworkType
        '
        Me.cmbNetworkType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNetworkType.Items.AddRange(New Object() {"National", "Regional"})
        Me.cmbNetworkType.Location = New System.Drawing.Point(98, 21)
        Me.cmbNetworkType.Name = "cmbNetworkType"
        Me.cmbNetworkType.ReadOnly = True
        Me.cmbNetworkType.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbNetworkType.Size = New System.Drawing.Size(126, 21)
        Me.cmbNetworkType.TabIndex = 85
        Me.cmbNetworkType.Tag = CType(0, Byte)
        Me.cmbNetworkType.Text = "Regional"
        '
        'lblNetworkType
        '
        Me.lblNetworkType.AutoSize = True
        Me.lblNetworkType.Location = New System.Drawing.Point(19, 24)
        Me.lblNetworkType.Name = "lblNetworkType"
        Me.lblNetworkType.Size = New System.Drawing.Size(73, 13)
        Me.lblNetworkType.TabIndex = 84
        Me.lblNetworkType.Text = "Network type:"
        '
        'cmbRegions
        '
        Me.cmbRegions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRegions.Location = New System.Drawing.Point(98, 48)
        Me.cmbRegions.Name = "cmbRegions"
        Me.cmbRegions.ReadOnly = True
        Me.cmbRegions.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbRegions.Size = New System.Drawing.Size(126, 21)
        Me.cmbRegions.TabIndex = 83
        Me.cmbRegions.Tag = CType(0, Byte)
        Me.cmbRegions.Text = "Piemonte"
        '
        'lblRange
        '
        Me.lblRange.AutoSize = True
        Me.lblRange.Location = New System.Drawing.Point(19, 78)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(63, 13)
        Me.lblRange.TabIndex = 69
        Me.lblRange.Text = "Valid range:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(19, 109)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(37, 13)
        Me.Label15.TabIndex = 68
        Me.Label15.Text = "Value:"
        '
        'txtTsIdRange
        '
        Me.txtTsIdRange.BackColor = System.Drawing.SystemColors.Info
        Me.txtTsIdRange.Location = New System.Drawing.Point(98, 75)
        Me.txtTsIdRange.Name = "txtTsIdRange"
        Me.txtTsIdRange.ReadOnly = True
        Me.txtTsIdRange.Size = New System.Drawing.Size(126, 20)
        Me.txtTsIdRange.TabIndex = 67
        Me.txtTsIdRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.Location = New System.Drawing.Point(19, 51)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(44, 13)
        Me.lblRegion.TabIndex = 66
        Me.lblRegion.Text = "Region:"
        '
        'nudTransportStreamIdT
        '
        Me.nudTransportStreamIdT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTransportStreamIdT.Location = New System.Drawing.Point(98, 107)
        Me.nudTransportStreamIdT.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudTransportStreamIdT.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTransportStreamIdT.Name = "nudTransportStreamIdT"
        Me.nudTransportStreamIdT.Size = New System.Drawing.Size(126, 20)
        Me.nudTransportStreamIdT.TabIndex = 56
        Me.nudTransportStreamIdT.Value = New Decimal(New Integer() {256, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Transport Stream Id"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudNetworkIdS
        '
        Me.nudNetworkIdS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudNetworkIdS.Location = New System.Drawing.Point(148, 32)
        Me.nudNetworkIdS.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudNetworkIdS.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNetworkIdS.Name = "nudNetworkIdS"
        Me.nudNetworkIdS.Size = New System.Drawing.Size(88, 20)
        Me.nudNetworkIdS.TabIndex = 74
        Me.nudNetworkIdS.Tag = CType(1, Byte)
        Me.nudNetworkIdS.Value = New Decimal(New Integer() {256, 0, 0, 0})
        '
        'lblNetIdS
        '
        Me.lblNetIdS.AutoSize = True
        Me.lblNetIdS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetIdS.Location = New System.Drawing.Point(20, 34)
        Me.lblNetIdS.Margin = New System.Windows.Forms.Padding(3)
        Me.lblNetIdS.Name = "lblNetIdS"
        Me.lblNetIdS.Size = New System.Drawing.Size(59, 13)
        Me.lblNetIdS.TabIndex = 74
        Me.lblNetIdS.Tag = CType(1, Byte)
        Me.lblNetIdS.Text = "Network Id"
        Me.lblNetIdS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudTransportStreamIdS
        '
        Me.nudTransportStreamIdS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTransportStreamIdS.Location = New System.Drawing.Point(148, 58)
        Me.nudTransportStreamIdS.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudTransportStreamIdS.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTransportStreamIdS.Name = "nudTransportStreamIdS"
        Me.nudTransportStreamIdS.Size = New System.Drawing.Size(88, 20)
        Me.nudTransportStreamIdS.TabIndex = 77
        Me.nudTransportStreamIdS.Tag = CType(1, Byte)
        Me.nudTransportStreamIdS.Value = New Decimal(New Integer() {4096, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(20, 60)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 13)
        Me.Label9.TabIndex = 57
        Me.Label9.Tag = CType(1, Byte)
        Me.Label9.Text = "Transport Stream Id"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCountries
        '
        Me.cmbCountries.AllowResizeDropDown = True
        Me.cmbCountries.ControlSize = New System.Drawing.Size(1, 1)
        Me.cmbCountries.DropDownSizeMode = MyControls.ComboBoxResizable.SizeMode.SizeChangeable
        Me.cmbCountries.DropSize = New System.Drawing.Size(300, 300)
        Me.cmbCountries.Location = New System.Drawing.Point(133, 21)
        Me.cmbCountries.Name = "cmbCountries"
        Me.cmbCountries.ReadOnly = True
        Me.cmbCountries.Size = New System.Drawing.Size(126, 21)
        Me.cmbCountries.TabIndex = 75
        Me.cmbCountries.Tag = CType(0, Byte)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(43, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(46, 13)
        Me.Label19.TabIndex = 86
        Me.Label19.Tag = CType(0, Byte)
        Me.Label19.Text = "Country:"
        '
        'gbxNIT
        '
        Me.gbxNIT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbxNIT.Controls.Add(Me.zpnl2)
        Me.gbxNIT.Location = New System.Drawing.Point(492, 121)
        Me.gbxNIT.Name = "gbxNIT"
        Me.gbxNIT.Size = New System.Drawing.Size(312, 350)
        Me.gbxNIT.TabIndex = 80
        Me.gbxNIT.TabStop = False
        Me.gbxNIT.Text = "NIT"
        '
        'zpnl2
        '
        Me.zpnl2.Controls.Add(Me.cmbModulationSystem)
        Me.zpnl2.Controls.Add(Me.Label18)
        Me.zpnl2.Controls.Add(Me.cmbRollOff)
        Me.zpnl2.Controls.Add(Me.lblRollOff)
        Me.zpnl2.Controls.Add(Me.Label14)
        Me.zpnl2.Controls.Add(Me.Label13)
        Me.zpnl2.Controls.Add(Me.cmbTxMode)
        Me.zpnl2.Controls.Add(Me.Label27)
        Me.zpnl2.Controls.Add(Me.Label11)
        Me.zpnl2.Controls.Add(Me.Label10)
        Me.zpnl2.Controls.Add(Me.Label21)
        Me.zpnl2.Controls.Add(Me.Label8)
        Me.zpnl2.Controls.Add(Me.cmbFecHP)
        Me.zpnl2.Controls.Add(Me.cmbBW)
        Me.zpnl2.Controls.Add(Me.cmbFecLP)
        Me.zpnl2.Controls.Add(Me.cmbGuardInterval)
        Me.zpnl2.Controls.Add(Me.Label20)
        Me.zpnl2.Controls.Add(Me.nudFrequencyT)
        Me.zpnl2.Controls.Add(Me.Label23)
        Me.zpnl2.Controls.Add(Me.cmbHierarchyInfo)
        Me.zpnl2.Controls.Add(Me.lblFecLp)
        Me.zpnl2.Controls.Add(Me.Label28)
        Me.zpnl2.Controls.Add(Me.lblPriority)
        Me.zpnl2.Controls.Add(Me.Label25)
        Me.zpnl2.Controls.Add(Me.Label17)
        Me.zpnl2.Controls.Add(Me.Label1)
        Me.zpnl2.Controls.Add(Me.Label16)
        Me.zpnl2.Controls.Add(Me.cmbPriority)
        Me.zpnl2.Controls.Add(Me.cmbModulationT)
        Me.zpnl2.Controls.Add(Me.txtNetworkNameT)
        Me.zpnl2.Controls.Add(Me.cmbOtherFrequency)
        Me.zpnl2.Controls.Add(Me.txtNetworkNameS)
        Me.zpnl2.Controls.Add(Me.Label12)
        Me.zpnl2.Controls.Add(Me.Label31)
        Me.zpnl2.Controls.Add(Me.Label32)
        Me.zpnl2.Controls.Add(Me.Label7)
        Me.zpnl2.Controls.Add(Me.Label34)
        Me.zpnl2.Controls.Add(Me.Label35)
        Me.zpnl2.Controls.Add(Me.Label37)
        Me.zpnl2.Controls.Add(Me.Label38)
        Me.zpnl2.Controls.Add(Me.Label4)
        Me.zpnl2.Controls.Add(Me.nudFrequencyS)
        Me.zpnl2.Controls.Add(Me.cmbPolarization)
        Me.zpnl2.Controls.Add(Me.cmbModulationS)
        Me.zpnl2.Controls.Add(Me.cmbWestEast)
        Me.zpnl2.Controls.Add(Me.cmbFEC)
        Me.zpnl2.Controls.Add(Me.nudOrbitalPosition)
        Me.zpnl2.Controls.Add(Me.nudSymbolRate)
        Me.zpnl2.Location = New System.Drawing.Point(38, 20)
        Me.zpnl2.Name = "zpnl2"
        Me.zpnl2.PanelCount = 2
        Me.zpnl2.SelectedIndex = 0
        Me.zpnl2.Size = New System.Drawing.Size(236, 295)
        Me.zpnl2.TabIndex = 75
        '
        'cmbModulationSystem
        '
        Me.cmbModulationSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModulationSystem.Items.AddRange(New Object() {"DVB-S", "DVB-S2"})
        Me.cmbModulationSystem.Location = New System.Drawing.Point(108, 215)
        Me.cmbModulationSystem.Name = "cmbModulationSystem"
        Me.cmbModulationSystem.ReadOnly = True
        Me.cmbModulationSystem.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbModulationSystem.Size = New System.Drawing.Size(126, 21)
        Me.cmbModulationSystem.TabIndex = 86
        Me.cmbModulationSystem.Tag = CType(1, Byte)
        Me.cmbModulationSystem.Text = "DVB-S"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(3, 218)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 13)
        Me.Label18.TabIndex = 85
        Me.Label18.Tag = CType(1, Byte)
        Me.Label18.Text = "Modul. System"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbRollOff
        '
        Me.cmbRollOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRollOff.Items.AddRange(New Object() {"α = 0.35", "α = 0.25", "α = 0.20"})
        Me.cmbRollOff.Location = New System.Drawing.Point(108, 242)
        Me.cmbRollOff.Name = "cmbRollOff"
        Me.cmbRollOff.ReadOnly = True
        Me.cmbRollOff.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbRollOff.Size = New System.Drawing.Size(126, 21)
        Me.cmbRollOff.TabIndex = 84
        Me.cmbRollOff.Tag = CType(1, Byte)
        Me.cmbRollOff.Text = "α = 0.35"
        '
        'lblRollOff
        '
        Me.lblRollOff.AutoSize = True
        Me.lblRollOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRollOff.Location = New System.Drawing.Point(3, 245)
        Me.lblRollOff.Margin = New System.Windows.Forms.Padding(3)
        Me.lblRollOff.Name = "lblRollOff"
        Me.lblRollOff.Size = New System.Drawing.Size(42, 13)
        Me.lblRollOff.TabIndex = 83
        Me.lblRollOff.Tag = CType(1, Byte)
        Me.lblRollOff.Text = "Roll Off"
        Me.lblRollOff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(187, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 13)
        Me.Label14.TabIndex = 82
        Me.Label14.Tag = CType(1, Byte)
        Me.Label14.Text = "Degrees"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(204, 57)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 81
        Me.Label13.Tag = CType(1, Byte)
        Me.Label13.Text = "Ms/s"
        '
        'cmbTxMode
        '
        Me.cmbTxMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTxMode.Items.AddRange(New Object() {"2k", "8k", "4k"})
        Me.cmbTxMode.Location = New System.Drawing.Point(108, 136)
        Me.cmbTxMode.Name = "cmbTxMode"
        Me.cmbTxMode.ReadOnly = True
        Me.cmbTxMode.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbTxMode.Size = New System.Drawing.Size(78, 21)
        Me.cmbTxMode.TabIndex = 61
        Me.cmbTxMode.Tag = CType(0, Byte)
        Me.cmbTxMode.Text = "8k"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(1, 139)
        Me.Label27.Margin = New System.Windows.Forms.Padding(3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 38
        Me.Label27.Tag = CType(0, Byte)
        Me.Label27.Text = "Tx Mode"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(192, 139)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 79
        Me.Label11.Tag = CType(0, Byte)
        Me.Label11.Text = "Carriers"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(205, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 78
        Me.Label10.Tag = CType(0, Byte)
        Me.Label10.Text = "MHz"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(1, 166)
        Me.Label21.Margin = New System.Windows.Forms.Padding(3)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(73, 13)
        Me.Label21.TabIndex = 34
        Me.Label21.Tag = CType(0, Byte)
        Me.Label21.Text = "Hierarchy Info"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(205, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 77
        Me.Label8.Tag = CType(0, Byte)
        Me.Label8.Text = "MHz"
        '
        'cmbFecHP
        '
        Me.cmbFecHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFecHP.Items.AddRange(New Object() {"1/2", "2/3", "3/4", "5/6", "7/8"})
        Me.cmbFecHP.Location = New System.Drawing.Point(108, 190)
        Me.cmbFecHP.Name = "cmbFecHP"
        Me.cmbFecHP.ReadOnly = True
        Me.cmbFecHP.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbFecHP.Size = New System.Drawing.Size(126, 21)
        Me.cmbFecHP.TabIndex = 58
        Me.cmbFecHP.Tag = CType(0, Byte)
        Me.cmbFecHP.Text = "3/4"
        '
        'cmbBW
        '
        Me.cmbBW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBW.FormattingEnabled = True
        Me.cmbBW.Items.AddRange(New Object() {"8", "7", "6", "5"})
        Me.cmbBW.Location = New System.Drawing.Point(108, 55)
        Me.cmbBW.Name = "cmbBW"
        Me.cmbBW.ReadOnly = True
        Me.cmbBW.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbBW.Size = New System.Drawing.Size(91, 21)
        Me.cmbBW.TabIndex = 63
        Me.cmbBW.Tag = CType(0, Byte)
        Me.cmbBW.Text = "8"
        '
        'cmbFecLP
        '
        Me.cmbFecLP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFecLP.Items.AddRange(New Object() {"1/2", "2/3", "3/4", "5/6", "7/8"})
        Me.cmbFecLP.Location = New System.Drawing.Point(108, 217)
        Me.cmbFecLP.Name = "cmbFecLP"
        Me.cmbFecLP.ReadOnly = True
        Me.cmbFecLP.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbFecLP.Size = New System.Drawing.Size(126, 21)
        Me.cmbFecLP.TabIndex = 59
        Me.cmbFecLP.Tag = CType(0, Byte)
        Me.cmbFecLP.Text = "3/4"
        '
        'cmbGuardInterval
        '
        Me.cmbGuardInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGuardInterval.Items.AddRange(New Object() {"1/32", "1/16", "1/8", "1/4"})
        Me.cmbGuardInterval.Location = New System.Drawing.Point(108, 244)
        Me.cmbGuardInterval.Name = "cmbGuardInterval"
        Me.cmbGuardInterval.ReadOnly = True
        Me.cmbGuardInterval.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbGuardInterval.Size = New System.Drawing.Size(126, 21)
        Me.cmbGuardInterval.TabIndex = 60
        Me.cmbGuardInterval.Tag = CType(0, Byte)
        Me.cmbGuardInterval.Text = "1/4"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(1, 112)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 13)
        Me.Label20.TabIndex = 33
        Me.Label20.Tag = CType(0, Byte)
        Me.Label20.Text = "Modulation"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudFrequencyT
        '
        Me.nudFrequencyT.DecimalPlaces = 6
        Me.nudFrequencyT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudFrequencyT.Increment = New Decimal(New Integer() {1, 0, 0, 327680})
        Me.nudFrequencyT.Location = New System.Drawing.Point(108, 29)
        Me.nudFrequencyT.Maximum = New Decimal(New Integer() {-10, 9, 0, 393216})
        Me.nudFrequencyT.Minimum = New Decimal(New Integer() {1, 0, 0, 327680})
        Me.nudFrequencyT.Name = "nudFrequencyT"
        Me.nudFrequencyT.Size = New System.Drawing.Size(91, 20)
        Me.nudFrequencyT.TabIndex = 54
        Me.nudFrequencyT.Tag = CType(0, Byte)
        Me.nudFrequencyT.Value = New Decimal(New Integer() {474, 0, 0, 0})
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(1, 193)
        Me.Label23.Margin = New System.Windows.Forms.Padding(3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 13)
        Me.Label23.TabIndex = 35
        Me.Label23.Tag = CType(0, Byte)
        Me.Label23.Text = "FEC HP"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbHierarchyInfo
        '
        Me.cmbHierarchyInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHierarchyInfo.Items.AddRange(New Object() {"Non H. native interl.", "α=1 native interl.", "α=2 native interl.", "α=4 native interl.", "Non H. in-depth interl.", "α=1 in-depth interl.", "α=2 in-depth interl.", "α=4 in-depth interl."})
        Me.cmbHierarchyInfo.Location = New System.Drawing.Point(108, 163)
        Me.cmbHierarchyInfo.Name = "cmbHierarchyInfo"
        Me.cmbHierarchyInfo.ReadOnly = True
        Me.cmbHierarchyInfo.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbHierarchyInfo.Size = New System.Drawing.Size(126, 21)
        Me.cmbHierarchyInfo.TabIndex = 57
        Me.cmbHierarchyInfo.Tag = CType(0, Byte)
        Me.cmbHierarchyInfo.Text = "Non H. native interl."
        '
        'lblFecLp
        '
        Me.lblFecLp.AutoSize = True
        Me.lblFecLp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecLp.Location = New System.Drawing.Point(1, 220)
        Me.lblFecLp.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFecLp.Name = "lblFecLp"
        Me.lblFecLp.Size = New System.Drawing.Size(43, 13)
        Me.lblFecLp.TabIndex = 36
        Me.lblFecLp.Tag = CType(0, Byte)
        Me.lblFecLp.Text = "FEC LP"
        Me.lblFecLp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(1, 274)
        Me.Label28.Margin = New System.Windows.Forms.Padding(3)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(86, 13)
        Me.Label28.TabIndex = 39
        Me.Label28.Tag = CType(0, Byte)
        Me.Label28.Text = "Other Frequency"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPriority
        '
        Me.lblPriority.AutoSize = True
        Me.lblPriority.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority.Location = New System.Drawing.Point(1, 85)
        Me.lblPriority.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(38, 13)
        Me.lblPriority.TabIndex = 32
        Me.lblPriority.Tag = CType(0, Byte)
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(1, 247)
        Me.Label25.Margin = New System.Windows.Forms.Padding(3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(74, 13)
        Me.Label25.TabIndex = 37
        Me.Label25.Tag = CType(0, Byte)
        Me.Label25.Text = "Guard Interval"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(1, 58)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 13)
        Me.Label17.TabIndex = 31
        Me.Label17.Tag = CType(0, Byte)
        Me.Label17.Text = "BW"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 58
        Me.Label1.Tag = CType(0, Byte)
        Me.Label1.Text = "Network Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(1, 32)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Tag = CType(0, Byte)
        Me.Label16.Text = "Frequency"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPriority
        '
        Me.cmbPriority.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPriority.Items.AddRange(New Object() {"Low", "High"})
        Me.cmbPriority.Location = New System.Drawing.Point(108, 82)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.ReadOnly = True
        Me.cmbPriority.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbPriority.Size = New System.Drawing.Size(126, 21)
        Me.cmbPriority.TabIndex = 55
        Me.cmbPriority.Tag = CType(0, Byte)
        Me.cmbPriority.Text = "High"
        '
        'cmbModulationT
        '
        Me.cmbModulationT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModulationT.Items.AddRange(New Object() {"QPSK", "16QAM", "64QAM"})
        Me.cmbModulationT.Location = New System.Drawing.Point(108, 109)
        Me.cmbModulationT.Name = "cmbModulationT"
        Me.cmbModulationT.ReadOnly = True
        Me.cmbModulationT.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbModulationT.Size = New System.Drawing.Size(126, 21)
        Me.cmbModulationT.TabIndex = 56
        Me.cmbModulationT.Tag = CType(0, Byte)
        Me.cmbModulationT.Text = "QPSK"
        '
        'txtNetworkNameT
        '
        Me.txtNetworkNameT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetworkNameT.Location = New System.Drawing.Point(108, 3)
        Me.txtNetworkNameT.Name = "txtNetworkNameT"
        Me.txtNetworkNameT.Size = New System.Drawing.Size(126, 20)
        Me.txtNetworkNameT.TabIndex = 53
        Me.txtNetworkNameT.Tag = CType(0, Byte)
        '
        'cmbOtherFrequency
        '
        Me.cmbOtherFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOtherFrequency.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmbOtherFrequency.Location = New System.Drawing.Point(108, 271)
        Me.cmbOtherFrequency.Name = "cmbOtherFrequency"
        Me.cmbOtherFrequency.ReadOnly = True
        Me.cmbOtherFrequency.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbOtherFrequency.Size = New System.Drawing.Size(126, 21)
        Me.cmbOtherFrequency.TabIndex = 62
        Me.cmbOtherFrequency.Tag = CType(0, Byte)
        Me.cmbOtherFrequency.Text = "No"
        '
        'txtNetworkNameS
        '
        Me.txtNetworkNameS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetworkNameS.Location = New System.Drawing.Point(108, 3)
        Me.txtNetworkNameS.Name = "txtNetworkNameS"
        Me.txtNetworkNameS.Size = New System.Drawing.Size(126, 20)
        Me.txtNetworkNameS.TabIndex = 75
        Me.txtNetworkNameS.Tag = CType(1, Byte)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(204, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(28, 13)
        Me.Label12.TabIndex = 80
        Me.Label12.Tag = CType(1, Byte)
        Me.Label12.Text = "GHz"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(3, 57)
        Me.Label31.Margin = New System.Windows.Forms.Padding(3)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(67, 13)
        Me.Label31.TabIndex = 72
        Me.Label31.Tag = CType(1, Byte)
        Me.Label31.Text = "Symbol Rate"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 31)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(57, 13)
        Me.Label32.TabIndex = 73
        Me.Label32.Tag = CType(1, Byte)
        Me.Label32.Text = "Frequency"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 6)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 76
        Me.Label7.Tag = CType(1, Byte)
        Me.Label7.Text = "Network Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(3, 83)
        Me.Label34.Margin = New System.Windows.Forms.Padding(3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(77, 13)
        Me.Label34.TabIndex = 74
        Me.Label34.Tag = CType(1, Byte)
        Me.Label34.Text = "Orbital Position"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(3, 110)
        Me.Label35.Margin = New System.Windows.Forms.Padding(3)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(64, 13)
        Me.Label35.TabIndex = 75
        Me.Label35.Tag = CType(1, Byte)
        Me.Label35.Text = "West / East"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(3, 137)
        Me.Label37.Margin = New System.Windows.Forms.Padding(3)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(59, 13)
        Me.Label37.TabIndex = 76
        Me.Label37.Tag = CType(1, Byte)
        Me.Label37.Text = "Modulation"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(3, 164)
        Me.Label38.Margin = New System.Windows.Forms.Padding(3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(27, 13)
        Me.Label38.TabIndex = 77
        Me.Label38.Tag = CType(1, Byte)
        Me.Label38.Text = "FEC"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 191)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 78
        Me.Label4.Tag = CType(1, Byte)
        Me.Label4.Text = "Polarization"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudFrequencyS
        '
        Me.nudFrequencyS.DecimalPlaces = 5
        Me.nudFrequencyS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudFrequencyS.Increment = New Decimal(New Integer() {1, 0, 0, 327680})
        Me.nudFrequencyS.Location = New System.Drawing.Point(108, 29)
        Me.nudFrequencyS.Maximum = New Decimal(New Integer() {99999999, 0, 0, 327680})
        Me.nudFrequencyS.Name = "nudFrequencyS"
        Me.nudFrequencyS.Size = New System.Drawing.Size(92, 20)
        Me.nudFrequencyS.TabIndex = 67
        Me.nudFrequencyS.Tag = CType(1, Byte)
        Me.nudFrequencyS.Value = New Decimal(New Integer() {1175725, 0, 0, 327680})
        '
        'cmbPolarization
        '
        Me.cmbPolarization.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPolarization.Items.AddRange(New Object() {"Linear Horizontal", "Linear Vertical", "Circular Left", "Circular Right"})
        Me.cmbPolarization.Location = New System.Drawing.Point(108, 188)
        Me.cmbPolarization.Name = "cmbPolarization"
        Me.cmbPolarization.ReadOnly = True
        Me.cmbPolarization.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbPolarization.Size = New System.Drawing.Size(126, 21)
        Me.cmbPolarization.TabIndex = 71
        Me.cmbPolarization.Tag = CType(1, Byte)
        Me.cmbPolarization.Text = "Linear Horizontal"
        '
        'cmbModulationS
        '
        Me.cmbModulationS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModulationS.Items.AddRange(New Object() {"Auto", "QPSK", "8PSK", "16-QAM"})
        Me.cmbModulationS.Location = New System.Drawing.Point(108, 134)
        Me.cmbModulationS.Name = "cmbModulationS"
        Me.cmbModulationS.ReadOnly = True
        Me.cmbModulationS.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbModulationS.Size = New System.Drawing.Size(126, 21)
        Me.cmbModulationS.TabIndex = 69
        Me.cmbModulationS.Tag = CType(1, Byte)
        Me.cmbModulationS.Text = "QPSK"
        '
        'cmbWestEast
        '
        Me.cmbWestEast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWestEast.Items.AddRange(New Object() {"West", "East"})
        Me.cmbWestEast.Location = New System.Drawing.Point(108, 107)
        Me.cmbWestEast.Name = "cmbWestEast"
        Me.cmbWestEast.ReadOnly = True
        Me.cmbWestEast.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbWestEast.Size = New System.Drawing.Size(126, 21)
        Me.cmbWestEast.TabIndex = 65
        Me.cmbWestEast.Tag = CType(1, Byte)
        Me.cmbWestEast.Text = "West"
        '
        'cmbFEC
        '
        Me.cmbFEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFEC.Items.AddRange(New Object() {"1/2", "2/3", "3/4", "5/6", "7/8", "8/9", "3/5", "4/5", "9/10"})
        Me.cmbFEC.Location = New System.Drawing.Point(108, 161)
        Me.cmbFEC.Name = "cmbFEC"
        Me.cmbFEC.ReadOnly = True
        Me.cmbFEC.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Fixed
        Me.cmbFEC.Size = New System.Drawing.Size(126, 21)
        Me.cmbFEC.TabIndex = 70
        Me.cmbFEC.Tag = CType(1, Byte)
        Me.cmbFEC.Text = "3/4"
        '
        'nudOrbitalPosition
        '
        Me.nudOrbitalPosition.DecimalPlaces = 1
        Me.nudOrbitalPosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudOrbitalPosition.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudOrbitalPosition.Location = New System.Drawing.Point(108, 81)
        Me.nudOrbitalPosition.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudOrbitalPosition.Name = "nudOrbitalPosition"
        Me.nudOrbitalPosition.Size = New System.Drawing.Size(73, 20)
        Me.nudOrbitalPosition.TabIndex = 68
        Me.nudOrbitalPosition.Tag = CType(1, Byte)
        Me.nudOrbitalPosition.Value = New Decimal(New Integer() {13, 0, 0, 0})
        '
        'nudSymbolRate
        '
        Me.nudSymbolRate.DecimalPlaces = 4
        Me.nudSymbolRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSymbolRate.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.nudSymbolRate.Location = New System.Drawing.Point(108, 55)
        Me.nudSymbolRate.Maximum = New Decimal(New Integer() {9999999, 0, 0, 262144})
        Me.nudSymbolRate.Name = "nudSymbolRate"
        Me.nudSymbolRate.Size = New System.Drawing.Size(92, 20)
        Me.nudSymbolRate.TabIndex = 66
        Me.nudSymbolRate.Tag = CType(1, Byte)
        Me.nudSymbolRate.Value = New Decimal(New Integer() {2745, 0, 0, 131072})
        '
        'rdbTerrestrial
        '
        Me.rdbTerrestrial.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rdbTerrestrial.AutoSize = True
        Me.rdbTerrestrial.Checked = True
        Me.rdbTerrestrial.Location = New System.Drawing.Point(207, 76)
        Me.rdbTerrestrial.Name = "rdbTerrestrial"
        Me.rdbTerrestrial.Size = New System.Drawing.Size(71, 17)
        Me.rdbTerrestrial.TabIndex = 60
        Me.rdbTerrestrial.TabStop = True
        Me.rdbTerrestrial.Text = "Terrestrial"
        Me.rdbTerrestrial.UseVisualStyleBackColor = True
        '
        'lblDelivery
        '
        Me.lblDelivery.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDelivery.AutoSize = True
        Me.lblDelivery.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelivery.Location = New System.Drawing.Point(97, 78)
        Me.lblDelivery.Name = "lblDelivery"
        Me.lblDelivery.Size = New System.Drawing.Size(84, 13)
        Me.lblDelivery.TabIndex = 78
        Me.lblDelivery.Text = "Delivery medium"
        '
        'rdbSatellite
        '
        Me.rdbSatellite.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rdbSatellite.AutoSize = True
        Me.rdbSatellite.Location = New System.Drawing.Point(284, 76)
        Me.rdbSatellite.Name = "rdbSatellite"
        Me.rdbSatellite.Size = New System.Drawing.Size(62, 17)
        Me.rdbSatellite.TabIndex = 72
        Me.rdbSatellite.Text = "Satellite"
        Me.rdbSatellite.UseVisualStyleBackColor = True
        '
        'chkSDT
        '
        Me.chkSDT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkSDT.AutoSize = True
        Me.chkSDT.Checked = True
        Me.chkSDT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSDT.Location = New System.Drawing.Point(264, 33)
        Me.chkSDT.Name = "chkSDT"
        Me.chkSDT.Size = New System.Drawing.Size(48, 17)
        Me.chkSDT.TabIndex = 50
        Me.chkSDT.Text = "SDT"
        Me.chkSDT.UseVisualStyleBackColor = True
        '
        'chkPAT
        '
        Me.chkPAT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkPAT.AutoSize = True
        Me.chkPAT.Checked = True
        Me.chkPAT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPAT.Location = New System.Drawing.Point(100, 33)
        Me.chkPAT.Name = "chkPAT"
        Me.chkPAT.Size = New System.Drawing.Size(47, 17)
        Me.chkPAT.TabIndex = 58
        Me.chkPAT.Text = "PAT"
        Me.chkPAT.UseVisualStyleBackColor = True
        '
        'chkNIT
        '
        Me.chkNIT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkNIT.AutoSize = True
        Me.chkNIT.Checked = True
        Me.chkNIT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNIT.Location = New System.Drawing.Point(180, 33)
        Me.chkNIT.Name = "chkNIT"
        Me.chkNIT.Size = New System.Drawing.Size(44, 17)
        Me.chkNIT.TabIndex = 52
        Me.chkNIT.Text = "NIT"
        Me.chkNIT.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Location = New System.Drawing.Point(1, 26)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(911, 536)
        Me.TabControl1.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbOpen, Me.ToolStripSeparator1, Me.tsbDownload, Me.tsbUpload, Me.ToolStripSeparator2, Me.tsbAddProgram, Me.tsbRemoveProgram})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(913, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(23, 22)
        Me.tsbSave.Text = "ToolStripButton1"
        Me.tsbSave.ToolTipText = "Save tables"
        '
        'tsbOpen
        '
        Me.tsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpen.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpen.Text = "ToolStripButton2"
        Me.tsbOpen.ToolTipText = "Open saved tables"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbDownload
        '
        Me.tsbDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDownload.Image = CType(resources.GetObject("tsbDownload.Image"), System.Drawing.Image)
        Me.tsbDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDownload.Name = "tsbDownload"
        Me.tsbDownload.Size = New System.Drawing.Size(23, 22)
        Me.tsbDownload.Text = "ToolStripButton1"
        Me.tsbDownload.ToolTipText = "Download tables"
        '
        'tsbUpload
        '
        Me.tsbUpload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUpload.Image = CType(resources.GetObject("tsbUpload.Image"), System.Drawing.Image)
        Me.tsbUpload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUpload.Name = "tsbUpload"
        Me.tsbUpload.Size = New System.Drawing.Size(23, 22)
        Me.tsbUpload.Text = "ToolStripButton1"
        Me.tsbUpload.ToolTipText = "Upload tables"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAddProgram
        '
        Me.tsbAddProgram.Image = My.Resources.Resources.newProgram
        Me.tsbAddProgram.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddProgram.Margin = New System.Windows.Forms.Padding(3, 1, 0, 2)
        Me.tsbAddProgram.Name = "tsbAddProgram"
        Me.tsbAddProgram.Size = New System.Drawing.Size(23, 22)
        Me.tsbAddProgram.ToolTipText = "Add service"
        '
        'tsbRemoveProgram
        '
        Me.tsbRemoveProgram.Enabled = False
        Me.tsbRemoveProgram.Image = My.Resources.Resources.deleteprogram
        Me.tsbRemoveProgram.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRemoveProgram.Name = "tsbRemoveProgram"
        Me.tsbRemoveProgram.Size = New System.Drawing.Size(23, 22)
        Me.tsbRemoveProgram.ToolTipText = "Remove selected service"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(913, 562)
        Me.Panel1.TabIndex = 3
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "tbl"
        Me.OpenFileDialog1.Filter = "Table files (*.tbl)|*.tbl"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "tbl"
        Me.SaveFileDialog1.Filter = "Table files (*.tbl)|*.tbl"
        '
        'SiTablePanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel1)
        Me.Name = "SiTablePanel"
        Me.Padding = New System.Windows.Forms.Padding(6)
        Me.Size = New System.Drawing.Size(925, 574)
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.gbxGeneral.ResumeLayout(False)
        Me.gbxGeneral.PerformLayout()
        Me.zpnl1.ResumeLayout(False)
        Me.zpnl1.PerformLayout()
        CType(Me.nudOriginalNetworkIdS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxOrigNetId.ResumeLayout(False)
        Me.gbxOrigNetId.PerformLayout()
        Me.gbxNetId.ResumeLayout(False)
        Me.gbxNetId.PerformLayout()
        CType(Me.nudNetworkIdT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudTransportStreamIdT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNetworkIdS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTransportStreamIdS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxNIT.ResumeLayout(False)
        Me.zpnl2.ResumeLayout(False)
        Me.zpnl2.PerformLayout()
        CType(Me.nudFrequencyT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFrequencyS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOrbitalPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSymbolRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
