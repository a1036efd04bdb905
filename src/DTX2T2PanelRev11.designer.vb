Partial Class DTX2T2PanelRev11
    Inherits GraphicPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DTX2T2PanelRev11))
        Me._ShapeControl1 = New MyShapeControl()
        Me._ShapeControl12 = New MyShapeControl()
        Me.pnlSfnMode = New MyControls.MyPanel()
        Me.sbtSFN = New SetButton()
        Me.slblT2MIMode = New StateLabel()
        Me.lblT2MIMode = New System.Windows.Forms.Label()
        Me.StateLabel12 = New StateLabel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblDynDly = New StateLabel()
        Me._ShapeControl2 = New MyShapeControl()
        Me._ShapeControl11 = New MyShapeControl()
        Me.pnlModIn = New MyControls.MyPanel()
        Me.lblMpaIn6 = New System.Windows.Forms.Label()
        Me.lblAswIn2 = New StateLabel()
        Me.lblMpaIn5 = New System.Windows.Forms.Label()
        Me.lblAswIn1 = New StateLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblSfpTx2State = New StateLabel()
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.lblBoardTemp = New System.Windows.Forms.Label()
        Me.lblRamDisk = New System.Windows.Forms.Label()
        Me.lblDSP = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFPGA = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCPLD = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblModulatorState = New StateLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlSFN = New MyControls.MyPanel()
        Me.tmrPaintConnections = New System.Windows.Forms.Timer(Me.components)
        Me.pnlBaseL1Pre = New MyControls.MyPanel()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.StateLabel45 = New StateLabel()
        Me.MyShapeControl7 = New MyShapeControl()
        Me.MyShapeControl6 = New MyShapeControl()
        Me.Label71 = New System.Windows.Forms.Label()
        Me._ShapeControl7 = New MyShapeControl()
        Me.MyShapeControl5 = New MyShapeControl()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.MyShapeControl4 = New MyShapeControl()
        Me.MyPanel4 = New MyControls.MyPanel()
        Me.StateLabel46 = New StateLabel()
        Me.StateLabel47 = New StateLabel()
        Me.StateLabel48 = New StateLabel()
        Me.StateLabel49 = New StateLabel()
        Me.StateLabel50 = New StateLabel()
        Me.StateLabel51 = New StateLabel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.StateLabel52 = New StateLabel()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.StateLabel53 = New StateLabel()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.StateLabel54 = New StateLabel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.StateLabel55 = New StateLabel()
        Me.StateLabel56 = New StateLabel()
        Me.StateLabel57 = New StateLabel()
        Me.StateLabel58 = New StateLabel()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.cmbBasePlpId = New MyComboBox()
        Me.sbtBaseProfile = New SetButton()
        Me.StateLabel59 = New StateLabel()
        Me.slblMisoGroup = New StateLabel()
        Me.StateLabel60 = New StateLabel()
        Me.lblMisoGroup = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.StateLabel8 = New StateLabel()
        Me.StateLabel9 = New StateLabel()
        Me.StateLabel11 = New StateLabel()
        Me.StateLabel4 = New StateLabel()
        Me.StateLabel5 = New StateLabel()
        Me.StateLabel6 = New StateLabel()
        Me.StateLabel7 = New StateLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblEmergency = New StateLabel()
        Me.StateLabel1 = New StateLabel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.StateLabel2 = New StateLabel()
        Me.lblInt1StateRx = New StateLabel()
        Me.lblSfpRx2State = New StateLabel()
        Me.lblSfpRx1State = New StateLabel()
        Me._ShapeControl59 = New MyShapeControl()
        Me.Sfp1InputPortInterface = New InputPortInterface()
        Me.Sfp2InputPortInterface = New InputPortInterface()
        Me.OutputPort1 = New OutputPort()
        Me.AswIn1Port = New InputPort()
        Me.IntTx2Port = New InputPort()
        Me.IntTx1Port = New InputPort()
        Me.IntRx2Port = New OutputPort()
        Me.Int2InputPortInterface = New InputPortInterface()
        Me.Sfp1OutputPortInterface = New OutputPortInterface()
        Me.IntRx1Port = New OutputPort()
        Me.SfpTx2Port = New InputPort()
        Me.SfpRx2Port = New OutputPort()
        Me.SfpTx1Port = New InputPort()
        Me.SfpRx1Port = New OutputPort()
        Me.trPanel = New System.Windows.Forms.Label()
        Me.Int1InputPortInterface = New InputPortInterface()
        Me.Sfp2OutputPortInterface = New OutputPortInterface()
        Me.Int1OutputPortInterface = New OutputPortInterface()
        Me.Int2OutputPortInterface = New OutputPortInterface()
        Me._ShapeControl40 = New MyShapeControl()
        Me.AswIn2Port = New InputPort()
        Me.lblInt2StateTx = New StateLabel()
        Me.lblInt1StateTx = New StateLabel()
        Me.lblSfpTx1State = New StateLabel()
        Me.pnlRouter = New MyControls.MyPanel()
        Me.lblInt2StateRx = New StateLabel()
        Me.pnlPrecorrector = New MyControls.MyPanel()
        Me.sbtPrecorrector = New SetButton()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.StateLabel21 = New StateLabel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.StateLabel22 = New StateLabel()
        Me._ShapeControl36 = New MyShapeControl()
        Me._ShapeControl33 = New MyShapeControl()
        Me._ShapeControl34 = New MyShapeControl()
        Me._ShapeControl9 = New MyShapeControl()
        Me._ShapeControl10 = New MyShapeControl()
        Me.StateLabel18 = New StateLabel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.StateLabel19 = New StateLabel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.MyPanel9 = New MyControls.MyPanel()
        Me.MyPanel2 = New MyControls.MyPanel()
        Me.sbtModIn = New SetButton()
        Me.MyPanel16 = New MyControls.MyPanel()
        Me._ShapeControl5 = New MyShapeControl()
        Me._ShapeControl42 = New MyShapeControl()
        Me._ShapeControl41 = New MyShapeControl()
        Me._ShapeControl39 = New MyShapeControl()
        Me.pnlGPS = New MyControls.MyPanel()
        Me.sbtGPS = New SetButton()
        Me.StateLabel24 = New StateLabel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.StateLabel25 = New StateLabel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.StateLabel26 = New StateLabel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.StateLabel20 = New StateLabel()
        Me._ShapeControl6 = New MyShapeControl()
        Me.MyShapeControl2 = New MyShapeControl()
        Me.MyShapeControl3 = New MyShapeControl()
        Me._ShapeControl35 = New MyShapeControl()
        Me.pnlPort = New MyControls.MyPanel()
        Me._ShapeControl28 = New MyShapeControl()
        Me.pnlRfPart = New MyControls.MyPanel()
        Me.sbtRfPart = New SetButton()
        Me._ShapeControl19 = New MyShapeControl()
        Me._ShapeControl17 = New MyShapeControl()
        Me._ShapeControl18 = New MyShapeControl()
        Me._ShapeControl16 = New MyShapeControl()
        Me._ShapeControl15 = New MyShapeControl()
        Me.pnlModulator = New MyControls.MyPanel()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.StateLabel62 = New StateLabel()
        Me.pnlLiteProfile = New MyControls.MyPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.StateLabel3 = New StateLabel()
        Me.MyShapeControl1 = New MyShapeControl()
        Me.MyShapeControl8 = New MyShapeControl()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.MyShapeControl9 = New MyShapeControl()
        Me.MyShapeControl10 = New MyShapeControl()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.MyShapeControl11 = New MyShapeControl()
        Me.MyPanel5 = New MyControls.MyPanel()
        Me.StateLabel10 = New StateLabel()
        Me.StateLabel13 = New StateLabel()
        Me.StateLabel14 = New StateLabel()
        Me.StateLabel15 = New StateLabel()
        Me.StateLabel16 = New StateLabel()
        Me.StateLabel17 = New StateLabel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.StateLabel23 = New StateLabel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.StateLabel27 = New StateLabel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.StateLabel28 = New StateLabel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.StateLabel29 = New StateLabel()
        Me.StateLabel30 = New StateLabel()
        Me.StateLabel31 = New StateLabel()
        Me.StateLabel32 = New StateLabel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.cmbLitePlpId = New MyComboBox()
        Me.StateLabel33 = New StateLabel()
        Me.StateLabel34 = New StateLabel()
        Me.StateLabel35 = New StateLabel()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.StateLabel36 = New StateLabel()
        Me.StateLabel37 = New StateLabel()
        Me.StateLabel38 = New StateLabel()
        Me.StateLabel39 = New StateLabel()
        Me.StateLabel40 = New StateLabel()
        Me.StateLabel41 = New StateLabel()
        Me.StateLabel42 = New StateLabel()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.StateLabel43 = New StateLabel()
        Me.StateLabel44 = New StateLabel()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.StateLabel61 = New StateLabel()
        Me.sbtModulator = New SetButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlModIn.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.pnlSFN.SuspendLayout()
        Me.pnlBaseL1Pre.SuspendLayout()
        Me.MyPanel4.SuspendLayout()
        Me.pnlRouter.SuspendLayout()
        Me.pnlPrecorrector.SuspendLayout()
        Me.pnlGPS.SuspendLayout()
        Me.pnlRfPart.SuspendLayout()
        Me.pnlModulator.SuspendLayout()
        Me.pnlLiteProfile.SuspendLayout()
        Me.MyPanel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_ShapeControl1
        '
        Me._ShapeControl1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl1.BorderWidth = 4
        Me._ShapeControl1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl1.Location = New System.Drawing.Point(593, 163)
        Me._ShapeControl1.Name = "_ShapeControl1"
        Me._ShapeControl1.Shape = MyControls.ShapeControl.ShapeType.Diamond
        Me._ShapeControl1.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl1.TabIndex = 292
        Me._ShapeControl1.UseGradient = False
        '
        '_ShapeControl12
        '
        Me._ShapeControl12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl12.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl12.BorderWidth = 4
        Me._ShapeControl12.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl12.Location = New System.Drawing.Point(593, 146)
        Me._ShapeControl12.Name = "_ShapeControl12"
        Me._ShapeControl12.Shape = MyControls.ShapeControl.ShapeType.Diamond
        Me._ShapeControl12.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl12.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl12.TabIndex = 290
        Me._ShapeControl12.UseGradient = False
        '
        'pnlSfnMode
        '
        Me.pnlSfnMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSfnMode.BackColor = System.Drawing.Color.Yellow
        Me.pnlSfnMode.BackColor2 = System.Drawing.Color.YellowGreen
        Me.pnlSfnMode.BlendFactor = 1.0!
        Me.pnlSfnMode.BlendPosition = 0.5!
        Me.pnlSfnMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSfnMode.BorderWidth = 1.0!
        Me.pnlSfnMode.Curvature = 3
        Me.pnlSfnMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSfnMode.GradientMode = MyControls.LinearGradientMode.Horizontal
        Me.pnlSfnMode.Location = New System.Drawing.Point(118, 7)
        Me.pnlSfnMode.Name = "pnlSfnMode"
        Me.pnlSfnMode.PreventMouseWheelScroll = False
        Me.pnlSfnMode.Size = New System.Drawing.Size(28, 13)
        Me.pnlSfnMode.TabIndex = 317
        Me.pnlSfnMode.Text = "SFN"
        Me.pnlSfnMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlSfnMode.TextMarginHorizontal = 1
        Me.pnlSfnMode.TextMarginVertical = -1
        '
        'sbtSFN
        '
        Me.sbtSFN.BackColor = System.Drawing.Color.Thistle
        Me.sbtSFN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtSFN.Image = CType(resources.GetObject("sbtSFN.Image"), System.Drawing.Image)
        Me.sbtSFN.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtSFN.Location = New System.Drawing.Point(5, 5)
        Me.sbtSFN.Name = "sbtSFN"
        Me.sbtSFN.Size = New System.Drawing.Size(18, 15)
        Me.sbtSFN.TabIndex = 316
        Me.sbtSFN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtSFN.TextMarginHorizontal = 0
        Me.sbtSFN.TextMarginVertical = 0
        '
        'slblT2MIMode
        '
        Me.slblT2MIMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblT2MIMode.BlendFactor = 1.0!
        Me.slblT2MIMode.BlendPosition = 0.5!
        Me.slblT2MIMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblT2MIMode.BorderWidth = 1.0!
        Me.slblT2MIMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblT2MIMode.Location = New System.Drawing.Point(67, 24)
        Me.slblT2MIMode.Name = "slblT2MIMode"
        Me.slblT2MIMode.PreventMouseWheelScroll = False
        Me.slblT2MIMode.ShowAsNormalLabel = False
        Me.slblT2MIMode.Size = New System.Drawing.Size(79, 14)
        Me.slblT2MIMode.TabIndex = 314
        Me.slblT2MIMode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblT2MIMode.TextMarginHorizontal = 0
        Me.slblT2MIMode.TextMarginVertical = 0
        Me.slblT2MIMode.VarName = "T2MI Mode"
        '
        'lblT2MIMode
        '
        Me.lblT2MIMode.AutoSize = True
        Me.lblT2MIMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT2MIMode.Location = New System.Drawing.Point(6, 25)
        Me.lblT2MIMode.Name = "lblT2MIMode"
        Me.lblT2MIMode.Size = New System.Drawing.Size(62, 13)
        Me.lblT2MIMode.TabIndex = 313
        Me.lblT2MIMode.Text = "T2MI Mode"
        '
        'StateLabel12
        '
        Me.StateLabel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StateLabel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel12.BlendFactor = 1.0!
        Me.StateLabel12.BlendPosition = 0.5!
        Me.StateLabel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel12.BorderWidth = 1.0!
        Me.StateLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel12.Location = New System.Drawing.Point(67, 41)
        Me.StateLabel12.Name = "StateLabel12"
        Me.StateLabel12.PreventMouseWheelScroll = False
        Me.StateLabel12.ShowAsNormalLabel = False
        Me.StateLabel12.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel12.TabIndex = 312
        Me.StateLabel12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel12.TextMarginHorizontal = 0
        Me.StateLabel12.TextMarginVertical = 0
        Me.StateLabel12.VarName = "Ofs Delay"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 41)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 13)
        Me.Label18.TabIndex = 311
        Me.Label18.Text = "Ofs Delay"
        '
        'lblDynDly
        '
        Me.lblDynDly.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDynDly.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblDynDly.BlendFactor = 1.0!
        Me.lblDynDly.BlendPosition = 0.5!
        Me.lblDynDly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDynDly.BorderWidth = 1.0!
        Me.lblDynDly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDynDly.Location = New System.Drawing.Point(67, 58)
        Me.lblDynDly.Name = "lblDynDly"
        Me.lblDynDly.PreventMouseWheelScroll = False
        Me.lblDynDly.ShowAsNormalLabel = False
        Me.lblDynDly.Size = New System.Drawing.Size(79, 14)
        Me.lblDynDly.TabIndex = 310
        Me.lblDynDly.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDynDly.TextMarginHorizontal = 0
        Me.lblDynDly.TextMarginVertical = 0
        Me.lblDynDly.VarName = "Dyn Delay"
        '
        '_ShapeControl2
        '
        Me._ShapeControl2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl2.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl2.BorderWidth = 3
        Me._ShapeControl2.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl2.Location = New System.Drawing.Point(586, 167)
        Me._ShapeControl2.Name = "_ShapeControl2"
        Me._ShapeControl2.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl2.Size = New System.Drawing.Size(7, 1)
        Me._ShapeControl2.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl2.TabIndex = 293
        Me._ShapeControl2.UseGradient = False
        '
        '_ShapeControl11
        '
        Me._ShapeControl11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl11.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl11.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl11.BorderWidth = 3
        Me._ShapeControl11.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl11.Location = New System.Drawing.Point(586, 150)
        Me._ShapeControl11.Name = "_ShapeControl11"
        Me._ShapeControl11.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl11.Size = New System.Drawing.Size(7, 1)
        Me._ShapeControl11.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl11.TabIndex = 291
        Me._ShapeControl11.UseGradient = False
        '
        'pnlModIn
        '
        Me.pnlModIn.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlModIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlModIn.BlendFactor = 1.0!
        Me.pnlModIn.BlendPosition = 0.5!
        Me.pnlModIn.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlModIn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlModIn.BorderWidth = 1.5!
        Me.pnlModIn.Controls.Add(Me.lblMpaIn6)
        Me.pnlModIn.Controls.Add(Me.lblAswIn2)
        Me.pnlModIn.Controls.Add(Me.lblMpaIn5)
        Me.pnlModIn.Controls.Add(Me.lblAswIn1)
        Me.pnlModIn.Controls.Add(Me.Label7)
        Me.pnlModIn.Curvature = 4
        Me.pnlModIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlModIn.Location = New System.Drawing.Point(602, 119)
        Me.pnlModIn.Name = "pnlModIn"
        Me.pnlModIn.PreventMouseWheelScroll = False
        Me.pnlModIn.Size = New System.Drawing.Size(134, 64)
        Me.pnlModIn.TabIndex = 289
        Me.pnlModIn.Text = "Mod In"
        Me.pnlModIn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlModIn.TextMarginHorizontal = 0
        Me.pnlModIn.TextMarginVertical = 6
        '
        'lblMpaIn6
        '
        Me.lblMpaIn6.AutoSize = True
        Me.lblMpaIn6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMpaIn6.Location = New System.Drawing.Point(4, 25)
        Me.lblMpaIn6.Name = "lblMpaIn6"
        Me.lblMpaIn6.Size = New System.Drawing.Size(22, 13)
        Me.lblMpaIn6.TabIndex = 148
        Me.lblMpaIn6.Text = "In1"
        '
        'lblAswIn2
        '
        Me.lblAswIn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblAswIn2.BlendFactor = 1.0!
        Me.lblAswIn2.BlendPosition = 0.5!
        Me.lblAswIn2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAswIn2.BorderWidth = 1.0!
        Me.lblAswIn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAswIn2.Location = New System.Drawing.Point(26, 41)
        Me.lblAswIn2.Name = "lblAswIn2"
        Me.lblAswIn2.PreventMouseWheelScroll = False
        Me.lblAswIn2.ShowAsNormalLabel = False
        Me.lblAswIn2.Size = New System.Drawing.Size(70, 14)
        Me.lblAswIn2.TabIndex = 305
        Me.lblAswIn2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAswIn2.TextMarginHorizontal = 0
        Me.lblAswIn2.TextMarginVertical = 0
        Me.lblAswIn2.VarName = "In2 State"
        '
        'lblMpaIn5
        '
        Me.lblMpaIn5.AutoSize = True
        Me.lblMpaIn5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMpaIn5.Location = New System.Drawing.Point(4, 42)
        Me.lblMpaIn5.Name = "lblMpaIn5"
        Me.lblMpaIn5.Size = New System.Drawing.Size(22, 13)
        Me.lblMpaIn5.TabIndex = 146
        Me.lblMpaIn5.Text = "In2"
        '
        'lblAswIn1
        '
        Me.lblAswIn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblAswIn1.BlendFactor = 1.0!
        Me.lblAswIn1.BlendPosition = 0.5!
        Me.lblAswIn1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAswIn1.BorderWidth = 1.0!
        Me.lblAswIn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAswIn1.Location = New System.Drawing.Point(26, 25)
        Me.lblAswIn1.Name = "lblAswIn1"
        Me.lblAswIn1.PreventMouseWheelScroll = False
        Me.lblAswIn1.ShowAsNormalLabel = False
        Me.lblAswIn1.Size = New System.Drawing.Size(70, 14)
        Me.lblAswIn1.TabIndex = 304
        Me.lblAswIn1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAswIn1.TextMarginHorizontal = 0
        Me.lblAswIn1.TextMarginVertical = 0
        Me.lblAswIn1.VarName = "In1 State"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(107, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Out"
        '
        'lblSfpTx2State
        '
        Me.lblSfpTx2State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpTx2State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpTx2State.BlendFactor = 1.0!
        Me.lblSfpTx2State.BlendPosition = 0.5!
        Me.lblSfpTx2State.BorderWidth = 1.0!
        Me.lblSfpTx2State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpTx2State.Location = New System.Drawing.Point(740, 50)
        Me.lblSfpTx2State.Name = "lblSfpTx2State"
        Me.lblSfpTx2State.PreventMouseWheelScroll = False
        Me.lblSfpTx2State.ShowAsNormalLabel = False
        Me.lblSfpTx2State.Size = New System.Drawing.Size(79, 14)
        Me.lblSfpTx2State.TabIndex = 97
        Me.lblSfpTx2State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSfpTx2State.TextMarginHorizontal = 0
        Me.lblSfpTx2State.TextMarginVertical = 0
        Me.lblSfpTx2State.VarName = "Tx2 State"
        '
        'MyPanel1
        '
        Me.MyPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel1.BlendFactor = 1.0!
        Me.MyPanel1.BlendPosition = 0.5!
        Me.MyPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel1.BorderWidth = 1.0!
        Me.MyPanel1.Controls.Add(Me.lblBoardTemp)
        Me.MyPanel1.Controls.Add(Me.lblRamDisk)
        Me.MyPanel1.Controls.Add(Me.lblDSP)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Controls.Add(Me.Label6)
        Me.MyPanel1.Controls.Add(Me.lblFPGA)
        Me.MyPanel1.Controls.Add(Me.Label2)
        Me.MyPanel1.Controls.Add(Me.lblCPLD)
        Me.MyPanel1.Controls.Add(Me.Label3)
        Me.MyPanel1.Curvature = 3
        Me.MyPanel1.Location = New System.Drawing.Point(15, 3)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(871, 21)
        Me.MyPanel1.TabIndex = 161
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel1.TextMarginHorizontal = 0
        Me.MyPanel1.TextMarginVertical = 0
        '
        'lblBoardTemp
        '
        Me.lblBoardTemp.AutoSize = True
        Me.lblBoardTemp.BackColor = System.Drawing.SystemColors.Control
        Me.lblBoardTemp.Image = My.Resources.Resources.temp_meter_13
        Me.lblBoardTemp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBoardTemp.Location = New System.Drawing.Point(4, 4)
        Me.lblBoardTemp.Name = "lblBoardTemp"
        Me.lblBoardTemp.Size = New System.Drawing.Size(57, 13)
        Me.lblBoardTemp.TabIndex = 170
        Me.lblBoardTemp.Text = "     55,4 °C"
        Me.lblBoardTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRamDisk
        '
        Me.lblRamDisk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRamDisk.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblRamDisk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRamDisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRamDisk.Location = New System.Drawing.Point(821, 3)
        Me.lblRamDisk.Name = "lblRamDisk"
        Me.lblRamDisk.Size = New System.Drawing.Size(44, 15)
        Me.lblRamDisk.TabIndex = 165
        Me.lblRamDisk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDSP
        '
        Me.lblDSP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDSP.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblDSP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSP.Location = New System.Drawing.Point(548, 3)
        Me.lblDSP.Name = "lblDSP"
        Me.lblDSP.Size = New System.Drawing.Size(42, 15)
        Me.lblDSP.TabIndex = 168
        Me.lblDSP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(518, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 161
        Me.Label1.Text = "DSP"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(770, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 164
        Me.Label6.Text = "RamDisk"
        '
        'lblFPGA
        '
        Me.lblFPGA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFPGA.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblFPGA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFPGA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFPGA.Location = New System.Drawing.Point(634, 3)
        Me.lblFPGA.Name = "lblFPGA"
        Me.lblFPGA.Size = New System.Drawing.Size(42, 15)
        Me.lblFPGA.TabIndex = 167
        Me.lblFPGA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(598, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "FPGA"
        '
        'lblCPLD
        '
        Me.lblCPLD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCPLD.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblCPLD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCPLD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPLD.Location = New System.Drawing.Point(720, 3)
        Me.lblCPLD.Name = "lblCPLD"
        Me.lblCPLD.Size = New System.Drawing.Size(42, 15)
        Me.lblCPLD.TabIndex = 166
        Me.lblCPLD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(684, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 163
        Me.Label3.Text = "CPLD"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 59)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 13)
        Me.Label13.TabIndex = 307
        Me.Label13.Text = "Dyn Delay"
        '
        'lblModulatorState
        '
        Me.lblModulatorState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblModulatorState.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblModulatorState.BlendFactor = 1.0!
        Me.lblModulatorState.BlendPosition = 0.5!
        Me.lblModulatorState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblModulatorState.BorderWidth = 1.0!
        Me.lblModulatorState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModulatorState.Location = New System.Drawing.Point(531, 6)
        Me.lblModulatorState.Name = "lblModulatorState"
        Me.lblModulatorState.PreventMouseWheelScroll = False
        Me.lblModulatorState.ShowAsNormalLabel = False
        Me.lblModulatorState.Size = New System.Drawing.Size(70, 15)
        Me.lblModulatorState.TabIndex = 308
        Me.lblModulatorState.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblModulatorState.TextMarginHorizontal = 0
        Me.lblModulatorState.TextMarginVertical = 0
        Me.lblModulatorState.VarName = "State"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(498, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 309
        Me.Label4.Text = "State"
        '
        'pnlSFN
        '
        Me.pnlSFN.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlSFN.BackColor = System.Drawing.Color.Thistle
        Me.pnlSFN.BlendFactor = 1.0!
        Me.pnlSFN.BlendPosition = 0.5!
        Me.pnlSFN.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlSFN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSFN.BorderWidth = 1.5!
        Me.pnlSFN.Controls.Add(Me.pnlSfnMode)
        Me.pnlSFN.Controls.Add(Me.sbtSFN)
        Me.pnlSFN.Controls.Add(Me.slblT2MIMode)
        Me.pnlSFN.Controls.Add(Me.lblT2MIMode)
        Me.pnlSFN.Controls.Add(Me.StateLabel12)
        Me.pnlSFN.Controls.Add(Me.Label18)
        Me.pnlSFN.Controls.Add(Me.lblDynDly)
        Me.pnlSFN.Controls.Add(Me.Label13)
        Me.pnlSFN.Curvature = 4
        Me.pnlSFN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSFN.Location = New System.Drawing.Point(673, 461)
        Me.pnlSFN.Name = "pnlSFN"
        Me.pnlSFN.PreventMouseWheelScroll = False
        Me.pnlSFN.Size = New System.Drawing.Size(155, 80)
        Me.pnlSFN.TabIndex = 306
        Me.pnlSFN.Text = "SFN"
        Me.pnlSFN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlSFN.TextMarginHorizontal = 0
        Me.pnlSFN.TextMarginVertical = 7
        '
        'tmrPaintConnections
        '
        Me.tmrPaintConnections.Interval = 25
        '
        'pnlBaseL1Pre
        '
        Me.pnlBaseL1Pre.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlBaseL1Pre.BlendFactor = 1.0!
        Me.pnlBaseL1Pre.BlendPosition = 0.5!
        Me.pnlBaseL1Pre.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlBaseL1Pre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBaseL1Pre.BorderWidth = 1.5!
        Me.pnlBaseL1Pre.Controls.Add(Me.Label72)
        Me.pnlBaseL1Pre.Controls.Add(Me.StateLabel45)
        Me.pnlBaseL1Pre.Controls.Add(Me.MyShapeControl7)
        Me.pnlBaseL1Pre.Controls.Add(Me.MyShapeControl6)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label71)
        Me.pnlBaseL1Pre.Controls.Add(Me._ShapeControl7)
        Me.pnlBaseL1Pre.Controls.Add(Me.MyShapeControl5)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label49)
        Me.pnlBaseL1Pre.Controls.Add(Me.MyShapeControl4)
        Me.pnlBaseL1Pre.Controls.Add(Me.MyPanel4)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label70)
        Me.pnlBaseL1Pre.Controls.Add(Me.cmbBasePlpId)
        Me.pnlBaseL1Pre.Controls.Add(Me.sbtBaseProfile)
        Me.pnlBaseL1Pre.Controls.Add(Me.StateLabel59)
        Me.pnlBaseL1Pre.Controls.Add(Me.slblMisoGroup)
        Me.pnlBaseL1Pre.Controls.Add(Me.StateLabel60)
        Me.pnlBaseL1Pre.Controls.Add(Me.lblMisoGroup)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label50)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label16)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label51)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label15)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label14)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label12)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label11)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label10)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label9)
        Me.pnlBaseL1Pre.Controls.Add(Me.StateLabel8)
        Me.pnlBaseL1Pre.Controls.Add(Me.StateLabel9)
        Me.pnlBaseL1Pre.Controls.Add(Me.StateLabel11)
        Me.pnlBaseL1Pre.Controls.Add(Me.StateLabel4)
        Me.pnlBaseL1Pre.Controls.Add(Me.StateLabel5)
        Me.pnlBaseL1Pre.Controls.Add(Me.StateLabel6)
        Me.pnlBaseL1Pre.Controls.Add(Me.StateLabel7)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label5)
        Me.pnlBaseL1Pre.Controls.Add(Me.lblEmergency)
        Me.pnlBaseL1Pre.Controls.Add(Me.StateLabel1)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label19)
        Me.pnlBaseL1Pre.Controls.Add(Me.Label23)
        Me.pnlBaseL1Pre.Controls.Add(Me.StateLabel2)
        Me.pnlBaseL1Pre.Curvature = 4
        Me.pnlBaseL1Pre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBaseL1Pre.Location = New System.Drawing.Point(6, 26)
        Me.pnlBaseL1Pre.Name = "pnlBaseL1Pre"
        Me.pnlBaseL1Pre.PreventMouseWheelScroll = False
        Me.pnlBaseL1Pre.Size = New System.Drawing.Size(603, 181)
        Me.pnlBaseL1Pre.TabIndex = 330
        Me.pnlBaseL1Pre.Text = "BASE PROFILE"
        Me.pnlBaseL1Pre.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlBaseL1Pre.TextMarginHorizontal = 0
        Me.pnlBaseL1Pre.TextMarginVertical = 7
        '
        'Label72
        '
        Me.Label72.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(492, 7)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(32, 13)
        Me.Label72.TabIndex = 361
        Me.Label72.Text = "State"
        '
        'StateLabel45
        '
        Me.StateLabel45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel45.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel45.BlendFactor = 1.0!
        Me.StateLabel45.BlendPosition = 0.5!
        Me.StateLabel45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel45.BorderWidth = 1.0!
        Me.StateLabel45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel45.Location = New System.Drawing.Point(525, 6)
        Me.StateLabel45.Name = "StateLabel45"
        Me.StateLabel45.PreventMouseWheelScroll = False
        Me.StateLabel45.ShowAsNormalLabel = False
        Me.StateLabel45.Size = New System.Drawing.Size(70, 15)
        Me.StateLabel45.TabIndex = 360
        Me.StateLabel45.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel45.TextMarginHorizontal = 0
        Me.StateLabel45.TextMarginVertical = 0
        Me.StateLabel45.VarName = "BASE State"
        '
        'MyShapeControl7
        '
        Me.MyShapeControl7.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyShapeControl7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl7.BorderWidth = 3
        Me.MyShapeControl7.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl7.Location = New System.Drawing.Point(502, 28)
        Me.MyShapeControl7.Name = "MyShapeControl7"
        Me.MyShapeControl7.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl7.Size = New System.Drawing.Size(94, 2)
        Me.MyShapeControl7.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl7.TabIndex = 359
        Me.MyShapeControl7.UseGradient = False
        '
        'MyShapeControl6
        '
        Me.MyShapeControl6.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyShapeControl6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl6.BorderWidth = 3
        Me.MyShapeControl6.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl6.Location = New System.Drawing.Point(320, 28)
        Me.MyShapeControl6.Name = "MyShapeControl6"
        Me.MyShapeControl6.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl6.Size = New System.Drawing.Size(94, 2)
        Me.MyShapeControl6.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl6.TabIndex = 358
        Me.MyShapeControl6.UseGradient = False
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(416, 22)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(85, 13)
        Me.Label71.TabIndex = 353
        Me.Label71.Text = "L1 POST PLP"
        '
        '_ShapeControl7
        '
        Me._ShapeControl7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._ShapeControl7.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl7.BorderWidth = 3
        Me._ShapeControl7.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl7.Location = New System.Drawing.Point(376, 52)
        Me._ShapeControl7.Name = "_ShapeControl7"
        Me._ShapeControl7.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl7.Size = New System.Drawing.Size(1, 6)
        Me._ShapeControl7.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl7.TabIndex = 357
        Me._ShapeControl7.UseGradient = False
        '
        'MyShapeControl5
        '
        Me.MyShapeControl5.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyShapeControl5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl5.BorderWidth = 3
        Me.MyShapeControl5.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl5.Location = New System.Drawing.Point(183, 28)
        Me.MyShapeControl5.Name = "MyShapeControl5"
        Me.MyShapeControl5.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl5.Size = New System.Drawing.Size(120, 2)
        Me.MyShapeControl5.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl5.TabIndex = 352
        Me.MyShapeControl5.UseGradient = False
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(317, 39)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(39, 13)
        Me.Label49.TabIndex = 356
        Me.Label49.Text = "PLP Id"
        '
        'MyShapeControl4
        '
        Me.MyShapeControl4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyShapeControl4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl4.BorderWidth = 3
        Me.MyShapeControl4.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl4.Location = New System.Drawing.Point(7, 28)
        Me.MyShapeControl4.Name = "MyShapeControl4"
        Me.MyShapeControl4.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl4.Size = New System.Drawing.Size(120, 2)
        Me.MyShapeControl4.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl4.TabIndex = 351
        Me.MyShapeControl4.UseGradient = False
        '
        'MyPanel4
        '
        Me.MyPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.MyPanel4.BlendFactor = 1.0!
        Me.MyPanel4.BlendPosition = 0.5!
        Me.MyPanel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel4.BorderWidth = 1.0!
        Me.MyPanel4.Controls.Add(Me.StateLabel46)
        Me.MyPanel4.Controls.Add(Me.StateLabel47)
        Me.MyPanel4.Controls.Add(Me.StateLabel48)
        Me.MyPanel4.Controls.Add(Me.StateLabel49)
        Me.MyPanel4.Controls.Add(Me.StateLabel50)
        Me.MyPanel4.Controls.Add(Me.StateLabel51)
        Me.MyPanel4.Controls.Add(Me.Label52)
        Me.MyPanel4.Controls.Add(Me.Label55)
        Me.MyPanel4.Controls.Add(Me.StateLabel52)
        Me.MyPanel4.Controls.Add(Me.Label56)
        Me.MyPanel4.Controls.Add(Me.Label53)
        Me.MyPanel4.Controls.Add(Me.Label57)
        Me.MyPanel4.Controls.Add(Me.StateLabel53)
        Me.MyPanel4.Controls.Add(Me.Label58)
        Me.MyPanel4.Controls.Add(Me.Label54)
        Me.MyPanel4.Controls.Add(Me.Label60)
        Me.MyPanel4.Controls.Add(Me.StateLabel54)
        Me.MyPanel4.Controls.Add(Me.Label61)
        Me.MyPanel4.Controls.Add(Me.StateLabel55)
        Me.MyPanel4.Controls.Add(Me.StateLabel56)
        Me.MyPanel4.Controls.Add(Me.StateLabel57)
        Me.MyPanel4.Controls.Add(Me.StateLabel58)
        Me.MyPanel4.Controls.Add(Me.Label59)
        Me.MyPanel4.Controls.Add(Me.Label64)
        Me.MyPanel4.Controls.Add(Me.Label63)
        Me.MyPanel4.Controls.Add(Me.Label62)
        Me.MyPanel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel4.Location = New System.Drawing.Point(320, 57)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.PreventMouseWheelScroll = False
        Me.MyPanel4.Size = New System.Drawing.Size(276, 118)
        Me.MyPanel4.TabIndex = 334
        Me.MyPanel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel4.TextMarginHorizontal = -24
        Me.MyPanel4.TextMarginVertical = 7
        '
        'StateLabel46
        '
        Me.StateLabel46.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel46.BlendFactor = 1.0!
        Me.StateLabel46.BlendPosition = 0.5!
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
