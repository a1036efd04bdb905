<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProgPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbxPMT = New System.Windows.Forms.GroupBox()
        Me.lblProgN = New System.Windows.Forms.Label()
        Me.lblPmtPID = New System.Windows.Forms.Label()
        Me.nudProgN = New System.Windows.Forms.NumericUpDown()
        Me.nudPmtPID = New System.Windows.Forms.NumericUpDown()
        Me.pnlPIDs = New System.Windows.Forms.Panel()
        Me.cmbVideoCodingStandard = New MyControls.ReadOnlyComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkTtxEnable = New System.Windows.Forms.CheckBox()
        Me.lblTTxDesc = New System.Windows.Forms.Label()
        Me.txtTTxDescriptor = New System.Windows.Forms.TextBox()
        Me.nudVideoPID = New System.Windows.Forms.NumericUpDown()
        Me.nudAudioPID = New System.Windows.Forms.NumericUpDown()
        Me.nudTeletextPID = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblVideoPID = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblTTxPID = New System.Windows.Forms.Label()
        Me.txtAudioDescriptor = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.nudPcrPID = New System.Windows.Forms.NumericUpDown()
        Me.txtProviderName = New System.Windows.Forms.TextBox()
        Me.txtServiceName = New System.Windows.Forms.TextBox()
        Me.lblProviderName = New System.Windows.Forms.Label()
        Me.lblServiceName = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbServiceType = New MyControls.ReadOnlyComboBox()
        Me.chkOnlyRefInPAT = New System.Windows.Forms.CheckBox()
        Me.gbxCarousel1 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.nudCarousel1AssociationTag = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.nudCarousel1ID = New System.Windows.Forms.NumericUpDown()
        Me.nudCarousel1PID = New System.Windows.Forms.NumericUpDown()
        Me.chkCarousel1 = New System.Windows.Forms.CheckBox()
        Me.chkCarousel2 = New System.Windows.Forms.CheckBox()
        Me.nudCarousel2PID = New System.Windows.Forms.NumericUpDown()
        Me.nudCarousel2ID = New System.Windows.Forms.NumericUpDown()
        Me.nudCarousel2AssociationTag = New System.Windows.Forms.NumericUpDown()
        Me.gbxCarousel2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbxCarousel3 = New System.Windows.Forms.GroupBox()
        Me.nudCarousel3AssociationTag = New System.Windows.Forms.NumericUpDown()
        Me.nudCarousel3ID = New System.Windows.Forms.NumericUpDown()
        Me.nudCarousel3PID = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkCarousel3 = New System.Windows.Forms.CheckBox()
        Me.gbxStreamEvent1 = New System.Windows.Forms.GroupBox()
        Me.nudStreamEvent1AssociationTag = New System.Windows.Forms.NumericUpDown()
        Me.nudStreamEvent1PID = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkStreamEvent1 = New System.Windows.Forms.CheckBox()
        Me.gbxStreamEvent2 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.nudstreamEvent2PID = New System.Windows.Forms.NumericUpDown()
        Me.nudStreamEvent2AssociationTag = New System.Windows.Forms.NumericUpDown()
        Me.chkStreamEvent2 = New System.Windows.Forms.CheckBox()
        Me.gbxStreamEvent3 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.nudStreamEvent3AssociationTag = New System.Windows.Forms.NumericUpDown()
        Me.nudStreamEvent3PID = New System.Windows.Forms.NumericUpDown()
        Me.chkStreamEvent3 = New System.Windows.Forms.CheckBox()
        Me.gbxLCN = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbLcnFlag = New MyControls.ReadOnlyComboBox()
        Me.nudLcnNumber = New System.Windows.Forms.NumericUpDown()
        Me.gbxAIT = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.nudAitVersion = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.nudAitPID = New System.Windows.Forms.NumericUpDown()
        Me.cmbApplicationType = New MyControls.ReadOnlyComboBox()
        Me.chkAIT = New System.Windows.Forms.CheckBox()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.pnlDx = New System.Windows.Forms.Panel()
        Me.pnlSx = New System.Windows.Forms.Panel()
        Me.chkEnable = New System.Windows.Forms.CheckBox()
        Me.gbxPMT.SuspendLayout()
        CType(Me.nudProgN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPmtPID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPIDs.SuspendLayout()
        CType(Me.nudVideoPID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAudioPID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTeletextPID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPcrPID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxCarousel1.SuspendLayout()
        CType(Me.nudCarousel1AssociationTag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCarousel1ID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCarousel1PID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCarousel2PID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCarousel2ID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCarousel2AssociationTag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxCarousel2.SuspendLayout()
        Me.gbxCarousel3.SuspendLayout()
        CType(Me.nudCarousel3AssociationTag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCarousel3ID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCarousel3PID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxStreamEvent1.SuspendLayout()
        CType(Me.nudStreamEvent1AssociationTag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStreamEvent1PID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxStreamEvent2.SuspendLayout()
        CType(Me.nudstreamEvent2PID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStreamEvent2AssociationTag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxStreamEvent3.SuspendLayout()
        CType(Me.nudStreamEvent3AssociationTag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStreamEvent3PID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxLCN.SuspendLayout()
        CType(Me.nudLcnNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxAIT.SuspendLayout()
        CType(Me.nudAitVersion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAitPID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.pnlDx.SuspendLayout()
        Me.pnlSx.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxPMT
        '
        Me.gbxPMT.Controls.Add(Me.lblProgN)
        Me.gbxPMT.Controls.Add(Me.lblPmtPID)
        Me.gbxPMT.Controls.Add(Me.nudProgN)
        Me.gbxPMT.Controls.Add(Me.nudPmtPID)
        Me.gbxPMT.Controls.Add(Me.pnlPIDs)
        Me.gbxPMT.Location = New System.Drawing.Point(26, 70)
        Me.gbxPMT.Margin = New System.Windows.Forms.Padding(15)
        Me.gbxPMT.Name = "gbxPMT"
        Me.gbxPMT.Size = New System.Drawing.Size(536, 199)
        Me.gbxPMT.TabIndex = 0
        Me.gbxPMT.TabStop = False
        Me.gbxPMT.Text = "PMT"
        '
        'lblProgN
        '
        Me.lblProgN.AutoSize = True
        Me.lblProgN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgN.Location = New System.Drawing.Point(300, 24)
        Me.lblProgN.Margin = New System.Windows.Forms.Padding(3)
        Me.lblProgN.Name = "lblProgN"
        Me.lblProgN.Size = New System.Drawing.Size(86, 13)
        Me.lblProgN.TabIndex = 63
        Me.lblProgN.Text = "Program Number"
        Me.lblProgN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPmtPID
        '
        Me.lblPmtPID.AutoSize = True
        Me.lblPmtPID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPmtPID.Location = New System.Drawing.Point(90, 25)
        Me.lblPmtPID.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPmtPID.Name = "lblPmtPID"
        Me.lblPmtPID.Size = New System.Drawing.Size(51, 13)
        Me.lblPmtPID.TabIndex = 64
        Me.lblPmtPID.Text = "PMT PID"
        Me.lblPmtPID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudProgN
        '
        Me.nudProgN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudProgN.Location = New System.Drawing.Point(392, 21)
        Me.nudProgN.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudProgN.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudProgN.Name = "nudProgN"
        Me.nudProgN.Size = New System.Drawing.Size(70, 20)
        Me.nudProgN.TabIndex = 53
        Me.nudProgN.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudPmtPID
        '
        Me.nudPmtPID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudPmtPID.Location = New System.Drawing.Point(147, 22)
        Me.nudPmtPID.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudPmtPID.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudPmtPID.Name = "nudPmtPID"
        Me.nudPmtPID.Size = New System.Drawing.Size(80, 20)
        Me.nudPmtPID.TabIndex = 54
        Me.nudPmtPID.Value = New Decimal(New Integer() {821, 0, 0, 0})
        '
        'pnlPIDs
        '
        Me.pnlPIDs.Controls.Add(Me.cmbVideoCodingStandard)
        Me.pnlPIDs.Controls.Add(Me.Label5)
        Me.pnlPIDs.Controls.Add(Me.chkTtxEnable)
        Me.pnlPIDs.Controls.Add(Me.lblTTxDesc)
        Me.pnlPIDs.Controls.Add(Me.txtTTxDescriptor)
        Me.pnlPIDs.Controls.Add(Me.nudVideoPID)
        Me.pnlPIDs.Controls.Add(Me.nudAudioPID)
        Me.pnlPIDs.Controls.Add(Me.nudTeletextPID)
        Me.pnlPIDs.Controls.Add(Me.Label14)
        Me.pnlPIDs.Controls.Add(Me.lblVideoPID)
        Me.pnlPIDs.Controls.Add(Me.Label8)
        Me.pnlPIDs.Controls.Add(Me.lblTTxPID)
        Me.pnlPIDs.Controls.Add(Me.txtAudioDescriptor)
        Me.pnlPIDs.Controls.Add(Me.Label10)
        Me.pnlPIDs.Controls.Add(Me.nudPcrPID)
        Me.pnlPIDs.Location = New System.Drawing.Point(6, 65)
        Me.pnlPIDs.Name = "pnlPIDs"
        Me.pnlPIDs.Size = New System.Drawing.Size(524, 128)
        Me.pnlPIDs.TabIndex = 73
        '
        'cmbVideoCodingStandard
        '
        Me.cmbVideoCodingStandard.FormattingEnabled = True
        Me.cmbVideoCodingStandard.Items.AddRange(New Object() {"MPEG-2", "H.264"})
        Me.cmbVideoCodingStandard.Location = New System.Drawing.Point(421, 36)
        Me.cmbVideoCodingStandard.Name = "cmbVideoCodingStandard"
        Me.cmbVideoCodingStandard.ReadOnly = True
        Me.cmbVideoCodingStandard.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.None
        Me.cmbVideoCodingStandard.Size = New System.Drawing.Size(64, 21)
        Me.cmbVideoCodingStandard.TabIndex = 87
        Me.cmbVideoCodingStandard.Text = "MPEG-2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(299, 40)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 13)
        Me.Label5.TabIndex = 86
        Me.Label5.Text = "Video Coding Standard"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkTtxEnable
        '
        Me.chkTtxEnable.AutoSize = True
        Me.chkTtxEnable.Location = New System.Drawing.Point(54, 92)
        Me.chkTtxEnable.Name = "chkTtxEnable"
        Me.chkTtxEnable.Size = New System.Drawing.Size(15, 14)
        Me.chkTtxEnable.TabIndex = 85
        Me.chkTtxEnable.UseVisualStyleBackColor = True
        '
        'lblTTxDesc
        '
        Me.lblTTxDesc.AutoSize = True
        Me.lblTTxDesc.Enabled = False
        Me.lblTTxDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTTxDesc.Location = New System.Drawing.Point(291, 92)
        Me.lblTTxDesc.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTTxDesc.Name = "lblTTxDesc"
        Me.lblTTxDesc.Size = New System.Drawing.Size(124, 13)
        Me.lblTTxDesc.TabIndex = 84
        Me.lblTTxDesc.Text = "Teletext Language Code"
        Me.lblTTxDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTTxDescriptor
        '
        Me.txtTTxDescriptor.Enabled = False
        Me.txtTTxDescriptor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTTxDescriptor.Location = New System.Drawing.Point(421, 89)
        Me.txtTTxDescriptor.MaxLength = 3
        Me.txtTTxDescriptor.Name = "txtTTxDescriptor"
        Me.txtTTxDescriptor.Size = New System.Drawing.Size(64, 20)
        Me.txtTTxDescriptor.TabIndex = 83
        Me.txtTTxDescriptor.Text = "ita"
        Me.txtTTxDescriptor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudVideoPID
        '
        Me.nudVideoPID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudVideoPID.Location = New System.Drawing.Point(141, 38)
        Me.nudVideoPID.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudVideoPID.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudVideoPID.Name = "nudVideoPID"
        Me.nudVideoPID.Size = New System.Drawing.Size(80, 20)
        Me.nudVideoPID.TabIndex = 74
        Me.nudVideoPID.Value = New Decimal(New Integer() {301, 0, 0, 0})
        '
        'nudAudioPID
        '
        Me.nudAudioPID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudAudioPID.Location = New System.Drawing.Point(141, 64)
        Me.nudAudioPID.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudAudioPID.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudAudioPID.Name = "nudAudioPID"
        Me.nudAudioPID.Size = New System.Drawing.Size(80, 20)
        Me.nudAudioPID.TabIndex = 75
        Me.nudAudioPID.Value = New Decimal(New Integer() {401, 0, 0, 0})
        '
        'nudTeletextPID
        '
        Me.nudTeletextPID.Enabled = False
        Me.nudTeletextPID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTeletextPID.Location = New System.Drawing.Point(141, 90)
        Me.nudTeletextPID.Maximum = New Decimal(New Integer() {8190, 0, 0, 0})
        Me.nudTeletextPID.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudTeletextPID.Name = "nudTeletextPID"
        Me.nudTeletextPID.Size = New System.Drawing.Size(80, 20)
        Me.nudTeletextPID.TabIndex = 76
        Me.nudTeletextPID.Value = New Decimal(New Integer() {501, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(302, 66)
        Me.Label14.Margin = New System.Windows.Forms.Padding(3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(113, 13)
        Me.Label14.TabIndex = 82
        Me.Label14.Text = "Audio Language Code"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVideoPID
        '
        Me.lblVideoPID.AutoSize = True
        Me.lblVideoPID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVideoPID.Location = New System.Drawing.Point(80, 40)
        Me.lblVideoPID.Margin = New System.Windows.Forms.Padding(3)
        Me.lblVideoPID.Name = "lblVideoPID"
        Me.lblVideoPID.Size = New System.Drawing.Size(55, 13)
        Me.lblVideoPID.TabIndex = 79
        Me.lblVideoPID.Text = "Video PID"
        Me.lblVideoPID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(85, 14)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "PCR PID"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTTxPID
        '
        Me.lblTTxPID.AutoSize = True
        Me.lblTTxPID.Enabled = False
        Me.lblTTxPID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTTxPID.Location = New System.Drawing.Point(69, 92)
        Me.lblTTxPID.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTTxPID.Name = "lblTTxPID"
        Me.lblTTxPID.Size = New System.Drawing.Size(66, 13)
        Me.lblTTxPID.TabIndex = 81
        Me.lblTTxPID.Text = "Teletext PID"
        Me.lblTTxPID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAudioDescriptor
        '
        Me.txtAudioDescriptor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAudioDescriptor.Location = New System.Drawing.Point(421, 63)
        Me.txtAudioDescriptor.MaxLength = 3
        Me.txtAudioDescriptor.Name = "txtAudioDescriptor"
        Me.txtAudioDescriptor.Size = New System.Drawing.Size(64, 20)
        Me.txtAudioDescriptor.TabIndex = 77
        Me.txtAudioDescriptor.Text = "ita"
        Me.txtAudioDescriptor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(80, 66)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 80
        Me.Label10.Text = "Audio PID"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudPcrPID
        '
        Me.nudPcrPID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudPcrPID.Location = New System.Drawing.Point(141, 12)
        Me.nudPcrPID.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudPcrPID.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudPcrPID.Name = "nudPcrPID"
        Me.nudPcrPID.Size = New System.Drawing.Size(80, 20)
        Me.nudPcrPID.TabIndex = 73
        Me.nudPcrPID.Value = New Decimal(New Integer() {301, 0, 0, 0})
        '
        'txtProviderName
        '
        Me.txtProviderName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtProviderName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProviderName.Location = New System.Drawing.Point(660, 33)
        Me.txtProviderName.Name = "txtProviderName"
        Me.txtProviderName.Size = New System.Drawing.Size(179, 20)
        Me.txtProviderName.TabIndex = 60
        '
        'txtServiceName
        '
        Me.txtServiceName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceName.Location = New System.Drawing.Point(660, 7)
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.Size = New System.Drawing.Size(179, 20)
        Me.txtServiceName.TabIndex = 59
        '
        'lblProviderName
        '
        Me.lblProviderName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblProviderName.AutoSize = True
        Me.lblProviderName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProviderName.Location = New System.Drawing.Point(577, 36)
        Me.lblProviderName.Margin = New System.Windows.Forms.Padding(3)
        Me.lblProviderName.Name = "lblProviderName"
        Me.lblProviderName.Size = New System.Drawing.Size(77, 13)
        Me.lblProviderName.TabIndex = 71
        Me.lblProviderName.Text = "Provider Name"
        Me.lblProviderName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServiceName
        '
        Me.lblServiceName.AutoSize = True
        Me.lblServiceName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceName.Location = New System.Drawing.Point(576, 11)
        Me.lblServiceName.Margin = New System.Windows.Forms.Padding(3)
        Me.lblServiceName.Name = "lblServiceName"
        Me.lblServiceName.Size = New System.Drawing.Size(74, 13)
        Me.lblServiceName.TabIndex = 70
        Me.lblServiceName.Text = "Service Name"
        Me.lblServiceName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(326, 10)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "Service Type"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbServiceType
        '
        Me.cmbServiceType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbServiceType.FormattingEnabled = True
        Me.cmbServiceType.Items.AddRange(New Object() {"Digital TV", "Digital Radio"})
        Me.cmbServiceType.Location = New System.Drawing.Point(402, 8)
        Me.cmbServiceType.Name = "cmbServiceType"
        Me.cmbServiceType.ReadOnly = True
        Me.cmbServiceType.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.None
        Me.cmbServiceType.Size = New System.Drawing.Size(86, 21)
        Me.cmbServiceType.TabIndex = 52
        Me.cmbServiceType.Text = "Digital TV"
        '
        'chkOnlyRefInPAT
        '
        Me.chkOnlyRefInPAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOnlyRefInPAT.Location = New System.Drawing.Point(109, 10)
        Me.chkOnlyRefInPAT.Margin = New System.Windows.Forms.Padding(0)
        Me.chkOnlyRefInPAT.Name = "chkOnlyRefInPAT"
        Me.chkOnlyRefInPAT.Size = New System.Drawing.Size(158, 18)
        Me.chkOnlyRefInPAT.TabIndex = 79
        Me.chkOnlyRefInPAT.Text = "Only Reference in PAT"
        Me.chkOnlyRefInPAT.UseVisualStyleBackColor = True
        '
        'gbxCarousel1
        '
        Me.gbxCarousel1.Controls.Add(Me.Label21)
        Me.gbxCarousel1.Controls.Add(Me.Label20)
        Me.gbxCarousel1.Controls.Add(Me.nudCarousel1AssociationTag)
        Me.gbxCarousel1.Controls.Add(Me.Label19)
        Me.gbxCarousel1.Controls.Add(Me.nudCarousel1ID)
        Me.gbxCarousel1.Controls.Add(Me.nudCarousel1PID)
        Me.gbxCarousel1.Enabled = False
        Me.gbxCarousel1.Location = New System.Drawing.Point(23, 254)
        Me.gbxCarousel1.Name = "gbxCarousel1"
        Me.gbxCarousel1.Size = New System.Drawing.Size(260, 110)
        Me.gbxCarousel1.TabIndex = 80
        Me.gbxCarousel1.TabStop = False
        Me.gbxCarousel1.Text = "DSM-CC Carousel 1       "
        Me.gbxCarousel1.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(46, 78)
        Me.Label21.Margin = New System.Windows.Forms.Padding(3)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 13)
        Me.Label21.TabIndex = 87
        Me.Label21.Text = "Association Tag"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(111, 51)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(18, 13)
        Me.Label20.TabIndex = 86
        Me.Label20.Text = "ID"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudCarousel1AssociationTag
        '
        Me.nudCarousel1AssociationTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCarousel1AssociationTag.Location = New System.Drawing.Point(135, 75)
        Me.nudCarousel1AssociationTag.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudCarousel1AssociationTag.Name = "nudCarousel1AssociationTag"
        Me.nudCarousel1AssociationTag.Size = New System.Drawing.Size(80, 20)
        Me.nudCarousel1AssociationTag.TabIndex = 84
        Me.nudCarousel1AssociationTag.Value = New Decimal(New Integer() {21, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(104, 25)
        Me.Label19.Margin = New System.Windows.Forms.Padding(3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(25, 13)
        Me.Label19.TabIndex = 85
        Me.Label19.Text = "PID"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudCarousel1ID
        '
        Me.nudCarousel1ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCarousel1ID.Location = New System.Drawing.Point(135, 49)
        Me.nudCarousel1ID.Maximum = New Decimal(New Integer() {-1, 0, 0, 0})
        Me.nudCarousel1ID.Name = "nudCarousel1ID"
        Me.nudCarousel1ID.Size = New System.Drawing.Size(80, 20)
        Me.nudCarousel1ID.TabIndex = 83
        Me.nudCarousel1ID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudCarousel1PID
        '
        Me.nudCarousel1PID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCarousel1PID.Location = New System.Drawing.Point(135, 23)
        Me.nudCarousel1PID.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudCarousel1PID.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudCarousel1PID.Name = "nudCarousel1PID"
        Me.nudCarousel1PID.Size = New System.Drawing.Size(80, 20)
        Me.nudCarousel1PID.TabIndex = 82
        Me.nudCarousel1PID.Value = New Decimal(New Integer() {1101, 0, 0, 0})
        '
        'chkCarousel1
        '
        Me.chkCarousel1.AutoSize = True
        Me.chkCarousel1.Enabled = False
        Me.chkCarousel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkCarousel1.Location = New System.Drawing.Point(133, 254)
        Me.chkCarousel1.Name = "chkCarousel1"
        Me.chkCarousel1.Size = New System.Drawing.Size(15, 14)
        Me.chkCarousel1.TabIndex = 81
        Me.chkCarousel1.UseVisualStyleBackColor = True
        Me.chkCarousel1.Visible = False
        '
        'chkCarousel2
        '
        Me.chkCarousel2.AutoSize = True
        Me.chkCarousel2.Enabled = False
        Me.chkCarousel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkCarousel2.Location = New System.Drawing.Point(412, 254)
        Me.chkCarousel2.Name = "chkCarousel2"
        Me.chkCarousel2.Size = New System.Drawing.Size(15, 14)
        Me.chkCarousel2.TabIndex = 81
        Me.chkCarousel2.UseVisualStyleBackColor = True
        Me.chkCarousel2.Visible = False
        '
        'nudCarousel2PID
        '
        Me.nudCarousel2PID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCarousel2PID.Location = New System.Drawing.Point(135, 23)
        Me.nudCarousel2PID.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudCarousel2PID.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudCarousel2PID.Name = "nudCarousel2PID"
        Me.nudCarousel2PID.Size = New System.Drawing.Size(80, 20)
        Me.nudCarousel2PID.TabIndex = 82
        Me.nudCarousel2PID.Value = New Decimal(New Integer() {1201, 0, 0, 0})
        '
        'nudCarousel2ID
        '
        Me.nudCarousel2ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCarousel2ID.Location = New System.Drawing.Point(135, 49)
        Me.nudCarousel2ID.Maximum = New Decimal(New Integer() {-1, 0, 0, 0})
        Me.nudCarousel2ID.Name = "nudCarousel2ID"
        Me.nudCarousel2ID.Size = New System.Drawing.Size(80, 20)
        Me.nudCarousel2ID.TabIndex = 83
        Me.nudCarousel2ID.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'nudCarousel2AssociationTag
        '
        Me.nudCarousel2AssociationTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCarousel2AssociationTag.Location = New System.Drawing.Point(135, 75)
        Me.nudCarousel2AssociationTag.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudCarousel2AssociationTag.Name = "nudCarousel2AssociationTag"
        Me.nudCarousel2AssociationTag.Size = New System.Drawing.Size(80, 20)
        Me.nudCarousel2AssociationTag.TabIndex = 84
        Me.nudCarousel2AssociationTag.Value = New Decimal(New Integer() {22, 0, 0, 0})
        '
        'gbxCarousel2
        '
        Me.gbxCarousel2.Controls.Add(Me.Label1)
        Me.gbxCarousel2.Controls.Add(Me.Label2)
        Me.gbxCarousel2.Controls.Add(Me.Label3)
        Me.gbxCarousel2.Controls.Add(Me.nudCarousel2PID)
        Me.gbxCarousel2.Controls.Add(Me.nudCarousel2AssociationTag)
        Me.gbxCarousel2.Controls.Add(Me.nudCarousel2ID)
        Me.gbxCarousel2.Enabled = False
        Me.gbxCarousel2.Location = New System.Drawing.Point(299, 254)
        Me.gbxCarousel2.Name = "gbxCarousel2"
        Me.gbxCarousel2.Size = New System.Drawing.Size(260, 110)
        Me.gbxCarousel2.TabIndex = 88
        Me.gbxCarousel2.TabStop = False
        Me.gbxCarousel2.Text = "DSM-CC Carousel 2        "
        Me.gbxCarousel2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(46, 78)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "Association Tag"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(111, 51)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 13)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = "ID"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(104, 25)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 88
        Me.Label3.Text = "PID"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbxCarousel3
        '
        Me.gbxCarousel3.Controls.Add(Me.nudCarousel3AssociationTag)
        Me.gbxCarousel3.Controls.Add(Me.nudCarousel3ID)
        Me.gbxCarousel3.Controls.Add(Me.nudCarousel3PID)
        Me.gbxCarousel3.Controls.Add(Me.Label7)
        Me.gbxCarousel3.Controls.Add(Me.Label15)
        Me.gbxCarousel3.Controls.Add(Me.Label16)
        Me.gbxCarousel3.Enabled = False
        Me.gbxCarousel3.Location = New System.Drawing.Point(8, 127)
        Me.gbxCarousel3.Name = "gbxCarousel3"
        Me.gbxCarousel3.Size = New System.Drawing.Size(260, 110)
        Me.gbxCarousel3.TabIndex = 89
        Me.gbxCarousel3.TabStop = False
        Me.gbxCarousel3.Text = "DSM-CC Carousel 3        "
        '
        'nudCarousel3AssociationTag
        '
        Me.nudCarousel3AssociationTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCarousel3AssociationTag.Location = New System.Drawing.Point(135, 75)
        Me.nudCarousel3AssociationTag.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudCarousel3AssociationTag.Name = "nudCarousel3AssociationTag"
        Me.nudCarousel3AssociationTag.Size = New System.Drawing.Size(80, 20)
        Me.nudCarousel3AssociationTag.TabIndex = 93
        Me.nudCarousel3AssociationTag.Value = New Decimal(New Integer() {23, 0, 0, 0})
        '
        'nudCarousel3ID
        '
        Me.nudCarousel3ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCarousel3ID.Location = New System.Drawing.Point(135, 49)
        Me.nudCarousel3ID.Maximum = New Decimal(New Integer() {-1, 0, 0, 0})
        Me.nudCarousel3ID.Name = "nudCarousel3ID"
        Me.nudCarousel3ID.Size = New System.Drawing.Size(80, 20)
        Me.nudCarousel3ID.TabIndex = 92
        Me.nudCarousel3ID.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'nudCarousel3PID
        '
        Me.nudCarousel3PID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCarousel3PID.Location = New System.Drawing.Point(135, 23)
        Me.nudCarousel3PID.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudCarousel3PID.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudCarousel3PID.Name = "nudCarousel3PID"
        Me.nudCarousel3PID.Size = New System.Drawing.Size(80, 20)
        Me.nudCarousel3PID.TabIndex = 91
        Me.nudCarousel3PID.Value = New Decimal(New Integer() {1301, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(46, 78)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 93
        Me.Label7.Text = "Association Tag"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(111, 51)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(18, 13)
        Me.Label15.TabIndex = 92
        Me.Label15.Text = "ID"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(104, 25)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(25, 13)
        Me.Label16.TabIndex = 91
        Me.Label16.Text = "PID"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCarousel3
        '
        Me.chkCarousel3.AutoSize = True
        Me.chkCarousel3.Enabled = False
        Me.chkCarousel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkCarousel3.Location = New System.Drawing.Point(120, 127)
        Me.chkCarousel3.Name = "chkCarousel3"
        Me.chkCarousel3.Size = New System.Drawing.Size(15, 14)
        Me.chkCarousel3.TabIndex = 90
        Me.chkCarousel3.UseVisualStyleBackColor = True
        '
        'gbxStreamEvent1
        '
        Me.gbxStreamEvent1.Controls.Add(Me.nudStreamEvent1AssociationTag)
        Me.gbxStreamEvent1.Controls.Add(Me.nudStreamEvent1PID)
        Me.gbxStreamEvent1.Controls.Add(Me.Label17)
        Me.gbxStreamEvent1.Controls.Add(Me.Label18)
        Me.gbxStreamEvent1.Enabled = False
        Me.gbxStreamEvent1.Location = New System.Drawing.Point(23, 378)
        Me.gbxStreamEvent1.Name = "gbxStreamEvent1"
        Me.gbxStreamEvent1.Size = New System.Drawing.Size(260, 83)
        Me.gbxStreamEvent1.TabIndex = 90
        Me.gbxStreamEvent1.TabStop = False
        Me.gbxStreamEvent1.Text = "DSM-CC Stream Event 1       "
        Me.gbxStreamEvent1.Visible = False
        '
        'nudStreamEvent1AssociationTag
        '
        Me.nudStreamEvent1AssociationTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudStreamEvent1AssociationTag.Location = New System.Drawing.Point(135, 49)
        Me.nudStreamEvent1AssociationTag.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudStreamEvent1AssociationTag.Name = "nudStreamEvent1AssociationTag"
        Me.nudStreamEvent1AssociationTag.Size = New System.Drawing.Size(80, 20)
        Me.nudStreamEvent1AssociationTag.TabIndex = 93
        Me.nudStreamEvent1AssociationTag.Value = New Decimal(New Integer() {31, 0, 0, 0})
        '
        'nudStreamEvent1PID
        '
        Me.nudStreamEvent1PID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudStreamEvent1PID.Location = New System.Drawing.Point(135, 23)
        Me.nudStreamEvent1PID.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudStreamEvent1PID.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudStreamEvent1PID.Name = "nudStreamEvent1PID"
        Me.nudStreamEvent1PID.Size = New System.Drawing.Size(80, 20)
        Me.nudStreamEvent1PID.TabIndex = 92
        Me.nudStreamEvent1PID.Value = New Decimal(New Integer() {3001, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(46, 51)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 13)
        Me.Label17.TabIndex = 93
        Me.Label17.Text = "Association Tag"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(104, 25)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(25, 13)
        Me.Label18.TabIndex = 92
        Me.Label18.Text = "PID"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkStreamEvent1
        '
        Me.chkStreamEvent1.AutoSize = True
        Me.chkStreamEvent1.Enabled = False
        Me.chkStreamEvent1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkStreamEvent1.Location = New System.Drawing.Point(155, 378)
        Me.chkStreamEvent1.Name = "chkStreamEvent1"
        Me.chkStreamEvent1.Size = New System.Drawing.Size(15, 14)
        Me.chkStreamEvent1.TabIndex = 91
        Me.chkStreamEvent1.UseVisualStyleBackColor = True
        Me.chkStreamEvent1.Visible = False
        '
        'gbxStreamEvent2
        '
        Me.gbxStreamEvent2.Controls.Add(Me.Label22)
        Me.gbxStreamEvent2.Controls.Add(Me.Label23)
        Me.gbxStreamEvent2.Controls.Add(Me.nudstreamEvent2PID)
        Me.gbxStreamEvent2.Controls.Add(Me.nudStreamEvent2AssociationTag)
        Me.gbxStreamEvent2.Enabled = False
        Me.gbxStreamEvent2.Location = New System.Drawing.Point(298, 378)
        Me.gbxStreamEvent2.Name = "gbxStreamEvent2"
        Me.gbxStreamEvent2.Size = New System.Drawing.Size(261, 83)
        Me.gbxStreamEvent2.TabIndex = 91
        Me.gbxStreamEvent2.TabStop = False
        Me.gbxStreamEvent2.Text = "DSM-CC Stream Event 2        "
        Me.gbxStreamEvent2.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(46, 51)
        Me.Label22.Margin = New System.Windows.Forms.Padding(3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 13)
        Me.Label22.TabIndex = 96
        Me.Label22.Text = "Association Tag"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(104, 25)
        Me.Label23.Margin = New System.Windows.Forms.Padding(3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(25, 13)
        Me.Label23.TabIndex = 95
        Me.Label23.Text = "PID"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudstreamEvent2PID
        '
        Me.nudstreamEvent2PID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudstreamEvent2PID.Location = New System.Drawing.Point(135, 23)
        Me.nudstreamEvent2PID.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudstreamEvent2PID.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudstreamEvent2PID.Name = "nudstreamEvent2PID"
        Me.nudstreamEvent2PID.Size = New System.Drawing.Size(80, 20)
        Me.nudstreamEvent2PID.TabIndex = 93
        Me.nudstreamEvent2PID.Value = New Decimal(New Integer() {3002, 0, 0, 0})
        '
        'nudStreamEvent2AssociationTag
        '
        Me.nudStreamEvent2AssociationTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudStreamEvent2AssociationTag.Location = New System.Drawing.Point(135, 49)
        Me.nudStreamEvent2AssociationTag.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudStreamEvent2AssociationTag.Name = "nudStreamEvent2AssociationTag"
        Me.nudStreamEvent2AssociationTag.Size = New System.Drawing.Size(80, 20)
        Me.nudStreamEvent2AssociationTag.TabIndex = 94
        Me.nudStreamEvent2AssociationTag.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'chkStreamEvent2
        '
        Me.chkStreamEvent2.AutoSize = True
        Me.chkStreamEvent2.Enabled = False
        Me.chkStreamEvent2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkStreamEvent2.Location = New System.Drawing.Point(434, 378)
        Me.chkStreamEvent2.Name = "chkStreamEvent2"
        Me.chkStreamEvent2.Size = New System.Drawing.Size(15, 14)
        Me.chkStreamEvent2.TabIndex = 92
        Me.chkStreamEvent2.UseVisualStyleBackColor = True
        Me.chkStreamEvent2.Visible = False
        '
        'gbxStreamEvent3
        '
        Me.gbxStreamEvent3.Controls.Add(Me.Label24)
        Me.gbxStreamEvent3.Controls.Add(Me.Label25)
        Me.gbxStreamEvent3.Controls.Add(Me.nudStreamEvent3AssociationTag)
        Me.gbxStreamEvent3.Controls.Add(Me.nudStreamEvent3PID)
        Me.gbxStreamEvent3.Enabled = False
        Me.gbxStreamEvent3.Location = New System.Drawing.Point(8, 251)
        Me.gbxStreamEvent3.Name = "gbxStreamEvent3"
        Me.gbxStreamEvent3.Size = New System.Drawing.Size(260, 83)
        Me.gbxStreamEvent3.TabIndex = 92
        Me.gbxStreamEvent3.TabStop = False
        Me.gbxStreamEvent3.Text = "DSM-CC Stream Event 3        "
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(46, 51)
        Me.Label24.Margin = New System.Windows.Forms.Padding(3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(83, 13)
        Me.Label24.TabIndex = 98
        Me.Label24.Text = "Association Tag"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(104, 25)
        Me.Label25.Margin = New System.Windows.Forms.Padding(3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(25, 13)
        Me.Label25.TabIndex = 97
        Me.Label25.Text = "PID"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudStreamEvent3AssociationTag
        '
        Me.nudStreamEvent3AssociationTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudStreamEvent3AssociationTag.Location = New System.Drawing.Point(135, 49)
        Me.nudStreamEvent3AssociationTag.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudStreamEvent3AssociationTag.Name = "nudStreamEvent3AssociationTag"
        Me.nudStreamEvent3AssociationTag.Size = New System.Drawing.Size(80, 20)
        Me.nudStreamEvent3AssociationTag.TabIndex = 95
        Me.nudStreamEvent3AssociationTag.Value = New Decimal(New Integer() {33, 0, 0, 0})
        '
        'nudStreamEvent3PID
        '
        Me.nudStreamEvent3PID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudStreamEvent3PID.Location = New System.Drawing.Point(135, 23)
        Me.nudStreamEvent3PID.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudStreamEvent3PID.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudStreamEvent3PID.Name = "nudStreamEvent3PID"
        Me.nudStreamEvent3PID.Size = New System.Drawing.Size(80, 20)
        Me.nudStreamEvent3PID.TabIndex = 94
        Me.nudStreamEvent3PID.Value = New Decimal(New Integer() {3003, 0, 0, 0})
        '
        'chkStreamEvent3
        '
        Me.chkStreamEvent3.AutoSize = True
        Me.chkStreamEvent3.Enabled = False
        Me.chkStreamEvent3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkStreamEvent3.Location = New System.Drawing.Point(144, 251)
        Me.chkStreamEvent3.Name = "chkStreamEvent3"
        Me.chkStreamEvent3.Size = New System.Drawing.Size(15, 14)
        Me.chkStreamEvent3.TabIndex = 93
        Me.chkStreamEvent3.UseVisualStyleBackColor = True
        '
        'gbxLCN
        '
        Me.gbxLCN.Controls.Add(Me.Label27)
        Me.gbxLCN.Controls.Add(Me.Label26)
        Me.gbxLCN.Controls.Add(Me.cmbLcnFlag)
        Me.gbxLCN.Controls.Add(Me.nudLcnNumber)
        Me.gbxLCN.Location = New System.Drawing.Point(580, 70)
        Me.gbxLCN.Name = "gbxLCN"
        Me.gbxLCN.Size = New System.Drawing.Size(260, 82)
        Me.gbxLCN.TabIndex = 93
        Me.gbxLCN.TabStop = False
        Me.gbxLCN.Text = "LCN"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(53, 50)
        Me.Label27.Margin = New System.Windows.Forms.Padding(3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(68, 13)
        Me.Label27.TabIndex = 97
        Me.Label27.Text = "LCN Number"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(70, 24)
        Me.Label26.Margin = New System.Windows.Forms.Padding(3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 13)
        Me.Label26.TabIndex = 96
        Me.Label26.Text = "LCN Flag"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbLcnFlag
        '
        Me.cmbLcnFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLcnFlag.FormattingEnabled = True
        Me.cmbLcnFlag.Items.AddRange(New Object() {"Invisible", "Visible", "Disabled"})
        Me.cmbLcnFlag.Location = New System.Drawing.Point(127, 21)
        Me.cmbLcnFlag.Name = "cmbLcnFlag"
        Me.cmbLcnFlag.ReadOnly = True
        Me.cmbLcnFlag.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.None
        Me.cmbLcnFlag.Size = New System.Drawing.Size(80, 21)
        Me.cmbLcnFlag.TabIndex = 94
        Me.cmbLcnFlag.Text = "Disabled"
        '
        'nudLcnNumber
        '
        Me.nudLcnNumber.Enabled = False
        Me.nudLcnNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudLcnNumber.Location = New System.Drawing.Point(127, 48)
        Me.nudLcnNumber.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudLcnNumber.Name = "nudLcnNumber"
        Me.nudLcnNumber.Size = New System.Drawing.Size(80, 20)
        Me.nudLcnNumber.TabIndex = 95
        Me.nudLcnNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gbxAIT
        '
        Me.gbxAIT.Controls.Add(Me.Label30)
        Me.gbxAIT.Controls.Add(Me.nudAitVersion)
        Me.gbxAIT.Controls.Add(Me.Label29)
        Me.gbxAIT.Controls.Add(Me.Label28)
        Me.gbxAIT.Controls.Add(Me.nudAitPID)
        Me.gbxAIT.Controls.Add(Me.cmbApplicationType)
        Me.gbxAIT.Enabled = False
        Me.gbxAIT.Location = New System.Drawing.Point(8, 1)
        Me.gbxAIT.Name = "gbxAIT"
        Me.gbxAIT.Size = New System.Drawing.Size(260, 110)
        Me.gbxAIT.TabIndex = 94
        Me.gbxAIT.TabStop = False
        Me.gbxAIT.Text = "AIT      "
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(36, 77)
        Me.Label30.Margin = New System.Windows.Forms.Padding(3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(102, 13)
        Me.Label30.TabIndex = 96
        Me.Label30.Text = "AIT Version Number"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudAitVersion
        '
        Me.nudAitVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudAitVersion.Location = New System.Drawing.Point(144, 75)
        Me.nudAitVersion.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.nudAitVersion.Name = "nudAitVersion"
        Me.nudAitVersion.Size = New System.Drawing.Size(80, 20)
        Me.nudAitVersion.TabIndex = 95
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(52, 51)
        Me.Label29.Margin = New System.Windows.Forms.Padding(3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(86, 13)
        Me.Label29.TabIndex = 94
        Me.Label29.Text = "Application Type"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(113, 24)
        Me.Label28.Margin = New System.Windows.Forms.Padding(3)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(25, 13)
        Me.Label28.TabIndex = 93
        Me.Label28.Text = "PID"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudAitPID
        '
        Me.nudAitPID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudAitPID.Location = New System.Drawing.Point(144, 22)
        Me.nudAitPID.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudAitPID.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudAitPID.Name = "nudAitPID"
        Me.nudAitPID.Size = New System.Drawing.Size(80, 20)
        Me.nudAitPID.TabIndex = 56
        Me.nudAitPID.Value = New Decimal(New Integer() {1001, 0, 0, 0})
        '
        'cmbApplicationType
        '
        Me.cmbApplicationType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbApplicationType.FormattingEnabled = True
        Me.cmbApplicationType.Items.AddRange(New Object() {"DVB-J", "DVB-HTML"})
        Me.cmbApplicationType.Location = New System.Drawing.Point(144, 48)
        Me.cmbApplicationType.Name = "cmbApplicationType"
        Me.cmbApplicationType.ReadOnly = True
        Me.cmbApplicationType.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.None
        Me.cmbApplicationType.Size = New System.Drawing.Size(80, 21)
        Me.cmbApplicationType.TabIndex = 57
        Me.cmbApplicationType.Text = "DVB-J"
        '
        'chkAIT
        '
        Me.chkAIT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAIT.AutoSize = True
        Me.chkAIT.Location = New System.Drawing.Point(38, 1)
        Me.chkAIT.Name = "chkAIT"
        Me.chkAIT.Size = New System.Drawing.Size(15, 14)
        Me.chkAIT.TabIndex = 55
        Me.chkAIT.UseVisualStyleBackColor = True
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnlMain.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMain.Controls.Add(Me.pnlDx)
        Me.pnlMain.Controls.Add(Me.gbxLCN)
        Me.pnlMain.Controls.Add(Me.gbxPMT)
        Me.pnlMain.Controls.Add(Me.lblProviderName)
        Me.pnlMain.Controls.Add(Me.txtProviderName)
        Me.pnlMain.Controls.Add(Me.chkOnlyRefInPAT)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.txtServiceName)
        Me.pnlMain.Controls.Add(Me.cmbServiceType)
        Me.pnlMain.Controls.Add(Me.lblServiceName)
        Me.pnlMain.Controls.Add(Me.pnlSx)
        Me.pnlMain.Enabled = False
        Me.pnlMain.Location = New System.Drawing.Point(3, 3)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(864, 504)
        Me.pnlMain.TabIndex = 95
        '
        'pnlDx
        '
        Me.pnlDx.Controls.Add(Me.chkAIT)
        Me.pnlDx.Controls.Add(Me.gbxAIT)
        Me.pnlDx.Controls.Add(Me.chkCarousel3)
        Me.pnlDx.Controls.Add(Me.chkStreamEvent3)
        Me.pnlDx.Controls.Add(Me.gbxCarousel3)
        Me.pnlDx.Controls.Add(Me.gbxStreamEvent3)
        Me.pnlDx.Location = New System.Drawing.Point(571, 158)
        Me.pnlDx.Name = "pnlDx"
        Me.pnlDx.Size = New System.Drawing.Size(288, 343)
        Me.pnlDx.TabIndex = 96
        Me.pnlDx.Visible = False
        '
        'pnlSx
        '
        Me.pnlSx.Controls.Add(Me.chkStreamEvent2)
        Me.pnlSx.Controls.Add(Me.chkStreamEvent1)
        Me.pnlSx.Controls.Add(Me.chkCarousel1)
        Me.pnlSx.Controls.Add(Me.chkCarousel2)
        Me.pnlSx.Controls.Add(Me.gbxCarousel1)
        Me.pnlSx.Controls.Add(Me.gbxCarousel2)
        Me.pnlSx.Controls.Add(Me.gbxStreamEvent1)
        Me.pnlSx.Controls.Add(Me.gbxStreamEvent2)
        Me.pnlSx.Location = New System.Drawing.Point(3, 31)
        Me.pnlSx.Name = "pnlSx"
        Me.pnlSx.Size = New System.Drawing.Size(564, 470)
        Me.pnlSx.TabIndex = 95
        '
        'chkEnable
        '
        Me.chkEnable.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkEnable.BackColor = System.Drawing.SystemColors.Control
        Me.chkEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnable.Location = New System.Drawing.Point(32, 13)
        Me.chkEnable.Margin = New System.Windows.Forms.Padding(0)
        Me.chkEnable.Name = "chkEnable"
        Me.chkEnable.Size = New System.Drawing.Size(66, 18)
        Me.chkEnable.TabIndex = 2
        Me.chkEnable.Text = "Enable"
        Me.chkEnable.UseVisualStyleBackColor = False
        '
        'ProgPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.chkEnable)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "ProgPanel"
        Me.Size = New System.Drawing.Size(870, 507)
        Me.gbxPMT.ResumeLayout(False)
        Me.gbxPMT.PerformLayout()
        CType(Me.nudProgN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPmtPID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPIDs.ResumeLayout(False)
        Me.pnlPIDs.PerformLayout()
        CType(Me.nudVideoPID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAudioPID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTeletextPID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPcrPID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxCarousel1.ResumeLayout(False)
        Me.gbxCarousel1.PerformLayout()
        CType(Me.nudCarousel1AssociationTag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCarousel1ID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCarousel1PID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCarousel2PID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCarousel2ID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCarousel2AssociationTag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxCarousel2.ResumeLayout(False)
        Me.gbxCarousel2.PerformLayout()
        Me.gbxCarousel3.ResumeLayout(False)
        Me.gbxCarousel3.PerformLayout()
        CType(Me.nudCarousel3AssociationTag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCarousel3ID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCarousel3PID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxStreamEvent1.ResumeLayout(False)
        Me.gbxStreamEvent1.PerformLayout()
        CType(Me.nudStreamEvent1AssociationTag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStreamEvent1PID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxStreamEvent2.ResumeLayout(False)
        Me.gbxStreamEvent2.PerformLayout()
        CType(Me.nudstreamEvent2PID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStreamEvent2AssociationTag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxStreamEvent3.ResumeLayout(False)
        Me.gbxStreamEvent3.PerformLayout()
        CType(Me.nudStreamEvent3AssociationTag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStreamEvent3PID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxLCN.ResumeLayout(False)
        Me.gbxLCN.PerformLayout()
        CType(Me.nudLcnNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxAIT.ResumeLayout(False)
        Me.gbxAIT.PerformLayout()
        CType(Me.nudAitVersion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAitPID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.pnlDx.ResumeLayout(False)
        Me.pnlDx.PerformLayout()
        Me.pnlSx.ResumeLayout(False)
        Me.pnlSx.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbxPMT As GroupBox
    Friend WithEvents chkOnlyRefInPAT As CheckBox
    Friend WithEvents cmbServiceType As MyControls.ReadOnlyComboBox
    Friend WithEvents nudProgN As NumericUpDown
    Friend WithEvents nudPmtPID As NumericUpDown
    Friend WithEvents txtServiceName As TextBox
    Friend WithEvents txtProviderName As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lblProgN As Label
    Friend WithEvents lblPmtPID As Label
    Friend WithEvents lblServiceName As Label
    Friend WithEvents lblProviderName As Label
    Friend WithEvents gbxCarousel1 As GroupBox
    Friend WithEvents chkCarousel1 As CheckBox
    Friend WithEvents nudCarousel1PID As NumericUpDown
    Friend WithEvents nudCarousel1ID As NumericUpDown
    Friend WithEvents nudCarousel1AssociationTag As NumericUpDown
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents chkCarousel2 As CheckBox
    Friend WithEvents nudCarousel2PID As NumericUpDown
    Friend WithEvents nudCarousel2ID As NumericUpDown
    Friend WithEvents nudCarousel2AssociationTag As NumericUpDown
    Friend WithEvents gbxCarousel2 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents gbxCarousel3 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents nudCarousel3AssociationTag As NumericUpDown
    Friend WithEvents nudCarousel3ID As NumericUpDown
    Friend WithEvents nudCarousel3PID As NumericUpDown
    Friend WithEvents chkCarousel3 As CheckBox
    Friend WithEvents gbxStreamEvent1 As GroupBox
    Friend WithEvents nudStreamEvent1AssociationTag As NumericUpDown
    Friend WithEvents nudStreamEvent1PID As NumericUpDown
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents chkStreamEvent1 As CheckBox
    Friend WithEvents gbxStreamEvent2 As GroupBox
    Friend WithEvents chkStreamEvent2 As CheckBox
    Friend WithEvents nudstreamEvent2PID As NumericUpDown
    Friend WithEvents nudStreamEvent2AssociationTag As NumericUpDown
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents gbxStreamEvent3 As GroupBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents nudStreamEvent3AssociationTag As NumericUpDown
    Friend WithEvents nudStreamEvent3PID As NumericUpDown
    Friend WithEvents chkStreamEvent3 As CheckBox
    Friend WithEvents gbxLCN As GroupBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents cmbLcnFlag As MyControls.ReadOnlyComboBox
    Friend WithEvents nudLcnNumber As NumericUpDown
    Friend WithEvents gbxAIT As GroupBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents nudAitPID As NumericUpDown
    Friend WithEvents cmbApplicationType As MyControls.ReadOnlyComboBox
    Friend WithEvents chkAIT As CheckBox
    Friend WithEvents Label30 As Label
    Friend WithEvents nudAitVersion As NumericUpDown
    Friend WithEvents pnlMain As Panel
    Friend WithEvents pnlSx As Panel
    Friend WithEvents pnlPIDs As Panel
    Friend WithEvents Label14 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblVideoPID As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtAudioDescriptor As TextBox
    Friend WithEvents lblTTxPID As Label
    Friend WithEvents nudTeletextPID As NumericUpDown
    Friend WithEvents nudPcrPID As NumericUpDown
    Friend WithEvents nudVideoPID As NumericUpDown
    Friend WithEvents nudAudioPID As NumericUpDown
    Friend WithEvents pnlDx As Panel
    Friend WithEvents lblTTxDesc As Label
    Friend WithEvents txtTTxDescriptor As TextBox
    Friend WithEvents chkEnable As CheckBox
    Friend WithEvents chkTtxEnable As CheckBox
    Friend WithEvents cmbVideoCodingStandard As MyControls.ReadOnlyComboBox
    Friend WithEvents Label5 As Label
End Class
