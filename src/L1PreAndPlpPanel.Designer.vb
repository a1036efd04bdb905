<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class L1PreAndPlpPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpgL1Pre = New System.Windows.Forms.TabPage()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtT2FrameDuration = New System.Windows.Forms.TextBox()
        Me.lblDataSymbolsPerFrameRange = New System.Windows.Forms.Label()
        Me.nudSubslicesPerFrame = New System.Windows.Forms.NumericUpDown()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.nudDataSymbolsPerFrame = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.nudT2FramesPerSuperframe = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbPilotPattern = New MyControls.ReadOnlyComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbGuardInterval = New MyControls.ReadOnlyComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbFftMode = New MyControls.ReadOnlyComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbPaprMode = New MyControls.ReadOnlyComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbBandwidth = New MyControls.ReadOnlyComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbSystemMode = New MyControls.ReadOnlyComboBox()
        Me.nudCellId = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudT2SystemId = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudNetworkId = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tpgPlp = New System.Windows.Forms.TabPage()
        Me.lblPlpBitrate = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.MyPanel3 = New MyControls.MyPanel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PlpItem6 = New MiveTro.PlpItem()
        Me.PlpItem5 = New MiveTro.PlpItem()
        Me.PlpItem4 = New MiveTro.PlpItem()
        Me.PlpItem3 = New MiveTro.PlpItem()
        Me.PlpItem2 = New MiveTro.PlpItem()
        Me.PlpItem1 = New MiveTro.PlpItem()
        Me.txtTotalCells = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtFreeCells = New System.Windows.Forms.TextBox()
        Me.pbtbUsedCells = New MiveTro.ProgressBarTextBox()
        Me.TabControl1.SuspendLayout()
        Me.tpgL1Pre.SuspendLayout()
        CType(Me.nudSubslicesPerFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDataSymbolsPerFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudT2FramesPerSuperframe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCellId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudT2SystemId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNetworkId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgPlp.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpgL1Pre)
        Me.TabControl1.Controls.Add(Me.tpgPlp)
        Me.TabControl1.Location = New System.Drawing.Point(6, 5)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(620, 416)
        Me.TabControl1.TabIndex = 0
        '
        'tpgL1Pre
        '
        Me.tpgL1Pre.BackColor = System.Drawing.SystemColors.Control
        Me.tpgL1Pre.Controls.Add(Me.Label28)
        Me.tpgL1Pre.Controls.Add(Me.txtT2FrameDuration)
        Me.tpgL1Pre.Controls.Add(Me.lblDataSymbolsPerFrameRange)
        Me.tpgL1Pre.Controls.Add(Me.nudSubslicesPerFrame)
        Me.tpgL1Pre.Controls.Add(Me.Label213)
        Me.tpgL1Pre.Controls.Add(Me.nudDataSymbolsPerFrame)
        Me.tpgL1Pre.Controls.Add(Me.Label14)
        Me.tpgL1Pre.Controls.Add(Me.nudT2FramesPerSuperframe)
        Me.tpgL1Pre.Controls.Add(Me.Label13)
        Me.tpgL1Pre.Controls.Add(Me.Panel3)
        Me.tpgL1Pre.Controls.Add(Me.Label12)
        Me.tpgL1Pre.Controls.Add(Me.cmbPilotPattern)
        Me.tpgL1Pre.Controls.Add(Me.Label11)
        Me.tpgL1Pre.Controls.Add(Me.cmbGuardInterval)
        Me.tpgL1Pre.Controls.Add(Me.Label10)
        Me.tpgL1Pre.Controls.Add(Me.cmbFftMode)
        Me.tpgL1Pre.Controls.Add(Me.Label9)
        Me.tpgL1Pre.Controls.Add(Me.cmbPaprMode)
        Me.tpgL1Pre.Controls.Add(Me.Label8)
        Me.tpgL1Pre.Controls.Add(Me.cmbBandwidth)
        Me.tpgL1Pre.Controls.Add(Me.Label7)
        Me.tpgL1Pre.Controls.Add(Me.Panel2)
        Me.tpgL1Pre.Controls.Add(Me.Label6)
        Me.tpgL1Pre.Controls.Add(Me.Label5)
        Me.tpgL1Pre.Controls.Add(Me.cmbSystemMode)
        Me.tpgL1Pre.Controls.Add(Me.nudCellId)
        Me.tpgL1Pre.Controls.Add(Me.Label4)
        Me.tpgL1Pre.Controls.Add(Me.nudT2SystemId)
        Me.tpgL1Pre.Controls.Add(Me.Label3)
        Me.tpgL1Pre.Controls.Add(Me.nudNetworkId)
        Me.tpgL1Pre.Controls.Add(Me.Label2)
        Me.tpgL1Pre.Controls.Add(Me.Panel1)
        Me.tpgL1Pre.Controls.Add(Me.Label1)
        Me.tpgL1Pre.Location = New System.Drawing.Point(4, 22)
        Me.tpgL1Pre.Name = "tpgL1Pre"
        Me.tpgL1Pre.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgL1Pre.Size = New System.Drawing.Size(612, 390)
        Me.tpgL1Pre.TabIndex = 0
        Me.tpgL1Pre.Text = "L1 Pre Signalling"
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(123, 297)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(150, 13)
        Me.Label28.TabIndex = 29
        Me.Label28.Text = "Duration of a T2 Frame [msec]"
        '
        'txtT2FrameDuration
        '
        Me.txtT2FrameDuration.Location = New System.Drawing.Point(316, 294)
        Me.txtT2FrameDuration.Name = "txtT2FrameDuration"
        Me.txtT2FrameDuration.ReadOnly = True
        Me.txtT2FrameDuration.Size = New System.Drawing.Size(66, 20)
        Me.txtT2FrameDuration.TabIndex = 28
        Me.txtT2FrameDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDataSymbolsPerFrameRange
        '
        Me.lblDataSymbolsPerFrameRange.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblDataSymbolsPerFrameRange.AutoSize = True
        Me.lblDataSymbolsPerFrameRange.Location = New System.Drawing.Point(388, 247)
        Me.lblDataSymbolsPerFrameRange.Name = "lblDataSymbolsPerFrameRange"
        Me.lblDataSymbolsPerFrameRange.Size = New System.Drawing.Size(0, 13)
        Me.lblDataSymbolsPerFrameRange.TabIndex = 27
        '
        'nudSubslicesPerFrame
        '
        Me.nudSubslicesPerFrame.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nudSubslicesPerFrame.Location = New System.Drawing.Point(316, 269)
        Me.nudSubslicesPerFrame.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.nudSubslicesPerFrame.Name = "nudSubslicesPerFrame"
        Me.nudSubslicesPerFrame.Size = New System.Drawing.Size(66, 20)
        Me.nudSubslicesPerFrame.TabIndex = 26
        Me.nudSubslicesPerFrame.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label213
        '
        Me.Label213.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label213.AutoSize = True
        Me.Label213.Location = New System.Drawing.Point(123, 271)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(175, 13)
        Me.Label213.TabIndex = 25
        Me.Label213.Text = "Number of Sub-Slices per T2 Frame"
        '
        'nudDataSymbolsPerFrame
        '
        Me.nudDataSymbolsPerFrame.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nudDataSymbolsPerFrame.Location = New System.Drawing.Point(316, 245)
        Me.nudDataSymbolsPerFrame.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nudDataSymbolsPerFrame.Name = "nudDataSymbolsPerFrame"
        Me.nudDataSymbolsPerFrame.Size = New System.Drawing.Size(66, 20)
        Me.nudDataSymbolsPerFrame.TabIndex = 24
        Me.nudDataSymbolsPerFrame.Value = New Decimal(New Integer() {41, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(123, 247)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(190, 13)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Number of Data Symbols per T2 Frame"
        '
        'nudT2FramesPerSuperframe
        '
        Me.nudT2FramesPerSuperframe.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nudT2FramesPerSuperframe.Location = New System.Drawing.Point(316, 221)
        Me.nudT2FramesPerSuperframe.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudT2FramesPerSuperframe.Name = "nudT2FramesPerSuperframe"
        Me.nudT2FramesPerSuperframe.Size = New System.Drawing.Size(66, 20)
        Me.nudT2FramesPerSuperframe.TabIndex = 22
        Me.nudT2FramesPerSuperframe.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(123, 223)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(184, 13)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Number of T2 Frames per Superframe"
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(126, 214)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(256, 1)
        Me.Panel3.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(123, 198)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "T2 Frame"
        '
        'cmbPilotPattern
        '
        Me.cmbPilotPattern.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmbPilotPattern.FormattingEnabled = True
        Me.cmbPilotPattern.Items.AddRange(New Object() {"PP1", "PP2", "PP3", "PP4", "PP5", "PP6", "PP7", "PP8"})
        Me.cmbPilotPattern.Location = New System.Drawing.Point(400, 158)
        Me.cmbPilotPattern.Name = "cmbPilotPattern"
        Me.cmbPilotPattern.ReadOnly = True
        Me.cmbPilotPattern.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.NonCaseSensitive
        Me.cmbPilotPattern.Size = New System.Drawing.Size(89, 21)
        Me.cmbPilotPattern.TabIndex = 19
        Me.cmbPilotPattern.Text = "PP4"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(323, 161)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Pilot Pattern"
        '
        'cmbGuardInterval
        '
        Me.cmbGuardInterval.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmbGuardInterval.FormattingEnabled = True
        Me.cmbGuardInterval.Items.AddRange(New Object() {"1/128", "1/32", "1/16", "19/256", "1/8", "19/128", "1/4"})
        Me.cmbGuardInterval.Location = New System.Drawing.Point(400, 134)
        Me.cmbGuardInterval.Name = "cmbGuardInterval"
        Me.cmbGuardInterval.ReadOnly = True
        Me.cmbGuardInterval.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.NonCaseSensitive
        Me.cmbGuardInterval.Size = New System.Drawing.Size(89, 21)
        Me.cmbGuardInterval.TabIndex = 17
        Me.cmbGuardInterval.Text = "1/16"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(323, 137)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Guard Interval"
        '
        'cmbFftMode
        '
        Me.cmbFftMode.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmbFftMode.FormattingEnabled = True
        Me.cmbFftMode.Items.AddRange(New Object() {"1k", "2k", "4k", "8k", "8k Extended", "16k", "16k Extended", "32k", "32k Extended"})
        Me.cmbFftMode.Location = New System.Drawing.Point(400, 110)
        Me.cmbFftMode.Name = "cmbFftMode"
        Me.cmbFftMode.ReadOnly = True
        Me.cmbFftMode.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.NonCaseSensitive
        Me.cmbFftMode.Size = New System.Drawing.Size(89, 21)
        Me.cmbFftMode.TabIndex = 15
        Me.cmbFftMode.Text = "16k"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(322, 113)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "FFT Mode"
        '
        'cmbPaprMode
        '
        Me.cmbPaprMode.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmbPaprMode.FormattingEnabled = True
        Me.cmbPaprMode.Items.AddRange(New Object() {"None", "ACE", "TR", "TR & ACE"})
        Me.cmbPaprMode.Location = New System.Drawing.Point(400, 86)
        Me.cmbPaprMode.Name = "cmbPaprMode"
        Me.cmbPaprMode.ReadOnly = True
        Me.cmbPaprMode.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.NonCaseSensitive
        Me.cmbPaprMode.Size = New System.Drawing.Size(89, 21)
        Me.cmbPaprMode.TabIndex = 13
        Me.cmbPaprMode.Text = "None"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(322, 89)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "PAPR Mode"
        '
        'cmbBandwidth
        '
        Me.cmbBandwidth.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmbBandwidth.FormattingEnabled = True
        Me.cmbBandwidth.Items.AddRange(New Object() {"1.7 MHz", "5 MHz", "6 MHz", "7 MHz", "8 MHz", "10 MHz"})
        Me.cmbBandwidth.Location = New System.Drawing.Point(400, 62)
        Me.cmbBandwidth.Name = "cmbBandwidth"
        Me.cmbBandwidth.ReadOnly = True
        Me.cmbBandwidth.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.NonCaseSensitive
        Me.cmbBandwidth.Size = New System.Drawing.Size(89, 21)
        Me.cmbBandwidth.TabIndex = 11
        Me.cmbBandwidth.Text = "8 MHz"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(322, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Bandwidth"
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(325, 56)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(164, 1)
        Me.Panel2.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(322, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "T2 Parameters"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(123, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Preamble Format"
        '
        'cmbSystemMode
        '
        Me.cmbSystemMode.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmbSystemMode.FormattingEnabled = True
        Me.cmbSystemMode.Items.AddRange(New Object() {"SISO", "MISO"})
        Me.cmbSystemMode.Location = New System.Drawing.Point(212, 134)
        Me.cmbSystemMode.Name = "cmbSystemMode"
        Me.cmbSystemMode.ReadOnly = True
        Me.cmbSystemMode.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.NonCaseSensitive
        Me.cmbSystemMode.Size = New System.Drawing.Size(66, 21)
        Me.cmbSystemMode.TabIndex = 8
        Me.cmbSystemMode.Text = "SISO"
        '
        'nudCellId
        '
        Me.nudCellId.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nudCellId.Location = New System.Drawing.Point(212, 63)
        Me.nudCellId.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudCellId.Name = "nudCellId"
        Me.nudCellId.Size = New System.Drawing.Size(66, 20)
        Me.nudCellId.TabIndex = 7
        Me.nudCellId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(123, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Cell ID"
        '
        'nudT2SystemId
        '
        Me.nudT2SystemId.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nudT2SystemId.Location = New System.Drawing.Point(212, 111)
        Me.nudT2SystemId.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudT2SystemId.Name = "nudT2SystemId"
        Me.nudT2SystemId.Size = New System.Drawing.Size(66, 20)
        Me.nudT2SystemId.TabIndex = 5
        Me.nudT2SystemId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(123, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "T2 System ID"
        '
        'nudNetworkId
        '
        Me.nudNetworkId.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nudNetworkId.Location = New System.Drawing.Point(212, 87)
        Me.nudNetworkId.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudNetworkId.Name = "nudNetworkId"
        Me.nudNetworkId.Size = New System.Drawing.Size(66, 20)
        Me.nudNetworkId.TabIndex = 3
        Me.nudNetworkId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(123, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Network ID"
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(126, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(152, 1)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(123, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "T2 System"
        '
        'tpgPlp
        '
        Me.tpgPlp.BackColor = System.Drawing.SystemColors.Control
        Me.tpgPlp.Controls.Add(Me.lblPlpBitrate)
        Me.tpgPlp.Controls.Add(Me.Label33)
        Me.tpgPlp.Controls.Add(Me.Label32)
        Me.tpgPlp.Controls.Add(Me.Label31)
        Me.tpgPlp.Controls.Add(Me.Label20)
        Me.tpgPlp.Controls.Add(Me.Label19)
        Me.tpgPlp.Controls.Add(Me.MyPanel3)
        Me.tpgPlp.Controls.Add(Me.Label29)
        Me.tpgPlp.Controls.Add(Me.Label25)
        Me.tpgPlp.Controls.Add(Me.Label26)
        Me.tpgPlp.Controls.Add(Me.Label23)
        Me.tpgPlp.Controls.Add(Me.Label24)
        Me.tpgPlp.Controls.Add(Me.Label22)
        Me.tpgPlp.Controls.Add(Me.Label21)
        Me.tpgPlp.Controls.Add(Me.Label17)
        Me.tpgPlp.Controls.Add(Me.Label18)
        Me.tpgPlp.Controls.Add(Me.Label16)
        Me.tpgPlp.Controls.Add(Me.PlpItem6)
        Me.tpgPlp.Controls.Add(Me.PlpItem5)
        Me.tpgPlp.Controls.Add(Me.PlpItem4)
        Me.tpgPlp.Controls.Add(Me.PlpItem3)
        Me.tpgPlp.Controls.Add(Me.PlpItem2)
        Me.tpgPlp.Controls.Add(Me.PlpItem1)
        Me.tpgPlp.Location = New System.Drawing.Point(4, 22)
        Me.tpgPlp.Name = "tpgPlp"
        Me.tpgPlp.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgPlp.Size = New System.Drawing.Size(612, 390)
        Me.tpgPlp.TabIndex = 1
        Me.tpgPlp.Text = "Physical Layer Pipe"
        '
        'lblPlpBitrate
        '
        Me.lblPlpBitrate.AutoSize = True
        Me.lblPlpBitrate.Location = New System.Drawing.Point(3, 370)
        Me.lblPlpBitrate.Name = "lblPlpBitrate"
        Me.lblPlpBitrate.Size = New System.Drawing.Size(94, 13)
        Me.lblPlpBitrate.TabIndex = 34
        Me.lblPlpBitrate.Text = "PLP Bitrate [Mb/s]"
        Me.lblPlpBitrate.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(3, 325)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(98, 13)
        Me.Label33.TabIndex = 33
        Me.Label33.Text = "TI Depth Efficiency"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(3, 347)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 13)
        Me.Label32.TabIndex = 32
        Me.Label32.Text = "Used Data Cells"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 166)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(67, 13)
        Me.Label31.TabIndex = 22
        Me.Label31.Text = "Constellation"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 189)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 13)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Rotation"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 212)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 13)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Code Rate"
        '
        'MyPanel3
        '
        Me.MyPanel3.BackColor = System.Drawing.Color.Khaki
        Me.MyPanel3.BackColor2 = System.Drawing.Color.DarkKhaki
        Me.MyPanel3.BlendFactor = 1.0!
        Me.MyPanel3.BlendPosition = 0.5!
        Me.MyPanel3.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.MyPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.PreventMouseWheelScroll = False
        Me.MyPanel3.Size = New System.Drawing.Size(107, 20)
        Me.MyPanel3.TabIndex = 26
        Me.MyPanel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel3.TextMarginHorizontal = 0
        Me.MyPanel3.TextMarginVertical = 0
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(3, 143)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(31, 13)
        Me.Label29.TabIndex = 20
        Me.Label29.Text = "ISSY"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 120)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(104, 13)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "Null Packet Deletion"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 97)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 13)
        Me.Label26.TabIndex = 16
        Me.Label26.Text = "BB Header Type"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 302)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 13)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "TI Length"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 280)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(44, 13)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "TI Type"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(3, 257)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(62, 13)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "FEC Blocks"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 235)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 13)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "FEC Type"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 51)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(50, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Group ID"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "PLP Type"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 29)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "PLP ID"
        '
        'PlpItem6
        '
        Me.PlpItem6.Automatic = True
        Me.PlpItem6.Location = New System.Drawing.Point(527, 1)
        Me.PlpItem6.Name = "PlpItem6"
        Me.PlpItem6.PlpEnabled = False
        Me.PlpItem6.PlpNumber = 6
        Me.PlpItem6.Size = New System.Drawing.Size(85, 389)
        Me.PlpItem6.TabIndex = 30
        '
        'PlpItem5
        '
        Me.PlpItem5.Automatic = True
        Me.PlpItem5.Location = New System.Drawing.Point(443, 1)
        Me.PlpItem5.Name = "PlpItem5"
        Me.PlpItem5.PlpEnabled = False
        Me.PlpItem5.PlpNumber = 5
        Me.PlpItem5.Size = New System.Drawing.Size(85, 389)
        Me.PlpItem5.TabIndex = 29
        '
        'PlpItem4
        '
        Me.PlpItem4.Automatic = True
        Me.PlpItem4.Location = New System.Drawing.Point(359, 1)
        Me.PlpItem4.Name = "PlpItem4"
        Me.PlpItem4.PlpEnabled = False
        Me.PlpItem4.PlpNumber = 4
        Me.PlpItem4.Size = New System.Drawing.Size(85, 389)
        Me.PlpItem4.TabIndex = 28
        '
        'PlpItem3
        '
        Me.PlpItem3.Automatic = True
        Me.PlpItem3.Location = New System.Drawing.Point(275, 1)
        Me.PlpItem3.Name = "PlpItem3"
        Me.PlpItem3.PlpEnabled = False
        Me.PlpItem3.PlpNumber = 3
        Me.PlpItem3.Size = New System.Drawing.Size(85, 389)
        Me.PlpItem3.TabIndex = 27
        '
        'PlpItem2
        '
        Me.PlpItem2.Automatic = True
        Me.PlpItem2.Location = New System.Drawing.Point(191, 1)
        Me.PlpItem2.Name = "PlpItem2"
        Me.PlpItem2.PlpEnabled = False
        Me.PlpItem2.PlpNumber = 2
        Me.PlpItem2.Size = New System.Drawing.Size(85, 389)
        Me.PlpItem2.TabIndex = 24
        '
        'PlpItem1
        '
        Me.PlpItem1.Automatic = True
        Me.PlpItem1.Location = New System.Drawing.Point(107, 1)
        Me.PlpItem1.Name = "PlpItem1"
        Me.PlpItem1.PlpEnabled = True
        Me.PlpItem1.PlpNumber = 1
        Me.PlpItem1.Size = New System.Drawing.Size(85, 390)
        Me.PlpItem1.TabIndex = 23
        '
        'txtTotalCells
        '
        Me.txtTotalCells.Location = New System.Drawing.Point(102, 441)
        Me.txtTotalCells.Name = "txtTotalCells"
        Me.txtTotalCells.ReadOnly = True
        Me.txtTotalCells.Size = New System.Drawing.Size(86, 20)
        Me.txtTotalCells.TabIndex = 8
        Me.txtTotalCells.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(99, 425)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(82, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Total Data Cells"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(7, 425)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 13)
        Me.Label27.TabIndex = 11
        Me.Label27.Text = "PLP Used Cells"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(191, 425)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(79, 13)
        Me.Label30.TabIndex = 15
        Me.Label30.Text = "Free Data Cells"
        '
        'txtFreeCells
        '
        Me.txtFreeCells.Location = New System.Drawing.Point(194, 441)
        Me.txtFreeCells.Name = "txtFreeCells"
        Me.txtFreeCells.ReadOnly = True
        Me.txtFreeCells.Size = New System.Drawing.Size(86, 20)
        Me.txtFreeCells.TabIndex = 14
        Me.txtFreeCells.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pbtbUsedCells
        '
        Me.pbtbUsedCells.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.pbtbUsedCells.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbtbUsedCells.DecimalPlaces = 0
        Me.pbtbUsedCells.Location = New System.Drawing.Point(10, 441)
        Me.pbtbUsedCells.MaxValue = 100.0R
        Me.pbtbUsedCells.MinValue = 0.0R
        Me.pbtbUsedCells.Name = "pbtbUsedCells"
        Me.pbtbUsedCells.OnRangeSegmentColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.pbtbUsedCells.OverRangeForeColor = System.Drawing.Color.Yellow
        Me.pbtbUsedCells.OverRangeSegmentColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbtbUsedCells.ReadOnly = True
        Me.pbtbUsedCells.Size = New System.Drawing.Size(86, 20)
        Me.pbtbUsedCells.TabIndex = 20
        Me.pbtbUsedCells.TabStop = False
        Me.pbtbUsedCells.Text = "0"
        Me.pbtbUsedCells.Unit = ""
        Me.pbtbUsedCells.Value = 0.0R
        '
        'L1PreAndPlpPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.pbtbUsedCells)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtFreeCells)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtTotalCells)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "L1PreAndPlpPanel"
        Me.Size = New System.Drawing.Size(630, 466)
        Me.TabControl1.ResumeLayout(False)
        Me.tpgL1Pre.ResumeLayout(False)
        Me.tpgL1Pre.PerformLayout()
        CType(Me.nudSubslicesPerFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDataSymbolsPerFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudT2FramesPerSuperframe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCellId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudT2SystemId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNetworkId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgPlp.ResumeLayout(False)
        Me.tpgPlp.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents tpgL1Pre As TabPage
    Friend WithEvents tpgPlp As TabPage
    Friend WithEvents nudNetworkId As NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents nudT2SystemId As NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents nudCellId As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbSystemMode As MyControls.ReadOnlyComboBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents cmbBandwidth As MyControls.ReadOnlyComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cmbPaprMode As MyControls.ReadOnlyComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cmbFftMode As MyControls.ReadOnlyComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents cmbGuardInterval As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbPilotPattern As MyControls.ReadOnlyComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label12 As Label
    Friend WithEvents nudDataSymbolsPerFrame As NumericUpDown
    Friend WithEvents Label14 As Label
    Friend WithEvents nudT2FramesPerSuperframe As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents nudSubslicesPerFrame As NumericUpDown
    Friend WithEvents Label213 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents PlpItem2 As PlpItem
    Friend WithEvents PlpItem1 As PlpItem
    Friend WithEvents MyPanel3 As MyControls.MyPanel
    Friend WithEvents PlpItem6 As PlpItem
    Friend WithEvents PlpItem5 As PlpItem
    Friend WithEvents PlpItem4 As PlpItem
    Friend WithEvents PlpItem3 As PlpItem
    Friend WithEvents lblDataSymbolsPerFrameRange As Label
    Friend WithEvents txtTotalCells As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents txtT2FrameDuration As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents txtFreeCells As TextBox
    Friend WithEvents pbtbUsedCells As ProgressBarTextBox
    Friend WithEvents lblPlpBitrate As Label
End Class
