Partial Class ENRPanel
    Inherits GraphicPanel

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MyPanel23 = New MyControls.MyPanel()
        Me.ShapeControl101 = New MiveTro.MyShapeControl()
        Me.ShapeControl100 = New MiveTro.MyShapeControl()
        Me.ShapeControl99 = New MiveTro.MyShapeControl()
        Me.ShapeControl98 = New MiveTro.MyShapeControl()
        Me.ShapeControl82 = New MiveTro.MyShapeControl()
        Me.ShapeControl81 = New MiveTro.MyShapeControl()
        Me.ShapeControl80 = New MiveTro.MyShapeControl()
        Me.ShapeControl79 = New MiveTro.MyShapeControl()
        Me.ShapeControl78 = New MiveTro.MyShapeControl()
        Me.ShapeControl77 = New MiveTro.MyShapeControl()
        Me.ShapeControl76 = New MiveTro.MyShapeControl()
        Me.ShapeControl56 = New MiveTro.MyShapeControl()
        Me.ShapeControl57 = New MiveTro.MyShapeControl()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ShapeControl63 = New MiveTro.MyShapeControl()
        Me.ShapeControl66 = New MiveTro.MyShapeControl()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ShapeControl67 = New MiveTro.MyShapeControl()
        Me.ShapeControl68 = New MiveTro.MyShapeControl()
        Me.MyShapeControl47 = New MiveTro.MyShapeControl()
        Me.MyShapeControl48 = New MiveTro.MyShapeControl()
        Me.MyPanel27 = New MyControls.MyPanel()
        Me.MyShapeControl46 = New MiveTro.MyShapeControl()
        Me.MyShapeControl45 = New MiveTro.MyShapeControl()
        Me.MyShapeControl39 = New MiveTro.MyShapeControl()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.sbnVideo1Enable = New MiveTro.SetButton()
        Me.sbnAudio1Enable = New MiveTro.SetButton()
        Me.MyShapeControl44 = New MiveTro.MyShapeControl()
        Me.MyShapeControl43 = New MiveTro.MyShapeControl()
        Me.MyShapeControl42 = New MiveTro.MyShapeControl()
        Me.MyShapeControl41 = New MiveTro.MyShapeControl()
        Me.MyShapeControl38 = New MiveTro.MyShapeControl()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.MyShapeControl37 = New MiveTro.MyShapeControl()
        Me.MyShapeControl34 = New MiveTro.MyShapeControl()
        Me.MyShapeControl33 = New MiveTro.MyShapeControl()
        Me.MyPanel24 = New MyControls.MyPanel()
        Me.rdbAudioTestEnc1 = New System.Windows.Forms.RadioButton()
        Me.rdbAes3Enc1 = New System.Windows.Forms.RadioButton()
        Me.rdbAnalog2Enc1 = New System.Windows.Forms.RadioButton()
        Me.rdbAnalog1Enc1 = New System.Windows.Forms.RadioButton()
        Me.rdbSdiEnc1 = New System.Windows.Forms.RadioButton()
        Me.MyPanel28 = New MyControls.MyPanel()
        Me.rdbVideoTestHdEnc1 = New System.Windows.Forms.RadioButton()
        Me.rdbVideoTestSdEnc1 = New System.Windows.Forms.RadioButton()
        Me.rdbSfp4Enc1 = New System.Windows.Forms.RadioButton()
        Me.rdbSfp3Enc1 = New System.Windows.Forms.RadioButton()
        Me.MyShapeControl11 = New MiveTro.MyShapeControl()
        Me.MyShapeControl10 = New MiveTro.MyShapeControl()
        Me.MyShapeControl9 = New MiveTro.MyShapeControl()
        Me.MyShapeControl8 = New MiveTro.MyShapeControl()
        Me.MyShapeControl7 = New MiveTro.MyShapeControl()
        Me.MyShapeControl5 = New MiveTro.MyShapeControl()
        Me.MyShapeControl4 = New MiveTro.MyShapeControl()
        Me.pnlRouter = New MyControls.MyPanel()
        Me.MpxMainInPort = New MiveTro.InputPort()
        Me.Enc2OutPort = New MiveTro.OutputPort()
        Me.Enc1OutPort = New MiveTro.OutputPort()
        Me.trPanel = New System.Windows.Forms.Label()
        Me.MuxOutPort = New MiveTro.OutputPort()
        Me.IntOutPort = New MiveTro.InputPort()
        Me.Sfp2OutPort = New MiveTro.InputPort()
        Me.Sfp1OutPort = New MiveTro.InputPort()
        Me.Int2InPort = New MiveTro.OutputPort()
        Me.Int1InPort = New MiveTro.OutputPort()
        Me.Sfp2InPort = New MiveTro.OutputPort()
        Me.Sfp1InPort = New MiveTro.OutputPort()
        Me.MyShapeControl6 = New MiveTro.MyShapeControl()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.MyPanel30 = New MyControls.MyPanel()
        Me.ShapeControl134 = New MiveTro.MyShapeControl()
        Me.ShapeControl122 = New MiveTro.MyShapeControl()
        Me.ShapeControl104 = New MiveTro.MyShapeControl()
        Me.ShapeControl64 = New MiveTro.MyShapeControl()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ShapeControl65 = New MiveTro.MyShapeControl()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.MyPanel21 = New MyControls.MyPanel()
        Me.MyPanel22 = New MyControls.MyPanel()
        Me.MyPanel19 = New MyControls.MyPanel()
        Me.MyPanel20 = New MyControls.MyPanel()
        Me.MyPanel11 = New MyControls.MyPanel()
        Me.ShapeControl59 = New MiveTro.MyShapeControl()
        Me.ShapeControl58 = New MiveTro.MyShapeControl()
        Me.MyPanel17 = New MyControls.MyPanel()
        Me.pnlMUX = New MyControls.MyPanel()
        Me.ShapeControl40 = New MiveTro.MyShapeControl()
        Me.ShapeControl36 = New MiveTro.MyShapeControl()
        Me.ShapeControl37 = New MiveTro.MyShapeControl()
        Me.ShapeControl38 = New MiveTro.MyShapeControl()
        Me.MyPanel16 = New MyControls.MyPanel()
        Me.ShapeControl45 = New MiveTro.MyShapeControl()
        Me.ShapeControl46 = New MiveTro.MyShapeControl()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ShapeControl47 = New MiveTro.MyShapeControl()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ShapeControl24 = New MiveTro.MyShapeControl()
        Me.ShapeControl25 = New MiveTro.MyShapeControl()
        Me.ShapeControl26 = New MiveTro.MyShapeControl()
        Me.ShapeControl27 = New MiveTro.MyShapeControl()
        Me.ShapeControl28 = New MiveTro.MyShapeControl()
        Me.ShapeControl29 = New MiveTro.MyShapeControl()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ShapeControl30 = New MiveTro.MyShapeControl()
        Me.ShapeControl31 = New MiveTro.MyShapeControl()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ShapeControl32 = New MiveTro.MyShapeControl()
        Me.ShapeControl33 = New MiveTro.MyShapeControl()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ShapeControl34 = New MiveTro.MyShapeControl()
        Me.ShapeControl35 = New MiveTro.MyShapeControl()
        Me.lblSdi1 = New System.Windows.Forms.Label()
        Me.MyPanel3 = New MyControls.MyPanel()
        Me.MyPanel4 = New MyControls.MyPanel()
        Me.MyPanel2 = New MyControls.MyPanel()
        Me.MyPanel18 = New MyControls.MyPanel()
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.lblBoardTemp = New System.Windows.Forms.Label()
        Me.StateLabel1 = New MiveTro.StateLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblHW = New MiveTro.StateLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblFpgaV6 = New MiveTro.StateLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblRamDisk = New MiveTro.StateLabel()
        Me.lblDSP = New MiveTro.StateLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFpgaS6 = New MiveTro.StateLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlEncoder = New MyControls.MyPanel()
        Me.sbnMuteEnc1 = New MiveTro.SetButton()
        Me.vbrAudio1LevR = New MyControls.ValueBar()
        Me.vbrAudio1LevL = New MyControls.ValueBar()
        Me.MyPanel5 = New MyControls.MyPanel()
        Me.pnlSdi1 = New System.Windows.Forms.Panel()
        Me.lblAudioEncoderSDI1 = New System.Windows.Forms.Label()
        Me.spcSdiDivider1 = New MiveTro.MyShapeControl()
        Me.lblGroup1 = New System.Windows.Forms.Label()
        Me.slblAudio1Grp = New MiveTro.StateLabel()
        Me.slblAudioR = New MiveTro.StateLabel()
        Me.slblAudioL = New MiveTro.StateLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.slblAudioState = New MiveTro.StateLabel()
        Me.sbnAudioEncoder1 = New MiveTro.SetButton()
        Me.slblAudioBR = New MiveTro.StateLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.slblAudioPid = New MiveTro.StateLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pnlSFN = New MyControls.MyPanel()
        Me.sbnVideoEncoder1 = New MiveTro.SetButton()
        Me.slblVideoBR = New MiveTro.StateLabel()
        Me.lblT2MIMode = New System.Windows.Forms.Label()
        Me.slblVideoPid = New MiveTro.StateLabel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.slblVideoState = New MiveTro.StateLabel()
        Me.lblPcrPid = New MiveTro.StateLabel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.MyPanel6 = New MyControls.MyPanel()
        Me.sbnScaler1 = New MiveTro.SetButton()
        Me.slblScalerState = New MiveTro.StateLabel()
        Me.ShapeControl3 = New MiveTro.MyShapeControl()
        Me.ShapeControl4 = New MiveTro.MyShapeControl()
        Me.lblLeftLevel1 = New System.Windows.Forms.Label()
        Me.lblRightLevel1 = New System.Windows.Forms.Label()
        Me.ShapeControl11 = New MiveTro.MyShapeControl()
        Me.pnlEncoder2 = New System.Windows.Forms.Panel()
        Me.ShapeControl61 = New MiveTro.MyShapeControl()
        Me.MyShapeControl16 = New MiveTro.MyShapeControl()
        Me.MyPanel12 = New MyControls.MyPanel()
        Me.rdbAudioTestEnc2 = New System.Windows.Forms.RadioButton()
        Me.rdbAes3Enc2 = New System.Windows.Forms.RadioButton()
        Me.rdbAnalog2Enc2 = New System.Windows.Forms.RadioButton()
        Me.rdbAnalog1Enc2 = New System.Windows.Forms.RadioButton()
        Me.rdbSdiEnc2 = New System.Windows.Forms.RadioButton()
        Me.MyPanel15 = New MyControls.MyPanel()
        Me.rdbVideoTestHdEnc2 = New System.Windows.Forms.RadioButton()
        Me.rdbVideoTestSdEnc2 = New System.Windows.Forms.RadioButton()
        Me.rdbSfp4Enc2 = New System.Windows.Forms.RadioButton()
        Me.rdbSfp3Enc2 = New System.Windows.Forms.RadioButton()
        Me.MyPanel25 = New MyControls.MyPanel()
        Me.MyShapeControl1 = New MiveTro.MyShapeControl()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.MyShapeControl17 = New MiveTro.MyShapeControl()
        Me.MyShapeControl3 = New MiveTro.MyShapeControl()
        Me.MyShapeControl18 = New MiveTro.MyShapeControl()
        Me.sbnVideo2Enable = New MiveTro.SetButton()
        Me.ShapeControl62 = New MiveTro.MyShapeControl()
        Me.sbnAudio2Enable = New MiveTro.SetButton()
        Me.MyShapeControl19 = New MiveTro.MyShapeControl()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.MyPanel26 = New MyControls.MyPanel()
        Me.MyShapeControl20 = New MiveTro.MyShapeControl()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.MyShapeControl40 = New MiveTro.MyShapeControl()
        Me.MyShapeControl22 = New MiveTro.MyShapeControl()
        Me.MyShapeControl23 = New MiveTro.MyShapeControl()
        Me.MyShapeControl49 = New MiveTro.MyShapeControl()
        Me.MyShapeControl35 = New MiveTro.MyShapeControl()
        Me.MyShapeControl24 = New MiveTro.MyShapeControl()
        Me.MyShapeControl36 = New MiveTro.MyShapeControl()
        Me.MyShapeControl25 = New MiveTro.MyShapeControl()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.MyShapeControl26 = New MiveTro.MyShapeControl()
        Me.MyShapeControl50 = New MiveTro.MyShapeControl()
        Me.MyShapeControl27 = New MiveTro.MyShapeControl()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.MyPanel7 = New MyControls.MyPanel()
        Me.MyShapeControl52 = New MiveTro.MyShapeControl()
        Me.MyShapeControl51 = New MiveTro.MyShapeControl()
        Me.vbrAudio2LevR = New MyControls.ValueBar()
        Me.vbrAudio2LevL = New MyControls.ValueBar()
        Me.sbnMuteEnc2 = New MiveTro.SetButton()
        Me.MyShapeControl32 = New MiveTro.MyShapeControl()
        Me.MyPanel8 = New MyControls.MyPanel()
        Me.pnlSdi2 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.MyShapeControl2 = New MiveTro.MyShapeControl()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.slblAudio2Grp = New MiveTro.StateLabel()
        Me.StateLabel5 = New MiveTro.StateLabel()
        Me.StateLabel6 = New MiveTro.StateLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.StateLabel2 = New MiveTro.StateLabel()
        Me.sbnAudioEncoder2 = New MiveTro.SetButton()
        Me.StateLabel3 = New MiveTro.StateLabel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.StateLabel4 = New MiveTro.StateLabel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.MyPanel9 = New MyControls.MyPanel()
        Me.sbnVideoencoder2 = New MiveTro.SetButton()
        Me.StateLabel7 = New MiveTro.StateLabel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.StateLabel8 = New MiveTro.StateLabel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.StateLabel9 = New MiveTro.StateLabel()
        Me.StateLabel10 = New MiveTro.StateLabel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.MyPanel10 = New MyControls.MyPanel()
        Me.sbnScaler2 = New MiveTro.SetButton()
        Me.StateLabel11 = New MiveTro.StateLabel()
        Me.MyShapeControl12 = New MiveTro.MyShapeControl()
        Me.MyShapeControl13 = New MiveTro.MyShapeControl()
        Me.lblLeftLevel2 = New System.Windows.Forms.Label()
        Me.lblRightLevel2 = New System.Windows.Forms.Label()
        Me.MyShapeControl14 = New MiveTro.MyShapeControl()
        Me.MyShapeControl28 = New MiveTro.MyShapeControl()
        Me.MyShapeControl29 = New MiveTro.MyShapeControl()
        Me.MyPanel29 = New MyControls.MyPanel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.MyShapeControl30 = New MiveTro.MyShapeControl()
        Me.MyShapeControl21 = New MiveTro.MyShapeControl()
        Me.MyShapeControl31 = New MiveTro.MyShapeControl()
        Me.lblSdi2 = New System.Windows.Forms.Label()
        Me.MyPanel31 = New MyControls.MyPanel()
        Me.MyShapeControl15 = New MiveTro.MyShapeControl()
        Me.ShapeControl136 = New MiveTro.MyShapeControl()
        Me.MyPanel14 = New MyControls.MyPanel()
        Me.ShapeControl135 = New MiveTro.MyShapeControl()
        Me.ShapeControl72 = New MiveTro.MyShapeControl()
        Me.ShapeControl12 = New MiveTro.MyShapeControl()
        Me.MyPanel13 = New MyControls.MyPanel()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.tmrPaintConnections = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCancelDoingSet = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MyPanel24.SuspendLayout()
        Me.MyPanel28.SuspendLayout()
        Me.pnlRouter.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.pnlEncoder.SuspendLayout()
        Me.MyPanel5.SuspendLayout()
        Me.pnlSdi1.SuspendLayout()
        Me.pnlSFN.SuspendLayout()
        Me.MyPanel6.SuspendLayout()
        Me.pnlEncoder2.SuspendLayout()
        Me.MyPanel12.SuspendLayout()
        Me.MyPanel15.SuspendLayout()
        Me.MyPanel7.SuspendLayout()
        Me.MyPanel8.SuspendLayout()
        Me.pnlSdi2.SuspendLayout()
        Me.MyPanel9.SuspendLayout()
        Me.MyPanel10.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyPanel23
        '
        Me.MyPanel23.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel23.BlendFactor = 1.0!
        Me.MyPanel23.BlendPosition = 0.5!
        Me.MyPanel23.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel23.Curvature = 8
        Me.MyPanel23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel23.Location = New System.Drawing.Point(824, 141)
        Me.MyPanel23.Name = "MyPanel23"
        Me.MyPanel23.PreventMouseWheelScroll = False
        Me.MyPanel23.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel23.TabIndex = 571
        Me.MyPanel23.Text = "INT"
        Me.MyPanel23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel23.TextMarginHorizontal = -2
        Me.MyPanel23.TextMarginVertical = 0
        '
        'ShapeControl101
        '
        Me.ShapeControl101.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl101.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl101.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl101.BorderWidth = 3
        Me.ShapeControl101.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl101.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl101.Location = New System.Drawing.Point(552, 208)
        Me.ShapeControl101.Name = "ShapeControl101"
        Me.ShapeControl101.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.ShapeControl101.Size = New System.Drawing.Size(102, 1)
        Me.ShapeControl101.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl101.TabIndex = 569
        Me.ShapeControl101.UseGradient = False
        '
        'ShapeControl100
        '
        Me.ShapeControl100.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ShapeControl100.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl100.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl100.BorderWidth = 3
        Me.ShapeControl100.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl100.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl100.Location = New System.Drawing.Point(466, 352)
        Me.ShapeControl100.Name = "ShapeControl100"
        Me.ShapeControl100.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.ShapeControl100.Size = New System.Drawing.Size(155, 1)
        Me.ShapeControl100.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl100.TabIndex = 568
        Me.ShapeControl100.UseGradient = False
        '
        'ShapeControl99
        '
        Me.ShapeControl99.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ShapeControl99.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl99.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl99.BorderWidth = 3
        Me.ShapeControl99.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl99.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl99.Location = New System.Drawing.Point(29, 153)
        Me.ShapeControl99.Name = "ShapeControl99"
        Me.ShapeControl99.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.ShapeControl99.Size = New System.Drawing.Size(1, 115)
        Me.ShapeControl99.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl99.TabIndex = 567
        Me.ShapeControl99.UseGradient = False
        '
        'ShapeControl98
        '
        Me.ShapeControl98.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ShapeControl98.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl98.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl98.BorderWidth = 3
        Me.ShapeControl98.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl98.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl98.Location = New System.Drawing.Point(16, 153)
        Me.ShapeControl98.Name = "ShapeControl98"
        Me.ShapeControl98.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.ShapeControl98.Size = New System.Drawing.Size(1, 134)
        Me.ShapeControl98.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl98.TabIndex = 566
        Me.ShapeControl98.UseGradient = False
        '
        'ShapeControl82
        '
        Me.ShapeControl82.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl82.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl82.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl82.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl82.BorderWidth = 4
        Me.ShapeControl82.CenterColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl82.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl82.Location = New System.Drawing.Point(591, 98)
        Me.ShapeControl82.Name = "ShapeControl82"
        Me.ShapeControl82.Shape = MiveTro.MyShapeControl.ShapeType.Bracket
        Me.ShapeControl82.Size = New System.Drawing.Size(7, 62)
        Me.ShapeControl82.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl82.TabIndex = 539
        Me.ShapeControl82.UseGradient = False
        '
        'ShapeControl81
        '
        Me.ShapeControl81.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl81.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl81.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl81.BorderWidth = 3
        Me.ShapeControl81.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl81.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl81.Location = New System.Drawing.Point(93, 67)
        Me.ShapeControl81.Name = "ShapeControl81"
        Me.ShapeControl81.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.ShapeControl81.Size = New System.Drawing.Size(479, 4)
        Me.ShapeControl81.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl81.TabIndex = 538
        Me.ShapeControl81.UseGradient = False
        '
        'ShapeControl80
        '
        Me.ShapeControl80.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl80.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl80.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl80.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl80.BorderWidth = 4
        Me.ShapeControl80.CenterColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl80.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl80.Location = New System.Drawing.Point(86, 41)
        Me.ShapeControl80.Name = "ShapeControl80"
        Me.ShapeControl80.Shape = MiveTro.MyShapeControl.ShapeType.Bracket_Rotate_90
        Me.ShapeControl80.Size = New System.Drawing.Size(7, 57)
        Me.ShapeControl80.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl80.TabIndex = 537
        Me.ShapeControl80.UseGradient = False
        '
        'ShapeControl79
        '
        Me.ShapeControl79.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl79.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl79.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl79.BorderWidth = 3
        Me.ShapeControl79.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl79.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl79.Location = New System.Drawing.Point(76, 97)
        Me.ShapeControl79.Name = "ShapeControl79"
        Me.ShapeControl79.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.ShapeControl79.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl79.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl79.TabIndex = 536
        Me.ShapeControl79.UseGradient = False
        '
        'ShapeControl78
        '
        Me.ShapeControl78.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl78.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl78.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl78.BorderWidth = 3
        Me.ShapeControl78.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl78.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl78.Location = New System.Drawing.Point(76, 79)
        Me.ShapeControl78.Name = "ShapeControl78"
        Me.ShapeControl78.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.ShapeControl78.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl78.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl78.TabIndex = 535
        Me.ShapeControl78.UseGradient = False
        '
        'ShapeControl77
        '
        Me.ShapeControl77.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl77.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl77.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl77.BorderWidth = 3
        Me.ShapeControl77.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl77.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl77.Location = New System.Drawing.Point(76, 57)
        Me.ShapeControl77.Name = "ShapeControl77"
        Me.ShapeControl77.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.ShapeControl77.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl77.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl77.TabIndex = 534
        Me.ShapeControl77.UseGradient = False
        '
        'ShapeControl76
        '
        Me.ShapeControl76.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl76.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl76.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl76.BorderWidth = 3
        Me.ShapeControl76.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl76.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl76.Location = New System.Drawing.Point(76, 42)
        Me.ShapeControl76.Name = "ShapeControl76"
        Me.ShapeControl76.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.ShapeControl76.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl76.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl76.TabIndex = 533
        Me.ShapeControl76.UseGradient = False
        '
        'ShapeControl56
        '
        Me.ShapeControl56.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl56.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl56.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl56.BorderWidth = 4
        Me.ShapeControl56.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl56.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl56.Location = New System.Drawing.Point(654, 155)
        Me.ShapeControl56.Name = "ShapeControl56"
        Me.ShapeControl56.Shape = MiveTro.MyShapeControl.ShapeType.Ellipse
        Me.ShapeControl56.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl56.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl56.TabIndex = 518
        Me.ShapeControl56.UseGradient = False
        '
        'ShapeControl57
        '
        Me.ShapeControl57.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl57.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl57.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl57.BorderWidth = 3
        Me.ShapeControl57.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl57.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl57.Location = New System.Drawing.Point(598, 159)
        Me.ShapeControl57.Name = "ShapeControl57"
        Me.ShapeControl57.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.ShapeControl57.Size = New System.Drawing.Size(56, 1)
        Me.ShapeControl57.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl57.TabIndex = 517
        Me.ShapeControl57.UseGradient = False
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(600, 146)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 13)
        Me.Label14.TabIndex = 516
        Me.Label14.Text = "INT 2 In"
        '
        'ShapeControl63
        '
        Me.ShapeControl63.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl63.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl63.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl63.BorderWidth = 4
        Me.ShapeControl63.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl63.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl63.Location = New System.Drawing.Point(654, 135)
        Me.ShapeControl63.Name = "ShapeControl63"
        Me.ShapeControl63.Shape = MiveTro.MyShapeControl.ShapeType.Ellipse
        Me.ShapeControl63.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl63.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl63.TabIndex = 515
        Me.ShapeControl63.UseGradient = False
        '
        'ShapeControl66
        '
        Me.ShapeControl66.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl66.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl66.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl66.BorderWidth = 3
        Me.ShapeControl66.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl66.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl66.Location = New System.Drawing.Point(598, 119)
        Me.ShapeControl66.Name = "ShapeControl66"
        Me.ShapeControl66.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.ShapeControl66.Size = New System.Drawing.Size(56, 1)
        Me.ShapeControl66.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl66.TabIndex = 511
        Me.ShapeControl66.UseGradient = False
        '
        'Label40
        '
        Me.Label40.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(600, 106)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(48, 13)
        Me.Label40.TabIndex = 510
        Me.Label40.Text = "SFP 2 In"
        '
        'ShapeControl67
        '
        Me.ShapeControl67.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl67.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl67.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl67.BorderWidth = 4
        Me.ShapeControl67.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl67.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl67.Location = New System.Drawing.Point(654, 95)
        Me.ShapeControl67.Name = "ShapeControl67"
        Me.ShapeControl67.Shape = MiveTro.MyShapeControl.ShapeType.Ellipse
        Me.ShapeControl67.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl67.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl67.TabIndex = 509
        Me.ShapeControl67.UseGradient = False
        '
        'ShapeControl68
        '
        Me.ShapeControl68.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl68.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl68.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl68.BorderWidth = 3
        Me.ShapeControl68.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl68.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl68.Location = New System.Drawing.Point(598, 99)
        Me.ShapeControl68.Name = "ShapeControl68"
        Me.ShapeControl68.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.ShapeControl68.Size = New System.Drawing.Size(56, 1)
        Me.ShapeControl68.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl68.TabIndex = 508
        Me.ShapeControl68.UseGradient = False
        '
        'MyShapeControl47
        '
        Me.MyShapeControl47.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl47.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl47.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl47.BorderWidth = 4
        Me.MyShapeControl47.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl47.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl47.Location = New System.Drawing.Point(198, 179)
        Me.MyShapeControl47.Name = "MyShapeControl47"
        Me.MyShapeControl47.Shape = MiveTro.MyShapeControl.ShapeType.Ellipse
        Me.MyShapeControl47.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl47.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl47.TabIndex = 800
        Me.MyShapeControl47.UseGradient = False
        '
        'MyShapeControl48
        '
        Me.MyShapeControl48.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl48.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl48.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl48.BorderWidth = 3
        Me.MyShapeControl48.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl48.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl48.Location = New System.Drawing.Point(184, 183)
        Me.MyShapeControl48.Name = "MyShapeControl48"
        Me.MyShapeControl48.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.MyShapeControl48.Size = New System.Drawing.Size(15, 1)
        Me.MyShapeControl48.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl48.TabIndex = 799
        Me.MyShapeControl48.UseGradient = False
        '
        'MyPanel27
        '
        Me.MyPanel27.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel27.BackColor = System.Drawing.Color.Aquamarine
        Me.MyPanel27.BlendFactor = 1.0!
        Me.MyPanel27.BlendPosition = 0.5!
        Me.MyPanel27.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel27.Curvature = 4
        Me.MyPanel27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel27.Location = New System.Drawing.Point(133, 175)
        Me.MyPanel27.Name = "MyPanel27"
        Me.MyPanel27.PreventMouseWheelScroll = False
        Me.MyPanel27.Size = New System.Drawing.Size(51, 17)
        Me.MyPanel27.TabIndex = 798
        Me.MyPanel27.Text = "Test HD"
        Me.MyPanel27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel27.TextMarginHorizontal = -1
        Me.MyPanel27.TextMarginVertical = 0
        '
        'MyShapeControl46
        '
        Me.MyShapeControl46.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl46.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl46.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl46.BorderWidth = 3
        Me.MyShapeControl46.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl46.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl46.Location = New System.Drawing.Point(810, 367)
        Me.MyShapeControl46.Name = "MyShapeControl46"
        Me.MyShapeControl46.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.MyShapeControl46.Size = New System.Drawing.Size(47, 1)
        Me.MyShapeControl46.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl46.TabIndex = 797
        Me.MyShapeControl46.UseGradient = False
        Me.MyShapeControl46.Visible = False
        '
        'MyShapeControl45
        '
        Me.MyShapeControl45.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl45.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl45.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl45.BorderWidth = 3
        Me.MyShapeControl45.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl45.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl45.Location = New System.Drawing.Point(857, 270)
        Me.MyShapeControl45.Name = "MyShapeControl45"
        Me.MyShapeControl45.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.MyShapeControl45.Size = New System.Drawing.Size(1, 98)
        Me.MyShapeControl45.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl45.TabIndex = 796
        Me.MyShapeControl45.UseGradient = False
        Me.MyShapeControl45.Visible = False
        '
        'MyShapeControl39
        '
        Me.MyShapeControl39.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl39.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl39.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl39.BorderWidth = 3
        Me.MyShapeControl39.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl39.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl39.Location = New System.Drawing.Point(802, 270)
        Me.MyShapeControl39.Name = "MyShapeControl39"
        Me.MyShapeControl39.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.MyShapeControl39.Size = New System.Drawing.Size(55, 1)
        Me.MyShapeControl39.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl39.TabIndex = 795
        Me.MyShapeControl39.UseGradient = False
        Me.MyShapeControl39.Visible = False
        '
        'Label45
        '
        Me.Label45.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(766, 429)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(35, 13)
        Me.Label45.TabIndex = 794
        Me.Label45.Text = "Enc 1"
        '
        'sbnVideo1Enable
        '
        Me.sbnVideo1Enable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbnVideo1Enable.Image = My.Resources.Resources.video
        Me.sbnVideo1Enable.ImageSize = New System.Drawing.Size(16, 13)
        Me.sbnVideo1Enable.Location = New System.Drawing.Point(762, 444)
        Me.sbnVideo1Enable.Name = "sbnVideo1Enable"
        Me.sbnVideo1Enable.Size = New System.Drawing.Size(19, 17)
        Me.sbnVideo1Enable.TabIndex = 792
        Me.sbnVideo1Enable.Tag = "Enabled"
        Me.sbnVideo1Enable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbnVideo1Enable.TextMarginHorizontal = 0
        Me.sbnVideo1Enable.TextMarginVertical = 0
        '
        'sbnAudio1Enable
        '
        Me.sbnAudio1Enable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbnAudio1Enable.Image = My.Resources.Resources.audio
        Me.sbnAudio1Enable.ImageSize = New System.Drawing.Size(16, 13)
        Me.sbnAudio1Enable.Location = New System.Drawing.Point(783, 444)
        Me.sbnAudio1Enable.Name = "sbnAudio1Enable"
        Me.sbnAudio1Enable.Size = New System.Drawing.Size(19, 17)
        Me.sbnAudio1Enable.TabIndex = 791
        Me.sbnAudio1Enable.Tag = "Enabled"
        Me.sbnAudio1Enable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbnAudio1Enable.TextMarginHorizontal = 0
        Me.sbnAudio1Enable.TextMarginVertical = 0
        '
        'MyShapeControl44
        '
        Me.MyShapeControl44.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl44.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl44.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl44.BorderWidth = 3
        Me.MyShapeControl44.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl44.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl44.Location = New System.Drawing.Point(601, 367)
        Me.MyShapeControl44.Name = "MyShapeControl44"
        Me.MyShapeControl44.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.MyShapeControl44.Size = New System.Drawing.Size(62, 1)
        Me.MyShapeControl44.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl44.TabIndex = 787
        Me.MyShapeControl44.UseGradient = False
        '
        'MyShapeControl43
        '
        Me.MyShapeControl43.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl43.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl43.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl43.BorderWidth = 3
        Me.MyShapeControl43.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl43.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl43.Location = New System.Drawing.Point(601, 270)
        Me.MyShapeControl43.Name = "MyShapeControl43"
        Me.MyShapeControl43.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.MyShapeControl43.Size = New System.Drawing.Size(1, 97)
        Me.MyShapeControl43.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl43.TabIndex = 786
        Me.MyShapeControl43.UseGradient = False
        '
        'MyShapeControl42
        '
        Me.MyShapeControl42.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl42.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl42.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl42.BorderWidth = 3
        Me.MyShapeControl42.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl42.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl42.Location = New System.Drawing.Point(758, 435)
        Me.MyShapeControl42.Name = "MyShapeControl42"
        Me.MyShapeControl42.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.MyShapeControl42.Size = New System.Drawing.Size(1, 48)
        Me.MyShapeControl42.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl42.TabIndex = 785
        Me.MyShapeControl42.UseGradient = False
        '
        'MyShapeControl41
        '
        Me.MyShapeControl41.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl41.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl41.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl41.BorderWidth = 3
        Me.MyShapeControl41.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl41.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl41.Location = New System.Drawing.Point(566, 483)
        Me.MyShapeControl41.Name = "MyShapeControl41"
        Me.MyShapeControl41.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.MyShapeControl41.Size = New System.Drawing.Size(193, 1)
        Me.MyShapeControl41.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl41.TabIndex = 784
        Me.MyShapeControl41.UseGradient = False
        '
        'MyShapeControl38
        '
        Me.MyShapeControl38.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl38.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl38.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl38.BorderWidth = 3
        Me.MyShapeControl38.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl38.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl38.Location = New System.Drawing.Point(566, 471)
        Me.MyShapeControl38.Name = "MyShapeControl38"
        Me.MyShapeControl38.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.MyShapeControl38.Size = New System.Drawing.Size(1, 12)
        Me.MyShapeControl38.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl38.TabIndex = 781
        Me.MyShapeControl38.UseGradient = False
        '
        'Label44
        '
        Me.Label44.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(812, 354)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(42, 13)
        Me.Label44.TabIndex = 780
        Me.Label44.Text = "Main In"
        Me.Label44.Visible = False
        '
        'MyShapeControl37
        '
        Me.MyShapeControl37.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl37.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl37.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl37.BorderWidth = 4
        Me.MyShapeControl37.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl37.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl37.Location = New System.Drawing.Point(801, 363)
        Me.MyShapeControl37.Name = "MyShapeControl37"
        Me.MyShapeControl37.Shape = MiveTro.MyShapeControl.ShapeType.Triangle_Up
        Me.MyShapeControl37.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl37.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl37.TabIndex = 779
        Me.MyShapeControl37.UseGradient = False
        Me.MyShapeControl37.Visible = False
        '
        'MyShapeControl34
        '
        Me.MyShapeControl34.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl34.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl34.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl34.BorderWidth = 3
        Me.MyShapeControl34.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl34.Location = New System.Drawing.Point(570, 127)
        Me.MyShapeControl34.Name = "MyShapeControl34"
        Me.MyShapeControl34.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.MyShapeControl34.Size = New System.Drawing.Size(24, 4)
        Me.MyShapeControl34.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl34.TabIndex = 775
        Me.MyShapeControl34.UseGradient = False
        '
        'MyShapeControl33
        '
        Me.MyShapeControl33.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl33.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl33.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl33.BorderWidth = 3
        Me.MyShapeControl33.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl33.Location = New System.Drawing.Point(569, 68)
        Me.MyShapeControl33.Name = "MyShapeControl33"
        Me.MyShapeControl33.Shape = MiveTro.MyShapeControl.ShapeType.Rectangel
        Me.MyShapeControl33.Size = New System.Drawing.Size(4, 62)
        Me.MyShapeControl33.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl33.TabIndex = 774
        Me.MyShapeControl33.UseGradient = False
        '
        'MyPanel24
        '
        Me.MyPanel24.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel24.BackColor = System.Drawing.Color.LightYellow
        Me.MyPanel24.BlendFactor = 1.0!
        Me.MyPanel24.BlendPosition = 0.5!
        Me.MyPanel24.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel24.BorderWidth = 2.0!
        Me.MyPanel24.Controls.Add(Me.rdbAudioTestEnc1)
        Me.MyPanel24.Controls.Add(Me.rdbAes3Enc1)
        Me.MyPanel24.Controls.Add(Me.rdbAnalog2Enc1)
        Me.MyPanel24.Controls.Add(Me.rdbAnalog1Enc1)
        Me.MyPanel24.Controls.Add(Me.rdbSdiEnc1)
        Me.MyPanel24.Location = New System.Drawing.Point(208, 215)
        Me.MyPanel24.Name = "MyPanel24"
        Me.MyPanel24.PreventMouseWheelScroll = False
        Me.MyPanel24.Size = New System.Drawing.Size(26, 106)
        Me.MyPanel24.TabIndex = 721
        Me.MyPanel24.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel24.TextMarginHorizontal = 0
        Me.MyPanel24.TextMarginVertical = 0
        '
        'rdbAudioTestEnc1
        '
        Me.rdbAudioTestEnc1.AutoSize = True
        Me.rdbAudioTestEnc1.Location = New System.Drawing.Point(7, 86)
        Me.rdbAudioTestEnc1.Name = "rdbAudioTestEnc1"
        Me.rdbAudioTestEnc1.Size = New System.Drawing.Size(14, 13)
        Me.rdbAudioTestEnc1.TabIndex = 723
        Me.rdbAudioTestEnc1.UseVisualStyleBackColor = True
        '
        'rdbAes3Enc1
        '
        Me.rdbAes3Enc1.AutoSize = True
        Me.rdbAes3Enc1.Location = New System.Drawing.Point(7, 66)
        Me.rdbAes3Enc1.Name = "rdbAes3Enc1"
        Me.rdbAes3Enc1.Size = New System.Drawing.Size(14, 13)
        Me.rdbAes3Enc1.TabIndex = 722
        Me.rdbAes3Enc1.UseVisualStyleBackColor = True
        '
        'rdbAnalog2Enc1
        '
        Me.rdbAnalog2Enc1.AutoSize = True
        Me.rdbAnalog2Enc1.Location = New System.Drawing.Point(7, 46)
        Me.rdbAnalog2Enc1.Name = "rdbAnalog2Enc1"
        Me.rdbAnalog2Enc1.Size = New System.Drawing.Size(14, 13)
        Me.rdbAnalog2Enc1.TabIndex = 721
        Me.rdbAnalog2Enc1.UseVisualStyleBackColor = True
        '
        'rdbAnalog1Enc1
        '
        Me.rdbAnalog1Enc1.AutoSize = True
        Me.rdbAnalog1Enc1.Location = New System.Drawing.Point(7, 26)
        Me.rdbAnalog1Enc1.Name = "rdbAnalog1Enc1"
        Me.rdbAnalog1Enc1.Size = New System.Drawing.Size(14, 13)
        Me.rdbAnalog1Enc1.TabIndex = 720
        Me.rdbAnalog1Enc1.UseVisualStyleBackColor = True
        '
        'rdbSdiEnc1
        '
        Me.rdbSdiEnc1.AutoSize = True
        Me.rdbSdiEnc1.Location = New System.Drawing.Point(7, 6)
        Me.rdbSdiEnc1.Name = "rdbSdiEnc1"
        Me.rdbSdiEnc1.Size = New System.Drawing.Size(14, 13)
        Me.rdbSdiEnc1.TabIndex = 719
        Me.rdbSdiEnc1.UseVisualStyleBackColor = True
        '
        'MyPanel28
        '
        Me.MyPanel28.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel28.BackColor = System.Drawing.Color.LightYellow
        Me.MyPanel28.BlendFactor = 1.0!
        Me.MyPanel28.BlendPosition = 0.5!
        Me.MyPanel28.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel28.BorderWidth = 2.0!
        Me.MyPanel28.Controls.Add(Me.rdbVideoTestHdEnc1)
        Me.MyPanel28.Controls.Add(Me.rdbVideoTestSdEnc1)
        Me.MyPanel28.Controls.Add(Me.rdbSfp4Enc1)
        Me.MyPanel28.Controls.Add(Me.rdbSfp3Enc1)
        Me.MyPanel28.Location = New System.Drawing.Point(208, 110)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
