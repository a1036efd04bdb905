<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Unm4IpSwitchPortSettingsPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Unm4IpSwitchPortSettingsPanel))
        Me.pnlTop = New MyControls.MyPanel()
        Me.imbClose = New MyControls.ImageButton()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.pnlBottom = New MyControls.MyPanel()
        Me.pnlRight = New MyControls.MyPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPVID = New System.Windows.Forms.Label()
        Me.ntbPVID = New NumericTextBox.NumericTextBox()
        Me.cmbQosScheme = New MyControls.ReadOnlyComboBox()
        Me.chkBroadcast = New System.Windows.Forms.CheckBox()
        Me.ntbBdcFrameCount = New NumericTextBox.NumericTextBox()
        Me.lblBdcFrameCount = New System.Windows.Forms.Label()
        Me.cmbPortMode = New MyControls.ReadOnlyComboBox()
        Me.chkMulticast = New System.Windows.Forms.CheckBox()
        Me.chkUnicast = New System.Windows.Forms.CheckBox()
        Me.lblMtcFrameCount = New System.Windows.Forms.Label()
        Me.ntbMtcFrameCount = New NumericTextBox.NumericTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblUncFrameCount = New System.Windows.Forms.Label()
        Me.ntbUncFrameCount = New NumericTextBox.NumericTextBox()
        Me.imbFrameCountHelp = New MyControls.ImageButton()
        Me.lblPcp = New System.Windows.Forms.Label()
        Me.ntbPcp = New NumericTextBox.NumericTextBox()
        Me.btnAddEthertypePriorityPair = New System.Windows.Forms.Button()
        Me.btnRemoveEthertypePriorityPair = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgvEthertypePriority = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pnlLeft = New MyControls.MyPanel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dgvStaticMacAddresses = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnRemoveStaticMacAddress = New System.Windows.Forms.Button()
        Me.btnAddStaticMacAddress = New System.Windows.Forms.Button()
        Me.pnlTop.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvEthertypePriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvStaticMacAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlTop.BackColor2 = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlTop.BlendFactor = 1.0!
        Me.pnlTop.BlendPosition = 0.5!
        Me.pnlTop.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlTop.Controls.Add(Me.imbClose)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.ForeColor = System.Drawing.Color.White
        Me.pnlTop.Location = New System.Drawing.Point(4, 0)
        Me.pnlTop.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.PreventMouseWheelScroll = False
        Me.pnlTop.Size = New System.Drawing.Size(460, 24)
        Me.pnlTop.TabIndex = 11
        Me.pnlTop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlTop.TextMarginHorizontal = 3
        Me.pnlTop.TextMarginVertical = 0
        '
        'imbClose
        '
        Me.imbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imbClose.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.imbClose.HoverImage = CType(resources.GetObject("imbClose.HoverImage"), System.Drawing.Image)
        Me.imbClose.Image = CType(resources.GetObject("imbClose.Image"), System.Drawing.Image)
        Me.imbClose.IsBackgroungTransparent = False
        Me.imbClose.Location = New System.Drawing.Point(439, 4)
        Me.imbClose.Name = "imbClose"
        Me.imbClose.PressedImage = CType(resources.GetObject("imbClose.PressedImage"), System.Drawing.Image)
        Me.imbClose.Size = New System.Drawing.Size(16, 16)
        Me.imbClose.TabIndex = 9
        Me.imbClose.Text = "ImageButton1"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(373, 277)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 15
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBottom.BlendFactor = 1.0!
        Me.pnlBottom.BlendPosition = 0.5!
        Me.pnlBottom.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(4, 308)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.PreventMouseWheelScroll = False
        Me.pnlBottom.Size = New System.Drawing.Size(460, 4)
        Me.pnlBottom.TabIndex = 14
        Me.pnlBottom.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlBottom.TextMarginHorizontal = 0
        Me.pnlBottom.TextMarginVertical = 0
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlRight.BlendFactor = 1.0!
        Me.pnlRight.BlendPosition = 0.5!
        Me.pnlRight.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRight.Location = New System.Drawing.Point(464, 0)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.PreventMouseWheelScroll = False
        Me.pnlRight.Size = New System.Drawing.Size(4, 312)
        Me.pnlRight.TabIndex = 13
        Me.pnlRight.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlRight.TextMarginHorizontal = 0
        Me.pnlRight.TextMarginVertical = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Port Mode"
        '
        'lblPVID
        '
        Me.lblPVID.AutoSize = True
        Me.lblPVID.Location = New System.Drawing.Point(162, 35)
        Me.lblPVID.Name = "lblPVID"
        Me.lblPVID.Size = New System.Drawing.Size(32, 13)
        Me.lblPVID.TabIndex = 20
        Me.lblPVID.Text = "PVID"
        '
        'ntbPVID
        '
        Me.ntbPVID.AllowDecimalPart = False
        Me.ntbPVID.AllowNegativeNumber = False
        Me.ntbPVID.CharacterCasing = System.Windows.Forms.CharacterCasing.[Upper]
        Me.ntbPVID.DecimalPlaces = 0
        Me.ntbPVID.Hexadecimal = False
        Me.ntbPVID.Location = New System.Drawing.Point(197, 32)
        Me.ntbPVID.MaxValue = New Decimal(New Integer() {4094, 0, 0, 0})
        Me.ntbPVID.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbPVID.Name = "ntbPVID"
        Me.ntbPVID.Size = New System.Drawing.Size(60, 20)
        Me.ntbPVID.TabIndex = 21
        Me.ntbPVID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbQosScheme
        '
        Me.cmbQosScheme.FormattingEnabled = True
        Me.cmbQosScheme.Items.AddRange(New Object() {"PCP bits", "DSCP TOS bits", "Ethertype"})
        Me.cmbQosScheme.Location = New System.Drawing.Point(56, 20)
        Me.cmbQosScheme.Name = "cmbQosScheme"
        Me.cmbQosScheme.ReadOnly = True
        Me.cmbQosScheme.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.None
        Me.cmbQosScheme.Size = New System.Drawing.Size(108, 21)
        Me.cmbQosScheme.TabIndex = 22
        '
        'chkBroadcast
        '
        Me.chkBroadcast.AutoSize = True
        Me.chkBroadcast.Location = New System.Drawing.Point(12, 22)
        Me.chkBroadcast.Name = "chkBroadcast"
        Me.chkBroadcast.Size = New System.Drawing.Size(74, 17)
        Me.chkBroadcast.TabIndex = 451
        Me.chkBroadcast.Text = "Broadcast"
        Me.chkBroadcast.UseVisualStyleBackColor = True
        '
        'ntbBdcFrameCount
        '
        Me.ntbBdcFrameCount.AllowDecimalPart = False
        Me.ntbBdcFrameCount.AllowNegativeNumber = False
        Me.ntbBdcFrameCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ntbBdcFrameCount.CharacterCasing = System.Windows.Forms.CharacterCasing.[Upper]
        Me.ntbBdcFrameCount.DecimalPlaces = 0
        Me.ntbBdcFrameCount.Enabled = False
        Me.ntbBdcFrameCount.Hexadecimal = False
        Me.ntbBdcFrameCount.Location = New System.Drawing.Point(167, 20)
        Me.ntbBdcFrameCount.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.ntbBdcFrameCount.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbBdcFrameCount.Name = "ntbBdcFrameCount"
        Me.ntbBdcFrameCount.Size = New System.Drawing.Size(64, 20)
        Me.ntbBdcFrameCount.TabIndex = 452
        Me.ntbBdcFrameCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblBdcFrameCount
        '
        Me.lblBdcFrameCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBdcFrameCount.AutoSize = True
        Me.lblBdcFrameCount.Enabled = False
        Me.lblBdcFrameCount.Location = New System.Drawing.Point(97, 23)
        Me.lblBdcFrameCount.Name = "lblBdcFrameCount"
        Me.lblBdcFrameCount.Size = New System.Drawing.Size(67, 13)
        Me.lblBdcFrameCount.TabIndex = 453
        Me.lblBdcFrameCount.Text = "Frame Count"
        '
        'cmbPortMode
        '
        Me.cmbPortMode.FormattingEnabled = True
        Me.cmbPortMode.Items.AddRange(New Object() {"Access", "Trunk"})
        Me.cmbPortMode.Location = New System.Drawing.Point(79, 32)
        Me.cmbPortMode.Name = "cmbPortMode"
        Me.cmbPortMode.ReadOnly = True
        Me.cmbPortMode.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.None
        Me.cmbPortMode.Size = New System.Drawing.Size(71, 21)
        Me.cmbPortMode.TabIndex = 454
        Me.cmbPortMode.Text = "Access"
        '
        'chkMulticast
        '
        Me.chkMulticast.AutoSize = True
        Me.chkMulticast.Location = New System.Drawing.Point(12, 45)
        Me.chkMulticast.Name = "chkMulticast"
        Me.chkMulticast.Size = New System.Drawing.Size(68, 17)
        Me.chkMulticast.TabIndex = 455
        Me.chkMulticast.Text = "Multicast"
        Me.chkMulticast.UseVisualStyleBackColor = True
        '
        'chkUnicast
        '
        Me.chkUnicast.AutoSize = True
        Me.chkUnicast.Location = New System.Drawing.Point(12, 68)
        Me.chkUnicast.Name = "chkUnicast"
        Me.chkUnicast.Size = New System.Drawing.Size(62, 17)
        Me.chkUnicast.TabIndex = 456
        Me.chkUnicast.Text = "Unicast"
        Me.chkUnicast.UseVisualStyleBackColor = True
        '
        'lblMtcFrameCount
        '
        Me.lblMtcFrameCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMtcFrameCount.AutoSize = True
        Me.lblMtcFrameCount.Enabled = False
        Me.lblMtcFrameCount.Location = New System.Drawing.Point(97, 46)
        Me.lblMtcFrameCount.Name = "lblMtcFrameCount"
        Me.lblMtcFrameCount.Size = New System.Drawing.Size(67, 13)
        Me.lblMtcFrameCount.TabIndex = 458
        Me.lblMtcFrameCount.Text = "Frame Count"
        '
        'ntbMtcFrameCount
        '
        Me.ntbMtcFrameCount.AllowDecimalPart = False
        Me.ntbMtcFrameCount.AllowNegativeNumber = False
        Me.ntbMtcFrameCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ntbMtcFrameCount.CharacterCasing = System.Windows.Forms.CharacterCasing.[Upper]
        Me.ntbMtcFrameCount.DecimalPlaces = 0
        Me.ntbMtcFrameCount.Enabled = False
        Me.ntbMtcFrameCount.Hexadecimal = False
        Me.ntbMtcFrameCount.Location = New System.Drawing.Point(167, 43)
        Me.ntbMtcFrameCount.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.ntbMtcFrameCount.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbMtcFrameCount.Name = "ntbMtcFrameCount"
        Me.ntbMtcFrameCount.Size = New System.Drawing.Size(64, 20)
        Me.ntbMtcFrameCount.TabIndex = 457
        Me.ntbMtcFrameCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 460
        Me.Label7.Text = "Scheme"
        '
        'lblUncFrameCount
        '
        Me.lblUncFrameCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUncFrameCount.AutoSize = True
        Me.lblUncFrameCount.Enabled = False
        Me.lblUncFrameCount.Location = New System.Drawing.Point(97, 69)
        Me.lblUncFrameCount.Name = "lblUncFrameCount"
        Me.lblUncFrameCount.Size = New System.Drawing.Size(67, 13)
        Me.lblUncFrameCount.TabIndex = 463
        Me.lblUncFrameCount.Text = "Frame Count"
        '
        'ntbUncFrameCount
        '
        Me.ntbUncFrameCount.AllowDecimalPart = False
        Me.ntbUncFrameCount.AllowNegativeNumber = False
        Me.ntbUncFrameCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ntbUncFrameCount.CharacterCasing = System.Windows.Forms.CharacterCasing.[Upper]
        Me.ntbUncFrameCount.DecimalPlaces = 0
        Me.ntbUncFrameCount.Enabled = False
        Me.ntbUncFrameCount.Hexadecimal = False
        Me.ntbUncFrameCount.Location = New System.Drawing.Point(167, 66)
        Me.ntbUncFrameCount.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.ntbUncFrameCount.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbUncFrameCount.Name = "ntbUncFrameCount"
        Me.ntbUncFrameCount.Size = New System.Drawing.Size(64, 20)
        Me.ntbUncFrameCount.TabIndex = 462
        Me.ntbUncFrameCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'imbFrameCountHelp
        '
        Me.imbFrameCountHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imbFrameCountHelp.BackColor = System.Drawing.SystemColors.Control
        Me.imbFrameCountHelp.HoverImage = Global.MiveTro.My.Resources.Resources.help_hover
        Me.imbFrameCountHelp.Image = Global.MiveTro.My.Resources.Resources.help
        Me.imbFrameCountHelp.IsBackgroungTransparent = False
        Me.imbFrameCountHelp.Location = New System.Drawing.Point(221, 0)
        Me.imbFrameCountHelp.Name = "imbFrameCountHelp"
        Me.imbFrameCountHelp.PressedImage = Global.MiveTro.My.Resources.Resources.help_pressed
        Me.imbFrameCountHelp.Size = New System.Drawing.Size(16, 16)
        Me.imbFrameCountHelp.TabIndex = 464
        Me.imbFrameCountHelp.Text = "ImageButton1"
        '
        'lblPcp
        '
        Me.lblPcp.AutoSize = True
        Me.lblPcp.Location = New System.Drawing.Point(178, 23)
        Me.lblPcp.Name = "lblPcp"
        Me.lblPcp.Size = New System.Drawing.Size(28, 13)
        Me.lblPcp.TabIndex = 465
        Me.lblPcp.Text = "PCP"
        '
        'ntbPcp
        '
        Me.ntbPcp.AllowDecimalPart = False
        Me.ntbPcp.AllowNegativeNumber = False
        Me.ntbPcp.CharacterCasing = System.Windows.Forms.CharacterCasing.[Upper]
        Me.ntbPcp.DecimalPlaces = 0
        Me.ntbPcp.Hexadecimal = False
        Me.ntbPcp.Location = New System.Drawing.Point(209, 20)
        Me.ntbPcp.MaxValue = New Decimal(New Integer() {7, 0, 0, 0})
        Me.ntbPcp.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ntbPcp.Name = "ntbPcp"
        Me.ntbPcp.Size = New System.Drawing.Size(35, 20)
        Me.ntbPcp.TabIndex = 466
        Me.ntbPcp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnAddEthertypePriorityPair
        '
        Me.btnAddEthertypePriorityPair.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddEthertypePriorityPair.Location = New System.Drawing.Point(379, 20)
        Me.btnAddEthertypePriorityPair.Name = "btnAddEthertypePriorityPair"
        Me.btnAddEthertypePriorityPair.Size = New System.Drawing.Size(50, 21)
        Me.btnAddEthertypePriorityPair.TabIndex = 470
        Me.btnAddEthertypePriorityPair.Text = "Add"
        Me.btnAddEthertypePriorityPair.UseVisualStyleBackColor = True
        '
        'btnRemoveEthertypePriorityPair
        '
        Me.btnRemoveEthertypePriorityPair.Enabled = False
        Me.btnRemoveEthertypePriorityPair.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveEthertypePriorityPair.Location = New System.Drawing.Point(379, 44)
        Me.btnRemoveEthertypePriorityPair.Name = "btnRemoveEthertypePriorityPair"
        Me.btnRemoveEthertypePriorityPair.Size = New System.Drawing.Size(50, 21)
        Me.btnRemoveEthertypePriorityPair.TabIndex = 471
        Me.btnRemoveEthertypePriorityPair.Text = "Remove"
        Me.btnRemoveEthertypePriorityPair.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.chkBroadcast)
        Me.GroupBox1.Controls.Add(Me.imbFrameCountHelp)
        Me.GroupBox1.Controls.Add(Me.ntbBdcFrameCount)
        Me.GroupBox1.Controls.Add(Me.lblBdcFrameCount)
        Me.GroupBox1.Controls.Add(Me.chkMulticast)
        Me.GroupBox1.Controls.Add(Me.chkUnicast)
        Me.GroupBox1.Controls.Add(Me.lblUncFrameCount)
        Me.GroupBox1.Controls.Add(Me.ntbMtcFrameCount)
        Me.GroupBox1.Controls.Add(Me.ntbUncFrameCount)
        Me.GroupBox1.Controls.Add(Me.lblMtcFrameCount)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 174)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(244, 95)
        Me.GroupBox1.TabIndex = 472
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "      Frame Limiter"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.MiveTro.My.Resources.Resources.limiter
        Me.PictureBox1.Location = New System.Drawing.Point(10, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(13, 13)
        Me.PictureBox1.TabIndex = 473
        Me.PictureBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvEthertypePriority)
        Me.GroupBox2.Controls.Add(Me.PictureBox2)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.btnRemoveEthertypePriorityPair)
        Me.GroupBox2.Controls.Add(Me.ntbPcp)
        Me.GroupBox2.Controls.Add(Me.btnAddEthertypePriorityPair)
        Me.GroupBox2.Controls.Add(Me.cmbQosScheme)
        Me.GroupBox2.Controls.Add(Me.lblPcp)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 60)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(442, 108)
        Me.GroupBox2.TabIndex = 473
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "      QoS"
        '
        'dgvEthertypePriority
        '
        Me.dgvEthertypePriority.AllowUserToAddRows = False
        Me.dgvEthertypePriority.AllowUserToDeleteRows = False
        Me.dgvEthertypePriority.AllowUserToResizeColumns = False
        Me.dgvEthertypePriority.AllowUserToResizeRows = False
        Me.dgvEthertypePriority.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvEthertypePriority.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEthertypePriority.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.dgvEthertypePriority.EnableHeadersVisualStyles = False
        Me.dgvEthertypePriority.Location = New System.Drawing.Point(236, 20)
        Me.dgvEthertypePriority.MultiSelect = False
        Me.dgvEthertypePriority.Name = "dgvEthertypePriority"
        Me.dgvEthertypePriority.RowHeadersVisible = False
        Me.dgvEthertypePriority.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEthertypePriority.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvEthertypePriority.Size = New System.Drawing.Size(137, 78)
        Me.dgvEthertypePriority.TabIndex = 474
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column1.HeaderText = "Ethertype"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column2.HeaderText = "Priority"
        Me.Column2.Name = "Column2"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.MiveTro.My.Resources.Resources.QoS
        Me.PictureBox2.Location = New System.Drawing.Point(10, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(13, 13)
        Me.PictureBox2.TabIndex = 473
        Me.PictureBox2.TabStop = False
        '
        'pnlLeft
        '
        Me.pnlLeft.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlLeft.BlendFactor = 1.0!
        Me.pnlLeft.BlendPosition = 0.5!
        Me.pnlLeft.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.PreventMouseWheelScroll = False
        Me.pnlLeft.Size = New System.Drawing.Size(4, 312)
        Me.pnlLeft.TabIndex = 12
        Me.pnlLeft.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlLeft.TextMarginHorizontal = 0
        Me.pnlLeft.TextMarginVertical = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgvStaticMacAddresses)
        Me.GroupBox3.Controls.Add(Me.btnRemoveStaticMacAddress)
        Me.GroupBox3.Controls.Add(Me.btnAddStaticMacAddress)
        Me.GroupBox3.Location = New System.Drawing.Point(266, 174)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(189, 95)
        Me.GroupBox3.TabIndex = 474
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Static MAC Addresses"
        '
        'dgvStaticMacAddresses
        '
        Me.dgvStaticMacAddresses.AllowUserToAddRows = False
        Me.dgvStaticMacAddresses.AllowUserToDeleteRows = False
        Me.dgvStaticMacAddresses.AllowUserToResizeColumns = False
        Me.dgvStaticMacAddresses.AllowUserToResizeRows = False
        Me.dgvStaticMacAddresses.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvStaticMacAddresses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStaticMacAddresses.ColumnHeadersVisible = False
        Me.dgvStaticMacAddresses.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1})
        Me.dgvStaticMacAddresses.EnableHeadersVisualStyles = False
        Me.dgvStaticMacAddresses.Location = New System.Drawing.Point(10, 20)
        Me.dgvStaticMacAddresses.MultiSelect = False
        Me.dgvStaticMacAddresses.Name = "dgvStaticMacAddresses"
        Me.dgvStaticMacAddresses.RowHeadersVisible = False
        Me.dgvStaticMacAddresses.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvStaticMacAddresses.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvStaticMacAddresses.Size = New System.Drawing.Size(110, 66)
        Me.dgvStaticMacAddresses.TabIndex = 475
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.HeaderText = ""
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'btnRemoveStaticMacAddress
        '
        Me.btnRemoveStaticMacAddress.Enabled = False
        Me.btnRemoveStaticMacAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveStaticMacAddress.Location = New System.Drawing.Point(126, 44)
        Me.btnRemoveStaticMacAddress.Name = "btnRemoveStaticMacAddress"
        Me.btnRemoveStaticMacAddress.Size = New System.Drawing.Size(50, 21)
        Me.btnRemoveStaticMacAddress.TabIndex = 471
        Me.btnRemoveStaticMacAddress.Text = "Remove"
        Me.btnRemoveStaticMacAddress.UseVisualStyleBackColor = True
        '
        'btnAddStaticMacAddress
        '
        Me.btnAddStaticMacAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddStaticMacAddress.Location = New System.Drawing.Point(126, 20)
        Me.btnAddStaticMacAddress.Name = "btnAddStaticMacAddress"
        Me.btnAddStaticMacAddress.Size = New System.Drawing.Size(50, 21)
        Me.btnAddStaticMacAddress.TabIndex = 470
        Me.btnAddStaticMacAddress.Text = "Add"
        Me.btnAddStaticMacAddress.UseVisualStyleBackColor = True
        '
        'Unm4IpSwitchPortSettingsPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmbPortMode)
        Me.Controls.Add(Me.ntbPVID)
        Me.Controls.Add(Me.lblPVID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlLeft)
        Me.Name = "Unm4IpSwitchPortSettingsPanel"
        Me.Size = New System.Drawing.Size(468, 312)
        Me.pnlTop.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgvEthertypePriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgvStaticMacAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlTop As MyControls.MyPanel
    Friend WithEvents imbClose As MyControls.ImageButton
    Friend WithEvents btnApply As Windows.Forms.Button
    Friend WithEvents pnlBottom As MyControls.MyPanel
    Friend WithEvents pnlRight As MyControls.MyPanel
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents lblPVID As Windows.Forms.Label
    Friend WithEvents ntbPVID As NumericTextBox.NumericTextBox
    Friend WithEvents cmbQosScheme As MyControls.ReadOnlyComboBox
    Friend WithEvents chkBroadcast As Windows.Forms.CheckBox
    Friend WithEvents ntbBdcFrameCount As NumericTextBox.NumericTextBox
    Friend WithEvents lblBdcFrameCount As Windows.Forms.Label
    Friend WithEvents cmbPortMode As MyControls.ReadOnlyComboBox
    Friend WithEvents chkMulticast As Windows.Forms.CheckBox
    Friend WithEvents chkUnicast As Windows.Forms.CheckBox
    Friend WithEvents lblMtcFrameCount As Windows.Forms.Label
    Friend WithEvents ntbMtcFrameCount As NumericTextBox.NumericTextBox
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents lblUncFrameCount As Windows.Forms.Label
    Friend WithEvents ntbUncFrameCount As NumericTextBox.NumericTextBox
    Friend WithEvents imbFrameCountHelp As MyControls.ImageButton
    Friend WithEvents lblPcp As Windows.Forms.Label
    Friend WithEvents ntbPcp As NumericTextBox.NumericTextBox
    Friend WithEvents btnAddEthertypePriorityPair As Windows.Forms.Button
    Friend WithEvents btnRemoveEthertypePriorityPair As Windows.Forms.Button
    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As Windows.Forms.PictureBox
    Friend WithEvents pnlLeft As MyControls.MyPanel
    Friend WithEvents GroupBox3 As Windows.Forms.GroupBox
    Friend WithEvents btnRemoveStaticMacAddress As Windows.Forms.Button
    Friend WithEvents btnAddStaticMacAddress As Windows.Forms.Button
    Friend WithEvents dgvEthertypePriority As Windows.Forms.DataGridView
    Friend WithEvents Column1 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvStaticMacAddresses As Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As Windows.Forms.DataGridViewTextBoxColumn
End Class
