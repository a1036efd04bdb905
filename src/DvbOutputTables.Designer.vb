Partial Class DvbOutputTables
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.MyTabControl1 = New MyControls.MyTabControl()
        Me.mtbGeneral = New MyControls.MyTabControl.MyTabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbCountries = New MyControls.ComboBoxResizable()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNetworkName = New System.Windows.Forms.TextBox()
        Me.rdbTerrestrial = New System.Windows.Forms.RadioButton()
        Me.lblNetworkName = New System.Windows.Forms.Label()
        Me.rdbSatellite = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.pnlGeneralTerrestrial = New MyControls.MyPanel()
        Me.lblTsId = New System.Windows.Forms.Label()
        Me.txtNetIdRange = New System.Windows.Forms.TextBox()
        Me.txtTsIdRange = New System.Windows.Forms.TextBox()
        Me.nudNetworkIdT = New System.Windows.Forms.NumericUpDown()
        Me.nudTransportStreamIdT = New System.Windows.Forms.NumericUpDown()
        Me.lblNetworkIdT = New System.Windows.Forms.Label()
        Me.lblRegion = New System.Windows.Forms.Label()
        Me.lblOrigNetId = New System.Windows.Forms.Label()
        Me.cmbRegions = New MyControls.ReadOnlyComboBox()
        Me.txtOriginalNetworkIdT = New System.Windows.Forms.TextBox()
        Me.lblNetworkType = New System.Windows.Forms.Label()
        Me.cmbNetworkType = New MyControls.ReadOnlyComboBox()
        Me.pnlGeneralSatellite = New MyControls.MyPanel()
        Me.nudNetworkIdS = New System.Windows.Forms.NumericUpDown()
        Me.nudOriginalNetworkIdS = New System.Windows.Forms.NumericUpDown()
        Me.lblNetworkIdS = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.nudTransportStreamIdS = New System.Windows.Forms.NumericUpDown()
        Me.lblOriginalNetworkIdS = New System.Windows.Forms.Label()
        Me.mtbDelivery = New MyControls.MyTabControl.MyTabPage()
        Me.pnlDeliveryTerrestrial = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbHierarchyParameter = New MyControls.ReadOnlyComboBox()
        Me.cmbPriority = New MyControls.ReadOnlyComboBox()
        Me.cmbHierarchical = New MyControls.ReadOnlyComboBox()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.lblHierarchyParameter = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbTxMode = New MyControls.ReadOnlyComboBox()
        Me.cmbFecHP = New MyControls.ReadOnlyComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbChannelNumber = New MyControls.ReadOnlyComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbOtherFrequency = New MyControls.ReadOnlyComboBox()
        Me.lblFecLp = New System.Windows.Forms.Label()
        Me.cmbGuardInterval = New MyControls.ReadOnlyComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbModulationT = New MyControls.ReadOnlyComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbBW = New MyControls.ReadOnlyComboBox()
        Me.cmbFecLP = New MyControls.ReadOnlyComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.pnlDeliverySatellite = New System.Windows.Forms.Panel()
        Me.cmbModulationSystem = New MyControls.ReadOnlyComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbRollOff = New MyControls.ReadOnlyComboBox()
        Me.lblRollOff = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudFrequencyS = New System.Windows.Forms.NumericUpDown()
        Me.cmbPolarization = New MyControls.ReadOnlyComboBox()
        Me.cmbModulationS = New MyControls.ReadOnlyComboBox()
        Me.cmbWestEast = New MyControls.ReadOnlyComboBox()
        Me.cmbFEC = New MyControls.ReadOnlyComboBox()
        Me.nudOrbitalPosition = New System.Windows.Forms.NumericUpDown()
        Me.nudSymbolRate = New System.Windows.Forms.NumericUpDown()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MyPanel1 = New MyControls.MyPanel()
        CType(Me.MyTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyTabControl1.SuspendLayout()
        Me.mtbGeneral.SuspendLayout()
        Me.pnlGeneralTerrestrial.SuspendLayout()
        CType(Me.nudNetworkIdT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTransportStreamIdT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGeneralSatellite.SuspendLayout()
        CType(Me.nudNetworkIdS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOriginalNetworkIdS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTransportStreamIdS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mtbDelivery.SuspendLayout()
        Me.pnlDeliveryTerrestrial.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlDeliverySatellite.SuspendLayout()
        CType(Me.nudFrequencyS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOrbitalPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSymbolRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(2, 380)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(296, 1)
        Me.Panel1.TabIndex = 10
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(239, 389)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(50, 23)
        Me.btnApply.TabIndex = 8
        Me.btnApply.Text = "Apply"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(127, 389)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(50, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(183, 389)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(50, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'MyTabControl1
        '
        Me.MyTabControl1.Alignment = MyControls.MyTabControl.MyTabControlAlignment.Top
        Me.MyTabControl1.AlwaysShowClose = False
        Me.MyTabControl1.AlwaysShowMenuGlyph = False
        Me.MyTabControl1.BarColor = System.Drawing.SystemColors.Control
        Me.MyTabControl1.BarColor2 = System.Drawing.SystemColors.Control
        Me.MyTabControl1.BarForeColor = System.Drawing.SystemColors.WindowText
        Me.MyTabControl1.BarSelectedForeColor = System.Drawing.SystemColors.WindowText
        Me.MyTabControl1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.MyTabControl1.CloseButtonBehavior = MyControls.MyTabControl.CloseButtonFunction.CloseCurrentTab
        Me.MyTabControl1.CloseButtonEnabled = True
        Me.MyTabControl1.DrawBarBorder = False
        Me.MyTabControl1.DrawPageBars = False
        Me.MyTabControl1.DrawPageBorder = False
        Me.MyTabControl1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MyTabControl1.ImageList = Nothing
        Me.MyTabControl1.ImageSize = New System.Drawing.Size(10, 10)
        Me.MyTabControl1.Items.AddRange(New MyControls.MyTabControl.MyTabPage() {Me.mtbGeneral, Me.mtbDelivery})
        Me.MyTabControl1.Location = New System.Drawing.Point(1, 1)
        Me.MyTabControl1.Name = "MyTabControl1"
        Me.MyTabControl1.SelectedIndex = 0
        Me.MyTabControl1.SelectedItem = Me.mtbGeneral
        Me.MyTabControl1.SelectedTabColor = System.Drawing.SystemColors.ControlLightLight
        Me.MyTabControl1.SelectedTabColor2 = System.Drawing.SystemColors.Window
        Me.MyTabControl1.Size = New System.Drawing.Size(298, 379)
        Me.MyTabControl1.TabColor = System.Drawing.SystemColors.ControlLightLight
        Me.MyTabControl1.TabIndex = 11
        Me.MyTabControl1.TabItemPadding = 3
        Me.MyTabControl1.Text = "MyTabControl1"
        '
        'mtbGeneral
        '
        Me.mtbGeneral.BackColor = System.Drawing.SystemColors.Window
        Me.mtbGeneral.CanClose = False
        Me.mtbGeneral.Controls.Add(Me.Label8)
        Me.mtbGeneral.Controls.Add(Me.cmbCountries)
        Me.mtbGeneral.Controls.Add(Me.Label5)
        Me.mtbGeneral.Controls.Add(Me.txtNetworkName)
        Me.mtbGeneral.Controls.Add(Me.rdbTerrestrial)
        Me.mtbGeneral.Controls.Add(Me.lblNetworkName)
        Me.mtbGeneral.Controls.Add(Me.rdbSatellite)
        Me.mtbGeneral.Controls.Add(Me.Label1)
        Me.mtbGeneral.Controls.Add(Me.lblCountry)
        Me.mtbGeneral.Controls.Add(Me.pnlGeneralTerrestrial)
        Me.mtbGeneral.Controls.Add(Me.pnlGeneralSatellite)
        Me.mtbGeneral.ImageIndex = -1
        Me.mtbGeneral.IsDrawn = True
        Me.mtbGeneral.Name = "mtbGeneral"
        Me.mtbGeneral.Selected = True
        Me.mtbGeneral.Size = New System.Drawing.Size(298, 353)
        Me.mtbGeneral.TabIndex = 0
        Me.mtbGeneral.Title = "General"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 343)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(165, 13)
        Me.Label8.TabIndex = 93
        Me.Label8.Tag = CType(1, Byte)
        Me.Label8.Text = "* Network Name is not mandatory"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCountries
        '
        Me.cmbCountries.AllowResizeDropDown = True
        Me.cmbCountries.ControlSize = New System.Drawing.Size(1, 1)
        Me.cmbCountries.DropDownSizeMode = MyControls.ComboBoxResizable.SizeMode.Windows8
        Me.cmbCountries.DropSize = New System.Drawing.Size(300, 300)
        Me.cmbCountries.Location = New System.Drawing.Point(117, 124)
        Me.cmbCountries.Name = "cmbCountries"
        Me.cmbCountries.ReadOnly = True
        Me.cmbCountries.Size = New System.Drawing.Size(163, 21)
        Me.cmbCountries.TabIndex = 87
        Me.cmbCountries.Tag = CType(0, Byte)
        Me.cmbCountries.Text = "Choose the Country..."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(280, 21)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 13)
        Me.Label5.TabIndex = 90
        Me.Label5.Tag = CType(1, Byte)
        Me.Label5.Text = "*"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNetworkName
        '
        Me.txtNetworkName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetworkName.Location = New System.Drawing.Point(116, 18)
        Me.txtNetworkName.Name = "txtNetworkName"
        Me.txtNetworkName.Size = New System.Drawing.Size(163, 20)
        Me.txtNetworkName.TabIndex = 88
        Me.txtNetworkName.Tag = CType(1, Byte)
        '
        'rdbTerrestrial
        '
        Me.rdbTerrestrial.AutoSize = True
        Me.rdbTerrestrial.Location = New System.Drawing.Point(116, 63)
        Me.rdbTerrestrial.Name = "rdbTerrestrial"
        Me.rdbTerrestrial.Size = New System.Drawing.Size(74, 17)
        Me.rdbTerrestrial.TabIndex = 85
        Me.rdbTerrestrial.Text = "Terrestrial"
        Me.rdbTerrestrial.UseVisualStyleBackColor = True
        '
        'lblNetworkName
        '
        Me.lblNetworkName.AutoSize = True
        Me.lblNetworkName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetworkName.Location = New System.Drawing.Point(11, 21)
        Me.lblNetworkName.Margin = New System.Windows.Forms.Padding(3)
        Me.lblNetworkName.Name = "lblNetworkName"
        Me.lblNetworkName.Size = New System.Drawing.Size(78, 13)
        Me.lblNetworkName.TabIndex = 89
        Me.lblNetworkName.Tag = CType(1, Byte)
        Me.lblNetworkName.Text = "Network Name"
        Me.lblNetworkName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdbSatellite
        '
        Me.rdbSatellite.AutoSize = True
        Me.rdbSatellite.Location = New System.Drawing.Point(116, 86)
        Me.rdbSatellite.Name = "rdbSatellite"
        Me.rdbSatellite.Size = New System.Drawing.Size(63, 17)
        Me.rdbSatellite.TabIndex = 86
        Me.rdbSatellite.Text = "Satellite"
        Me.rdbSatellite.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "System Type"
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.Location = New System.Drawing.Point(68, 127)
        Me.lblCountry.Margin = New System.Windows.Forms.Padding(3)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(43, 13)
        Me.lblCountry.TabIndex = 84
        Me.lblCountry.Tag = CType(0, Byte)
        Me.lblCountry.Text = "Country"
        Me.lblCountry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlGeneralTerrestrial
        '
        Me.pnlGeneralTerrestrial.BlendFactor = 1.0!
        Me.pnlGeneralTerrestrial.BlendPosition = 0.5!
        Me.pnlGeneralTerrestrial.Controls.Add(Me.lblTsId)
        Me.pnlGeneralTerrestrial.Controls.Add(Me.txtNetIdRange)
        Me.pnlGeneralTerrestrial.Controls.Add(Me.txtTsIdRange)
        Me.pnlGeneralTerrestrial.Controls.Add(Me.nudNetworkIdT)
        Me.pnlGeneralTerrestrial.Controls.Add(Me.nudTransportStreamIdT)
        Me.pnlGeneralTerrestrial.Controls.Add(Me.lblNetworkIdT)
        Me.pnlGeneralTerrestrial.Controls.Add(Me.lblRegion)
        Me.pnlGeneralTerrestrial.Controls.Add(Me.lblOrigNetId)
        Me.pnlGeneralTerrestrial.Controls.Add(Me.cmbRegions)
        Me.pnlGeneralTerrestrial.Controls.Add(Me.txtOriginalNetworkIdT)
        Me.pnlGeneralTerrestrial.Controls.Add(Me.lblNetworkType)
        Me.pnlGeneralTerrestrial.Controls.Add(Me.cmbNetworkType)
        Me.pnlGeneralTerrestrial.Location = New System.Drawing.Point(9, 146)
        Me.pnlGeneralTerrestrial.Name = "pnlGeneralTerrestrial"
        Me.pnlGeneralTerrestrial.PreventMouseWheelScroll = False
        Me.pnlGeneralTerrestrial.Size = New System.Drawing.Size(278, 175)
        Me.pnlGeneralTerrestrial.TabIndex = 91
        Me.pnlGeneralTerrestrial.Tag = 0
        Me.pnlGeneralTerrestrial.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlGeneralTerrestrial.TextMarginHorizontal = 0
        Me.pnlGeneralTerrestrial.TextMarginVertical = 0
        Me.pnlGeneralTerrestrial.Visible = False
        '
        'lblTsId
        '
        Me.lblTsId.AutoSize = True
        Me.lblTsId.Enabled = False
        Me.lblTsId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTsId.Location = New System.Drawing.Point(2, 147)
        Me.lblTsId.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTsId.Name = "lblTsId"
        Me.lblTsId.Size = New System.Drawing.Size(100, 13)
        Me.lblTsId.TabIndex = 64
        Me.lblTsId.Tag = CType(0, Byte)
        Me.lblTsId.Text = "Transport Stream Id"
        Me.lblTsId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNetIdRange
        '
        Me.txtNetIdRange.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetIdRange.Location = New System.Drawing.Point(165, 48)
        Me.txtNetIdRange.Name = "txtNetIdRange"
        Me.txtNetIdRange.ReadOnly = True
        Me.txtNetIdRange.Size = New System.Drawing.Size(106, 21)
        Me.txtNetIdRange.TabIndex = 90
        Me.txtNetIdRange.Tag = CType(0, Byte)
        Me.txtNetIdRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTsIdRange
        '
        Me.txtTsIdRange.BackColor = System.Drawing.SystemColors.Info
        Me.txtTsIdRange.Location = New System.Drawing.Point(165, 145)
        Me.txtTsIdRange.Name = "txtTsIdRange"
        Me.txtTsIdRange.ReadOnly = True
        Me.txtTsIdRange.Size = New System.Drawing.Size(106, 21)
        Me.txtTsIdRange.TabIndex = 67
        Me.txtTsIdRange.Tag = CType(0, Byte)
        Me.txtTsIdRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudNetworkIdT
        '
        Me.nudNetworkIdT.Enabled = False
        Me.nudNetworkIdT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudNetworkIdT.Location = New System.Drawing.Point(108, 49)
        Me.nudNetworkIdT.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudNetworkIdT.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNetworkIdT.Name = "nudNetworkIdT"
        Me.nudNetworkIdT.Size = New System.Drawing.Size(51, 20)
        Me.nudNetworkIdT.TabIndex = 89
        Me.nudNetworkIdT.Tag = CType(0, Byte)
        Me.nudNetworkIdT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudNetworkIdT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudTransportStreamIdT
        '
        Me.nudTransportStreamIdT.Enabled = False
        Me.nudTransportStreamIdT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTransportStreamIdT.Location = New System.Drawing.Point(108, 145)
        Me.nudTransportStreamIdT.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudTransportStreamIdT.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTransportStreamIdT.Name = "nudTransportStreamIdT"
        Me.nudTransportStreamIdT.Size = New System.Drawing.Size(51, 20)
        Me.nudTransportStreamIdT.TabIndex = 56
        Me.nudTransportStreamIdT.Tag = CType(0, Byte)
        Me.nudTransportStreamIdT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudTransportStreamIdT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblNetworkIdT
        '
        Me.lblNetworkIdT.AutoSize = True
        Me.lblNetworkIdT.Enabled = False
        Me.lblNetworkIdT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetworkIdT.Location = New System.Drawing.Point(43, 51)
        Me.lblNetworkIdT.Margin = New System.Windows.Forms.Padding(3)
        Me.lblNetworkIdT.Name = "lblNetworkIdT"
        Me.lblNetworkIdT.Size = New System.Drawing.Size(59, 13)
        Me.lblNetworkIdT.TabIndex = 88
        Me.lblNetworkIdT.Tag = CType(0, Byte)
        Me.lblNetworkIdT.Text = "Network Id"
        Me.lblNetworkIdT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.Enabled = False
        Me.lblRegion.Location = New System.Drawing.Point(62, 121)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(40, 13)
        Me.lblRegion.TabIndex = 66
        Me.lblRegion.Tag = CType(0, Byte)
        Me.lblRegion.Text = "Region"
        '
        'lblOrigNetId
        '
        Me.lblOrigNetId.AutoSize = True
        Me.lblOrigNetId.Enabled = False
        Me.lblOrigNetId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrigNetId.Location = New System.Drawing.Point(5, 11)
        Me.lblOrigNetId.Margin = New System.Windows.Forms.Padding(3)
        Me.lblOrigNetId.Name = "lblOrigNetId"
        Me.lblOrigNetId.Size = New System.Drawing.Size(97, 13)
        Me.lblOrigNetId.TabIndex = 87
        Me.lblOrigNetId.Tag = CType(0, Byte)
        Me.lblOrigNetId.Text = "Original Network Id"
        Me.lblOrigNetId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbRegions
        '
        Me.cmbRegions.Enabled = False
        Me.cmbRegions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRegions.Location = New System.Drawing.Point(108, 118)
        Me.cmbRegions.Name = "cmbRegions"
        Me.cmbRegions.ReadOnly = True
        Me.cmbRegions.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbRegions.Size = New System.Drawing.Size(163, 21)
        Me.cmbRegions.TabIndex = 83
        Me.cmbRegions.Tag = CType(0, Byte)
        '
        'txtOriginalNetworkIdT
        '
        Me.txtOriginalNetworkIdT.BackColor = System.Drawing.SystemColors.Window
        Me.txtOriginalNetworkIdT.Enabled = False
        Me.txtOriginalNetworkIdT.Location = New System.Drawing.Point(108, 8)
        Me.txtOriginalNetworkIdT.Name = "txtOriginalNetworkIdT"
        Me.txtOriginalNetworkIdT.ReadOnly = True
        Me.txtOriginalNetworkIdT.Size = New System.Drawing.Size(51, 21)
        Me.txtOriginalNetworkIdT.TabIndex = 86
        Me.txtOriginalNetworkIdT.Tag = CType(0, Byte)
        Me.txtOriginalNetworkIdT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNetworkType
        '
        Me.lblNetworkType.AutoSize = True
        Me.lblNetworkType.Enabled = False
        Me.lblNetworkType.Location = New System.Drawing.Point(30, 94)
        Me.lblNetworkType.Name = "lblNetworkType"
        Me.lblNetworkType.Size = New System.Drawing.Size(72, 13)
        Me.lblNetworkType.TabIndex = 84
        Me.lblNetworkType.Tag = CType(0, Byte)
        Me.lblNetworkType.Text = "Network type"
        '
        'cmbNetworkType
        '
        Me.cmbNetworkType.Enabled = False
        Me.cmbNetworkType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNetworkType.Items.AddRange(New Object() {"National", "Regional"})
        Me.cmbNetworkType.Location = New System.Drawing.Point(108, 91)
        Me.cmbNetworkType.Name = "cmbNetworkType"
        Me.cmbNetworkType.ReadOnly = True
        Me.cmbNetworkType.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbNetworkType.Size = New System.Drawing.Size(163, 21)
        Me.cmbNetworkType.TabIndex = 85
        Me.cmbNetworkType.Tag = CType(0, Byte)
        '
        'pnlGeneralSatellite
        '
        Me.pnlGeneralSatellite.BlendFactor = 1.0!
        Me.pnlGeneralSatellite.BlendPosition = 0.5!
        Me.pnlGeneralSatellite.Controls.Add(Me.nudNetworkIdS)
        Me.pnlGeneralSatellite.Controls.Add(Me.nudOriginalNetworkIdS)
        Me.pnlGeneralSatellite.Controls.Add(Me.lblNetworkIdS)
        Me.pnlGeneralSatellite.Controls.Add(Me.Label9)
        Me.pnlGeneralSatellite.Controls.Add(Me.nudTransportStreamIdS)
        Me.pnlGeneralSatellite.Controls.Add(Me.lblOriginalNetworkIdS)
        Me.pnlGeneralSatellite.Location = New System.Drawing.Point(9, 146)
        Me.pnlGeneralSatellite.Name = "pnlGeneralSatellite"
        Me.pnlGeneralSatellite.PreventMouseWheelScroll = False
        Me.pnlGeneralSatellite.Size = New System.Drawing.Size(278, 175)
        Me.pnlGeneralSatellite.TabIndex = 92
        Me.pnlGeneralSatellite.Tag = 0
        Me.pnlGeneralSatellite.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlGeneralSatellite.TextMarginHorizontal = 0
        Me.pnlGeneralSatellite.TextMarginVertical = 0
        Me.pnlGeneralSatellite.Visible = False
        '
        'nudNetworkIdS
        '
        Me.nudNetworkIdS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudNetworkIdS.Location = New System.Drawing.Point(139, 34)
        Me.nudNetworkIdS.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudNetworkIdS.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNetworkIdS.Name = "nudNetworkIdS"
        Me.nudNetworkIdS.Size = New System.Drawing.Size(106, 20)
        Me.nudNetworkIdS.TabIndex = 92
        Me.nudNetworkIdS.Tag = CType(1, Byte)
        Me.nudNetworkIdS.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudOriginalNetworkIdS
        '
        Me.nudOriginalNetworkIdS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudOriginalNetworkIdS.Location = New System.Drawing.Point(139, 8)
        Me.nudOriginalNetworkIdS.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudOriginalNetworkIdS.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudOriginalNetworkIdS.Name = "nudOriginalNetworkIdS"
        Me.nudOriginalNetworkIdS.Size = New System.Drawing.Size(106, 20)
        Me.nudOriginalNetworkIdS.TabIndex = 74
        Me.nudOriginalNetworkIdS.Tag = CType(1, Byte)
        Me.nudOriginalNetworkIdS.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblNetworkIdS
        '
        Me.lblNetworkIdS.AutoSize = True
        Me.lblNetworkIdS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetworkIdS.Location = New System.Drawing.Point(33, 36)
        Me.lblNetworkIdS.Margin = New System.Windows.Forms.Padding(3)
        Me.lblNetworkIdS.Name = "lblNetworkIdS"
        Me.lblNetworkIdS.Size = New System.Drawing.Size(59, 13)
        Me.lblNetworkIdS.TabIndex = 91
        Me.lblNetworkIdS.Tag = CType(1, Byte)
        Me.lblNetworkIdS.Text = "Network Id"
        Me.lblNetworkIdS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(33, 62)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 13)
        Me.Label9.TabIndex = 57
        Me.Label9.Tag = CType(1, Byte)
        Me.Label9.Text = "Transport Stream Id"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudTransportStreamIdS
        '
        Me.nudTransportStreamIdS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTransportStreamIdS.Location = New System.Drawing.Point(139, 60)
        Me.nudTransportStreamIdS.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudTransportStreamIdS.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTransportStreamIdS.Name = "nudTransportStreamIdS"
        Me.nudTransportStreamIdS.Size = New System.Drawing.Size(106, 20)
        Me.nudTransportStreamIdS.TabIndex = 77
        Me.nudTransportStreamIdS.Tag = CType(1, Byte)
        Me.nudTransportStreamIdS.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOriginalNetworkIdS
        '
        Me.lblOriginalNetworkIdS.AutoSize = True
        Me.lblOriginalNetworkIdS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOriginalNetworkIdS.Location = New System.Drawing.Point(33, 10)
        Me.lblOriginalNetworkIdS.Margin = New System.Windows.Forms.Padding(3)
        Me.lblOriginalNetworkIdS.Name = "lblOriginalNetworkIdS"
        Me.lblOriginalNetworkIdS.Size = New System.Drawing.Size(97, 13)
        Me.lblOriginalNetworkIdS.TabIndex = 74
        Me.lblOriginalNetworkIdS.Tag = CType(1, Byte)
        Me.lblOriginalNetworkIdS.Text = "Original Network Id"
        Me.lblOriginalNetworkIdS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mtbDelivery
        '
        Me.mtbDelivery.BackColor = System.Drawing.SystemColors.Window
        Me.mtbDelivery.CanClose = False
        Me.mtbDelivery.Controls.Add(Me.pnlDeliveryTerrestrial)
        Me.mtbDelivery.Controls.Add(Me.pnlDeliverySatellite)
        Me.mtbDelivery.ImageIndex = -1
        Me.mtbDelivery.IsDrawn = True
        Me.mtbDelivery.Name = "mtbDelivery"
        Me.mtbDelivery.Size = New System.Drawing.Size(296, 358)
        Me.mtbDelivery.TabIndex = 1
        Me.mtbDelivery.Title = "Delivery"
        '
        'pnlDeliveryTerrestrial
        '
        Me.pnlDeliveryTerrestrial.Controls.Add(Me.GroupBox3)
        Me.pnlDeliveryTerrestrial.Controls.Add(Me.GroupBox1)
        Me.pnlDeliveryTerrestrial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDeliveryTerrestrial.Location = New System.Drawing.Point(0, 0)
        Me.pnlDeliveryTerrestrial.Name = "pnlDeliveryTerrestrial"
        Me.pnlDeliveryTerrestrial.Size = New System.Drawing.Size(296, 358)
        Me.pnlDeliveryTerrestrial.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.cmbHierarchyParameter)
        Me.GroupBox3.Controls.Add(Me.cmbPriority)
        Me.GroupBox3.Controls.Add(Me.cmbHierarchical)
        Me.GroupBox3.Controls.Add(Me.lblPriority)
        Me.GroupBox3.Controls.Add(Me.lblHierarchyParameter)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(282, 104)
        Me.GroupBox3.TabIndex = 94
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = 0
        Me.GroupBox3.Text = "Hierarchy"
        '
        'cmbHierarchyParameter
        '
        Me.cmbHierarchyParameter.Enabled = False
        Me.cmbHierarchyParameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHierarchyParameter.Items.AddRange(New Object() {"1", "2", "4"})
        Me.cmbHierarchyParameter.Location = New System.Drawing.Point(138, 46)
        Me.cmbHierarchyParameter.Name = "cmbHierarchyParameter"
        Me.cmbHierarchyParameter.ReadOnly = True
        Me.cmbHierarchyParameter.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbHierarchyParameter.Size = New System.Drawing.Size(126, 21)
        Me.cmbHierarchyParameter.TabIndex = 91
        Me.cmbHierarchyParameter.Tag = CType(0, Byte)
        '
        'cmbPriority
        '
        Me.cmbPriority.Enabled = False
        Me.cmbPriority.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPriority.Items.AddRange(New Object() {"Low", "High"})
        Me.cmbPriority.Location = New System.Drawing.Point(138, 73)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.ReadOnly = True
        Me.cmbPriority.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbPriority.Size = New System.Drawing.Size(126, 21)
        Me.cmbPriority.TabIndex = 55
        Me.cmbPriority.Tag = CType(0, Byte)
        '
        'cmbHierarchical
        '
        Me.cmbHierarchical.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHierarchical.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmbHierarchical.Location = New System.Drawing.Point(138, 19)
        Me.cmbHierarchical.Name = "cmbHierarchical"
        Me.cmbHierarchical.ReadOnly = True
        Me.cmbHierarchical.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbHierarchical.Size = New System.Drawing.Size(126, 21)
        Me.cmbHierarchical.TabIndex = 89
        Me.cmbHierarchical.Tag = CType(0, Byte)
        Me.cmbHierarchical.Text = "No"
        '
        'lblPriority
        '
        Me.lblPriority.AutoSize = True
        Me.lblPriority.Enabled = False
        Me.lblPriority.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority.Location = New System.Drawing.Point(18, 76)
        Me.lblPriority.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(38, 13)
        Me.lblPriority.TabIndex = 32
        Me.lblPriority.Tag = CType(0, Byte)
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHierarchyParameter
        '
        Me.lblHierarchyParameter.AutoSize = True
        Me.lblHierarchyParameter.Enabled = False
        Me.lblHierarchyParameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHierarchyParameter.Location = New System.Drawing.Point(18, 49)
        Me.lblHierarchyParameter.Margin = New System.Windows.Forms.Padding(3)
        Me.lblHierarchyParameter.Name = "lblHierarchyParameter"
        Me.lblHierarchyParameter.Size = New System.Drawing.Size(119, 13)
        Me.lblHierarchyParameter.TabIndex = 90
        Me.lblHierarchyParameter.Tag = CType(0, Byte)
        Me.lblHierarchyParameter.Text = "Hierarchy Parameter (α)"
        Me.lblHierarchyParameter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 22)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Tag = CType(0, Byte)
        Me.Label4.Text = "Hierarchical"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbTxMode)
        Me.GroupBox1.Controls.Add(Me.cmbFecHP)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.cmbChannelNumber)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.cmbOtherFrequency)
        Me.GroupBox1.Controls.Add(Me.lblFecLp)
        Me.GroupBox1.Controls.Add(Me.cmbGuardInterval)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.cmbModulationT)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.cmbBW)
        Me.GroupBox1.Controls.Add(Me.cmbFecLP)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 115)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(283, 239)
        Me.GroupBox1.TabIndex = 93
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = 0
        Me.GroupBox1.Text = "Physical"
        '
        'cmbTxMode
        '
        Me.cmbTxMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTxMode.Items.AddRange(New Object() {"2k", "8k", "4k"})
        Me.cmbTxMode.Location = New System.Drawing.Point(138, 19)
        Me.cmbTxMode.Name = "cmbTxMode"
        Me.cmbTxMode.ReadOnly = True
        Me.cmbTxMode.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbTxMode.Size = New System.Drawing.Size(78, 21)
        Me.cmbTxMode.TabIndex = 61
        Me.cmbTxMode.Tag = CType(0, Byte)
        Me.cmbTxMode.Text = "8k"
        '
        'cmbFecHP
        '
        Me.cmbFecHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFecHP.Items.AddRange(New Object() {"1/2", "2/3", "3/4", "5/6", "7/8"})
        Me.cmbFecHP.Location = New System.Drawing.Point(138, 127)
        Me.cmbFecHP.Name = "cmbFecHP"
        Me.cmbFecHP.ReadOnly = True
        Me.cmbFecHP.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbFecHP.Size = New System.Drawing.Size(126, 21)
        Me.cmbFecHP.TabIndex = 58
        Me.cmbFecHP.Tag = CType(0, Byte)
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(18, 211)
        Me.Label28.Margin = New System.Windows.Forms.Padding(3)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(86, 13)
        Me.Label28.TabIndex = 39
        Me.Label28.Tag = CType(0, Byte)
        Me.Label28.Text = "Other Frequency"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbChannelNumber
        '
        Me.cmbChannelNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChannelNumber.Location = New System.Drawing.Point(138, 46)
        Me.cmbChannelNumber.Name = "cmbChannelNumber"
        Me.cmbChannelNumber.ReadOnly = True
        Me.cmbChannelNumber.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbChannelNumber.Size = New System.Drawing.Size(126, 21)
        Me.cmbChannelNumber.TabIndex = 88
        Me.cmbChannelNumber.Tag = CType(0, Byte)
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(18, 184)
        Me.Label25.Margin = New System.Windows.Forms.Padding(3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(74, 13)
        Me.Label25.TabIndex = 37
        Me.Label25.Tag = CType(0, Byte)
        Me.Label25.Text = "Guard Interval"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbOtherFrequency
        '
        Me.cmbOtherFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOtherFrequency.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmbOtherFrequency.Location = New System.Drawing.Point(138, 208)
        Me.cmbOtherFrequency.Name = "cmbOtherFrequency"
        Me.cmbOtherFrequency.ReadOnly = True
        Me.cmbOtherFrequency.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbOtherFrequency.Size = New System.Drawing.Size(126, 21)
        Me.cmbOtherFrequency.TabIndex = 62
        Me.cmbOtherFrequency.Tag = CType(0, Byte)
        '
        'lblFecLp
        '
        Me.lblFecLp.AutoSize = True
        Me.lblFecLp.Enabled = False
        Me.lblFecLp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecLp.Location = New System.Drawing.Point(16, 157)
        Me.lblFecLp.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFecLp.Name = "lblFecLp"
        Me.lblFecLp.Size = New System.Drawing.Size(84, 13)
        Me.lblFecLp.TabIndex = 36
        Me.lblFecLp.Tag = CType(0, Byte)
        Me.lblFecLp.Text = "Low Priority FEC"
        Me.lblFecLp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbGuardInterval
        '
        Me.cmbGuardInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGuardInterval.Items.AddRange(New Object() {"1/32", "1/16", "1/8", "1/4"})
        Me.cmbGuardInterval.Location = New System.Drawing.Point(138, 181)
        Me.cmbGuardInterval.Name = "cmbGuardInterval"
        Me.cmbGuardInterval.ReadOnly = True
        Me.cmbGuardInterval.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbGuardInterval.Size = New System.Drawing.Size(126, 21)
        Me.cmbGuardInterval.TabIndex = 60
        Me.cmbGuardInterval.Tag = CType(0, Byte)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(18, 103)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 13)
        Me.Label20.TabIndex = 33
        Me.Label20.Tag = CType(0, Byte)
        Me.Label20.Text = "Constellation"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(18, 49)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(86, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Tag = CType(0, Byte)
        Me.Label16.Text = "Channel Number"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbModulationT
        '
        Me.cmbModulationT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModulationT.Items.AddRange(New Object() {"QPSK", "16QAM", "64QAM"})
        Me.cmbModulationT.Location = New System.Drawing.Point(138, 100)
        Me.cmbModulationT.Name = "cmbModulationT"
        Me.cmbModulationT.ReadOnly = True
        Me.cmbModulationT.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbModulationT.Size = New System.Drawing.Size(126, 21)
        Me.cmbModulationT.TabIndex = 56
        Me.cmbModulationT.Tag = CType(0, Byte)
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(18, 22)
        Me.Label27.Margin = New System.Windows.Forms.Padding(3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(98, 13)
        Me.Label27.TabIndex = 38
        Me.Label27.Tag = CType(0, Byte)
        Me.Label27.Text = "Transmission Mode"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(16, 130)
        Me.Label23.Margin = New System.Windows.Forms.Padding(3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(86, 13)
        Me.Label23.TabIndex = 35
        Me.Label23.Tag = CType(0, Byte)
        Me.Label23.Text = "High Priority FEC"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(222, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 79
        Me.Label11.Tag = CType(0, Byte)
        Me.Label11.Text = "Carriers"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(235, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 78
        Me.Label10.Tag = CType(0, Byte)
        Me.Label10.Text = "MHz"
        '
        'cmbBW
        '
        Me.cmbBW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBW.FormattingEnabled = True
        Me.cmbBW.Items.AddRange(New Object() {"8", "7", "6", "5"})
        Me.cmbBW.Location = New System.Drawing.Point(138, 73)
        Me.cmbBW.Name = "cmbBW"
        Me.cmbBW.ReadOnly = True
        Me.cmbBW.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbBW.Size = New System.Drawing.Size(91, 21)
        Me.cmbBW.TabIndex = 63
        Me.cmbBW.Tag = CType(0, Byte)
        '
        'cmbFecLP
        '
        Me.cmbFecLP.Enabled = False
        Me.cmbFecLP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFecLP.Items.AddRange(New Object() {"1/2", "2/3", "3/4", "5/6", "7/8"})
        Me.cmbFecLP.Location = New System.Drawing.Point(138, 154)
        Me.cmbFecLP.Name = "cmbFecLP"
        Me.cmbFecLP.ReadOnly = True
        Me.cmbFecLP.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbFecLP.Size = New System.Drawing.Size(126, 21)
        Me.cmbFecLP.TabIndex = 59
        Me.cmbFecLP.Tag = CType(0, Byte)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(18, 76)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(99, 13)
        Me.Label17.TabIndex = 31
        Me.Label17.Tag = CType(0, Byte)
        Me.Label17.Text = "Channel Bandwidth"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDeliverySatellite
        '
        Me.pnlDeliverySatellite.Controls.Add(Me.cmbModulationSystem)
        Me.pnlDeliverySatellite.Controls.Add(Me.Label18)
        Me.pnlDeliverySatellite.Controls.Add(Me.cmbRollOff)
        Me.pnlDeliverySatellite.Controls.Add(Me.lblRollOff)
        Me.pnlDeliverySatellite.Controls.Add(Me.Label14)
        Me.pnlDeliverySatellite.Controls.Add(Me.Label13)
        Me.pnlDeliverySatellite.Controls.Add(Me.Label12)
        Me.pnlDeliverySatellite.Controls.Add(Me.Label31)
        Me.pnlDeliverySatellite.Controls.Add(Me.Label32)
        Me.pnlDeliverySatellite.Controls.Add(Me.Label34)
        Me.pnlDeliverySatellite.Controls.Add(Me.Label35)
        Me.pnlDeliverySatellite.Controls.Add(Me.Label37)
        Me.pnlDeliverySatellite.Controls.Add(Me.Label38)
        Me.pnlDeliverySatellite.Controls.Add(Me.Label3)
        Me.pnlDeliverySatellite.Controls.Add(Me.nudFrequencyS)
        Me.pnlDeliverySatellite.Controls.Add(Me.cmbPolarization)
        Me.pnlDeliverySatellite.Controls.Add(Me.cmbModulationS)
        Me.pnlDeliverySatellite.Controls.Add(Me.cmbWestEast)
        Me.pnlDeliverySatellite.Controls.Add(Me.cmbFEC)
        Me.pnlDeliverySatellite.Controls.Add(Me.nudOrbitalPosition)
        Me.pnlDeliverySatellite.Controls.Add(Me.nudSymbolRate)
        Me.pnlDeliverySatellite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDeliverySatellite.Location = New System.Drawing.Point(0, 0)
        Me.pnlDeliverySatellite.Name = "pnlDeliverySatellite"
        Me.pnlDeliverySatellite.Size = New System.Drawing.Size(296, 358)
        Me.pnlDeliverySatellite.TabIndex = 0
        '
        'cmbModulationSystem
        '
        Me.cmbModulationSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModulationSystem.Items.AddRange(New Object() {"DVB-S", "DVB-S2"})
        Me.cmbModulationSystem.Location = New System.Drawing.Point(142, 205)
        Me.cmbModulationSystem.Name = "cmbModulationSystem"
        Me.cmbModulationSystem.ReadOnly = True
        Me.cmbModulationSystem.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbModulationSystem.Size = New System.Drawing.Size(126, 21)
        Me.cmbModulationSystem.TabIndex = 107
        Me.cmbModulationSystem.Tag = CType(1, Byte)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(29, 208)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 13)
        Me.Label18.TabIndex = 106
        Me.Label18.Tag = CType(1, Byte)
        Me.Label18.Text = "Modulation System"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbRollOff
        '
        Me.cmbRollOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRollOff.Items.AddRange(New Object() {"α = 0.35", "α = 0.25", "α = 0.20"})
        Me.cmbRollOff.Location = New System.Drawing.Point(142, 232)
        Me.cmbRollOff.Name = "cmbRollOff"
        Me.cmbRollOff.ReadOnly = True
        Me.cmbRollOff.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbRollOff.Size = New System.Drawing.Size(126, 21)
        Me.cmbRollOff.TabIndex = 105
        Me.cmbRollOff.Tag = CType(1, Byte)
        '
        'lblRollOff
        '
        Me.lblRollOff.AutoSize = True
        Me.lblRollOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRollOff.Location = New System.Drawing.Point(29, 235)
        Me.lblRollOff.Margin = New System.Windows.Forms.Padding(3)
        Me.lblRollOff.Name = "lblRollOff"
        Me.lblRollOff.Size = New System.Drawing.Size(42, 13)
        Me.lblRollOff.TabIndex = 104
        Me.lblRollOff.Tag = CType(1, Byte)
        Me.lblRollOff.Text = "Roll Off"
        Me.lblRollOff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(221, 73)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 13)
        Me.Label14.TabIndex = 103
        Me.Label14.Tag = CType(1, Byte)
        Me.Label14.Text = "Degrees"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(238, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 13)
        Me.Label13.TabIndex = 102
        Me.Label13.Tag = CType(1, Byte)
        Me.Label13.Text = "Ms/s"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(238, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 13)
        Me.Label12.TabIndex = 101
        Me.Label12.Tag = CType(1, Byte)
        Me.Label12.Text = "GHz"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(29, 47)
        Me.Label31.Margin = New System.Windows.Forms.Padding(3)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(67, 13)
        Me.Label31.TabIndex = 94
        Me.Label31.Tag = CType(1, Byte)
        Me.Label31.Text = "Symbol Rate"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(29, 21)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(57, 13)
        Me.Label32.TabIndex = 95
        Me.Label32.Tag = CType(1, Byte)
        Me.Label32.Text = "Frequency"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(29, 73)
        Me.Label34.Margin = New System.Windows.Forms.Padding(3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(77, 13)
        Me.Label34.TabIndex = 96
        Me.Label34.Tag = CType(1, Byte)
        Me.Label34.Text = "Orbital Position"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(29, 100)
        Me.Label35.Margin = New System.Windows.Forms.Padding(3)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(64, 13)
        Me.Label35.TabIndex = 97
        Me.Label35.Tag = CType(1, Byte)
        Me.Label35.Text = "West / East"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(29, 127)
        Me.Label37.Margin = New System.Windows.Forms.Padding(3)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(86, 13)
        Me.Label37.TabIndex = 98
        Me.Label37.Tag = CType(1, Byte)
        Me.Label37.Text = "Modulation Type"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(29, 154)
        Me.Label38.Margin = New System.Windows.Forms.Padding(3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(27, 13)
        Me.Label38.TabIndex = 99
        Me.Label38.Tag = CType(1, Byte)
        Me.Label38.Text = "FEC"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(29, 181)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 100
        Me.Label3.Tag = CType(1, Byte)
        Me.Label3.Text = "Polarization"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudFrequencyS
        '
        Me.nudFrequencyS.DecimalPlaces = 5
        Me.nudFrequencyS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudFrequencyS.Increment = New Decimal(New Integer() {1, 0, 0, 327680})
        Me.nudFrequencyS.Location = New System.Drawing.Point(142, 19)
        Me.nudFrequencyS.Maximum = New Decimal(New Integer() {99999999, 0, 0, 327680})
        Me.nudFrequencyS.Name = "nudFrequencyS"
        Me.nudFrequencyS.Size = New System.Drawing.Size(92, 20)
        Me.nudFrequencyS.TabIndex = 89
        Me.nudFrequencyS.Tag = CType(1, Byte)
        '
        'cmbPolarization
        '
        Me.cmbPolarization.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPolarization.Items.AddRange(New Object() {"Linear Horizontal", "Linear Vertical", "Circular Left", "Circular Right"})
        Me.cmbPolarization.Location = New System.Drawing.Point(142, 178)
        Me.cmbPolarization.Name = "cmbPolarization"
        Me.cmbPolarization.ReadOnly = True
        Me.cmbPolarization.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbPolarization.Size = New System.Drawing.Size(126, 21)
        Me.cmbPolarization.TabIndex = 93
        Me.cmbPolarization.Tag = CType(1, Byte)
        '
        'cmbModulationS
        '
        Me.cmbModulationS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModulationS.Items.AddRange(New Object() {"Auto", "QPSK", "8PSK", "16-QAM"})
        Me.cmbModulationS.Location = New System.Drawing.Point(142, 124)
        Me.cmbModulationS.Name = "cmbModulationS"
        Me.cmbModulationS.ReadOnly = True
        Me.cmbModulationS.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbModulationS.Size = New System.Drawing.Size(126, 21)
        Me.cmbModulationS.TabIndex = 91
        Me.cmbModulationS.Tag = CType(1, Byte)
        '
        'cmbWestEast
        '
        Me.cmbWestEast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWestEast.Items.AddRange(New Object() {"West", "East"})
        Me.cmbWestEast.Location = New System.Drawing.Point(142, 97)
        Me.cmbWestEast.Name = "cmbWestEast"
        Me.cmbWestEast.ReadOnly = True
        Me.cmbWestEast.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbWestEast.Size = New System.Drawing.Size(126, 21)
        Me.cmbWestEast.TabIndex = 87
        Me.cmbWestEast.Tag = CType(1, Byte)
        '
        'cmbFEC
        '
        Me.cmbFEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFEC.Items.AddRange(New Object() {"1/2", "2/3", "3/4", "5/6", "7/8", "8/9", "3/5", "4/5", "9/10"})
        Me.cmbFEC.Location = New System.Drawing.Point(142, 151)
        Me.cmbFEC.Name = "cmbFEC"
        Me.cmbFEC.ReadOnly = True
        Me.cmbFEC.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BySingleKey
        Me.cmbFEC.Size = New System.Drawing.Size(126, 21)
        Me.cmbFEC.TabIndex = 92
        Me.cmbFEC.Tag = CType(1, Byte)
        '
        'nudOrbitalPosition
        '
        Me.nudOrbitalPosition.DecimalPlaces = 1
        Me.nudOrbitalPosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudOrbitalPosition.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudOrbitalPosition.Location = New System.Drawing.Point(142, 71)
        Me.nudOrbitalPosition.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudOrbitalPosition.Name = "nudOrbitalPosition"
        Me.nudOrbitalPosition.Size = New System.Drawing.Size(73, 20)
        Me.nudOrbitalPosition.TabIndex = 90
        Me.nudOrbitalPosition.Tag = CType(1, Byte)
        '
        'nudSymbolRate
        '
        Me.nudSymbolRate.DecimalPlaces = 4
        Me.nudSymbolRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSymbolRate.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.nudSymbolRate.Location = New System.Drawing.Point(142, 45)
        Me.nudSymbolRate.Maximum = New Decimal(New Integer() {9999999, 0, 0, 262144})
        Me.nudSymbolRate.Name = "nudSymbolRate"
        Me.nudSymbolRate.Size = New System.Drawing.Size(92, 20)
        Me.nudSymbolRate.TabIndex = 88
        Me.nudSymbolRate.Tag = CType(1, Byte)
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'MyPanel1
        '
        Me.MyPanel1.BlendFactor = 1.0!
        Me.MyPanel1.BlendPosition = 0.5!
        Me.MyPanel1.BorderMode = MyControls.BorderMode.Rounded
        Me.MyPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel1.Controls.Add(Me.Panel1)
        Me.MyPanel1.Controls.Add(Me.btnApply)
        Me.MyPanel1.Controls.Add(Me.btnOK)
        Me.MyPanel1.Controls.Add(Me.btnCancel)
        Me.MyPanel1.Controls.Add(Me.MyTabControl1)
        Me.MyPanel1.CurveMode = MyControls.CornerCurveMode.Diagonal
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(300, 420)
        Me.MyPanel1.TabIndex = 0
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel1.TextMarginHorizontal = 0
        Me.MyPanel1.TextMarginVertical = 0
        '
        'DvbOutputTables
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.MyPanel1)
        Me.Name = "DvbOutputTables"
        Me.Size = New System.Drawing.Size(300, 420)
        CType(Me.MyTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyTabControl1.ResumeLayout(False)
        Me.mtbGeneral.ResumeLayout(False)
        Me.mtbGeneral.PerformLayout()
        Me.pnlGeneralTerrestrial.ResumeLayout(False)
        Me.pnlGeneralTerrestrial.PerformLayout()
        CType(Me.nudNetworkIdT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTransportStreamIdT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGeneralSatellite.ResumeLayout(False)
        Me.pnlGeneralSatellite.PerformLayout()
        CType(Me.nudNetworkIdS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOriginalNetworkIdS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTransportStreamIdS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mtbDelivery.ResumeLayout(False)
        Me.pnlDeliveryTerrestrial.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlDeliverySatellite.ResumeLayout(False)
        Me.pnlDeliverySatellite.PerformLayout()
        CType(Me.nudFrequencyS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOrbitalPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSymbolRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
