Partial Class UNM3Panel
 Inherits MiveTro.GraphicPanel

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UNM3Panel))
        Me.lblIntOut2State = New MiveTro.StateLabel()
        Me.IntOut2PortInterface = New MiveTro.Unm3OutputPortInterface()
        Me.sbtDMX = New MiveTro.SetButton()
        Me.sbtMPX = New MiveTro.SetButton()
        Me._ShapeControl25 = New MiveTro.MyShapeControl()
        Me._ShapeControl56 = New MiveTro.MyShapeControl()
        Me.MyPanel3 = New MyControls.MyPanel()
        Me.pnlGPS = New MyControls.MyPanel()
        Me.rdbDisable = New System.Windows.Forms.RadioButton()
        Me.rdbEnable = New System.Windows.Forms.RadioButton()
        Me.lblRsBer24hrs = New MiveTro.StateLabel()
        Me.lblRsBer15min = New MiveTro.StateLabel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.MyPanel2 = New MyControls.MyPanel()
        Me._ShapeControl78 = New MiveTro.MyShapeControl()
        Me._ShapeControl75 = New MiveTro.MyShapeControl()
        Me.pnlDemodulator = New MyControls.MyPanel()
        Me.slblChBw = New MiveTro.StateLabel()
        Me.lblChBw = New System.Windows.Forms.Label()
        Me.slblGI = New MiveTro.StateLabel()
        Me.lblGI = New System.Windows.Forms.Label()
        Me.slblViterbi = New MiveTro.StateLabel()
        Me.lblViterbi = New System.Windows.Forms.Label()
        Me.slblConst = New MiveTro.StateLabel()
        Me.lblConst = New System.Windows.Forms.Label()
        Me.sbtDemodulator = New MiveTro.SetButton()
        Me.pnlModeRx = New MyControls.MyPanel()
        Me.slblFreqError = New MiveTro.StateLabel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.slblRsBer = New MiveTro.StateLabel()
        Me.slblMER = New MiveTro.StateLabel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.slblDemodLock = New MiveTro.StateLabel()
        Me.lblIfTxLevel = New MiveTro.StateLabel()
        Me._ShapeControl65 = New MiveTro.MyShapeControl()
        Me._ShapeControl74 = New MiveTro.MyShapeControl()
        Me._ShapeControl73 = New MiveTro.MyShapeControl()
        Me.lblLanMode = New MiveTro.StateLabel()
        Me._ShapeControl77 = New MiveTro.MyShapeControl()
        Me._ShapeControl76 = New MiveTro.MyShapeControl()
        Me._ShapeControl72 = New MiveTro.MyShapeControl()
        Me._ShapeControl71 = New MiveTro.MyShapeControl()
        Me.pnlPort = New MyControls.MyPanel()
        Me._ShapeControl67 = New MiveTro.MyShapeControl()
        Me._ShapeControl68 = New MiveTro.MyShapeControl()
        Me._ShapeControl69 = New MiveTro.MyShapeControl()
        Me._ShapeControl70 = New MiveTro.MyShapeControl()
        Me.pnlEthInterface = New MyControls.MyPanel()
        Me.sbtEth = New MiveTro.SetButton()
        Me._ShapeControl66 = New MiveTro.MyShapeControl()
        Me.MyPanel8 = New MyControls.MyPanel()
        Me._ShapeControl64 = New MiveTro.MyShapeControl()
        Me._ShapeControl60 = New MiveTro.MyShapeControl()
        Me._ShapeControl61 = New MiveTro.MyShapeControl()
        Me.MyPanel5 = New MyControls.MyPanel()
        Me._ShapeControl62 = New MiveTro.MyShapeControl()
        Me._ShapeControl63 = New MiveTro.MyShapeControl()
        Me.pnlInterface = New MyControls.MyPanel()
        Me._ShapeControl59 = New MiveTro.MyShapeControl()
        Me._ShapeControl58 = New MiveTro.MyShapeControl()
        Me._ShapeControl57 = New MiveTro.MyShapeControl()
        Me._ShapeControl23 = New MiveTro.MyShapeControl()
        Me.lblModOutBR = New MiveTro.StateLabel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me._ShapeControl21 = New MiveTro.MyShapeControl()
        Me.Label20 = New System.Windows.Forms.Label()
        Me._ShapeControl16 = New MiveTro.MyShapeControl()
        Me.lblIfRxLevel = New MiveTro.StateLabel()
        Me._ShapeControl55 = New MiveTro.MyShapeControl()
        Me._ShapeControl54 = New MiveTro.MyShapeControl()
        Me._ShapeControl53 = New MiveTro.MyShapeControl()
        Me._ShapeControl52 = New MiveTro.MyShapeControl()
        Me._ShapeControl27 = New MiveTro.MyShapeControl()
        Me._ShapeControl29 = New MiveTro.MyShapeControl()
        Me.pnlIfRouter = New MyControls.MyPanel()
        Me.intRouterPort = New MiveTro.OutputPort()
        Me.trIfPanel = New System.Windows.Forms.Label()
        Me.IfOutRouterPort = New MiveTro.InputPort()
        Me.CwRouterPort = New MiveTro.OutputPort()
        Me.IF2RouterPort = New MiveTro.OutputPort()
        Me.DemIfRouterPort = New MiveTro.InputPort()
        Me.ModIfRouterPort = New MiveTro.OutputPort()
        Me.pnlModulator = New MyControls.MyPanel()
        Me.pnlModeTx = New MyControls.MyPanel()
        Me.sbtModulator = New MiveTro.SetButton()
        Me.lblModBwMargin = New MiveTro.StateLabel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblFifo = New MiveTro.StateLabel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me._ShapeControl51 = New MiveTro.MyShapeControl()
        Me._ShapeControl50 = New MiveTro.MyShapeControl()
        Me._ShapeControl49 = New MiveTro.MyShapeControl()
        Me._ShapeControl48 = New MiveTro.MyShapeControl()
        Me._ShapeControl47 = New MiveTro.MyShapeControl()
        Me._ShapeControl46 = New MiveTro.MyShapeControl()
        Me._ShapeControl45 = New MiveTro.MyShapeControl()
        Me.Label19 = New System.Windows.Forms.Label()
        Me._ShapeControl44 = New MiveTro.MyShapeControl()
        Me._ShapeControl43 = New MiveTro.MyShapeControl()
        Me._ShapeControl42 = New MiveTro.MyShapeControl()
        Me._ShapeControl41 = New MiveTro.MyShapeControl()
        Me._ShapeControl39 = New MiveTro.MyShapeControl()
        Me._ShapeControl40 = New MiveTro.MyShapeControl()
        Me._ShapeControl18 = New MiveTro.MyShapeControl()
        Me._ShapeControl19 = New MiveTro.MyShapeControl()
        Me._ShapeControl20 = New MiveTro.MyShapeControl()
        Me._ShapeControl22 = New MiveTro.MyShapeControl()
        Me._ShapeControl24 = New MiveTro.MyShapeControl()
        Me._ShapeControl26 = New MiveTro.MyShapeControl()
        Me._ShapeControl28 = New MiveTro.MyShapeControl()
        Me._ShapeControl30 = New MiveTro.MyShapeControl()
        Me.Label17 = New System.Windows.Forms.Label()
        Me._ShapeControl31 = New MiveTro.MyShapeControl()
        Me._ShapeControl32 = New MiveTro.MyShapeControl()
        Me._ShapeControl33 = New MiveTro.MyShapeControl()
        Me._ShapeControl34 = New MiveTro.MyShapeControl()
        Me._ShapeControl35 = New MiveTro.MyShapeControl()
        Me._ShapeControl36 = New MiveTro.MyShapeControl()
        Me._ShapeControl37 = New MiveTro.MyShapeControl()
        Me._ShapeControl38 = New MiveTro.MyShapeControl()
        Me.pnlDMX = New MyControls.MyPanel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me._ShapeControl15 = New MiveTro.MyShapeControl()
        Me._ShapeControl17 = New MiveTro.MyShapeControl()
        Me._ShapeControl13 = New MiveTro.MyShapeControl()
        Me._ShapeControl14 = New MiveTro.MyShapeControl()
        Me._ShapeControl9 = New MiveTro.MyShapeControl()
        Me._ShapeControl10 = New MiveTro.MyShapeControl()
        Me._ShapeControl7 = New MiveTro.MyShapeControl()
        Me._ShapeControl8 = New MiveTro.MyShapeControl()
        Me._ShapeControl5 = New MiveTro.MyShapeControl()
        Me._ShapeControl6 = New MiveTro.MyShapeControl()
        Me._ShapeControl3 = New MiveTro.MyShapeControl()
        Me._ShapeControl4 = New MiveTro.MyShapeControl()
        Me._ShapeControl1 = New MiveTro.MyShapeControl()
        Me._ShapeControl2 = New MiveTro.MyShapeControl()
        Me._ShapeControl12 = New MiveTro.MyShapeControl()
        Me._ShapeControl11 = New MiveTro.MyShapeControl()
        Me.lblLanBrOut = New MiveTro.StateLabel()
        Me.lblLanBrIn = New MiveTro.StateLabel()
        Me.lblIntOut1State = New MiveTro.StateLabel()
        Me.lblAsiOut2State = New MiveTro.StateLabel()
        Me.IntOut1PortInterface = New MiveTro.Unm3OutputPortInterface()
        Me.AsiOut2PortInterface = New MiveTro.Unm3OutputPortInterface()
        Me.lblAsiOut1State = New MiveTro.StateLabel()
        Me.AsiOut1PortInterface = New MiveTro.Unm3OutputPortInterface()
        Me.lblIntIn2State = New MiveTro.StateLabel()
        Me.IntIn2PortInterface = New MiveTro.Unm3InputPortInterface()
        Me.lblIntIn1State = New MiveTro.StateLabel()
        Me.IntIn1PortInterface = New MiveTro.Unm3InputPortInterface()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblAsiIn2State = New MiveTro.StateLabel()
        Me.AsiIn2PortInterface = New MiveTro.Unm3InputPortInterface()
        Me.lblAsiIn1State = New MiveTro.StateLabel()
        Me.AsiIn1PortInterface = New MiveTro.Unm3InputPortInterface()
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblRamDisk = New MiveTro.StateLabel()
        Me.lblCardState = New MiveTro.StateLabel()
        Me.lblDSP = New MiveTro.StateLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblBoardTemp = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFPGA = New MiveTro.StateLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCPLD = New MiveTro.StateLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlBbRouter = New MyControls.MyPanel()
        Me.IntOut2RouterPort = New MiveTro.InputPort()
        Me.DemOutRouterPort = New MiveTro.OutputPort()
        Me.ModInRouterPort = New MiveTro.InputPort()
        Me.DmxInRouterPort = New MiveTro.InputPort()
        Me.MpxOutRouterPort = New MiveTro.OutputPort()
        Me.DmxVc8RouterPort = New MiveTro.OutputPort()
        Me.DmxVc7RouterPort = New MiveTro.OutputPort()
        Me.DmxVc6RouterPort = New MiveTro.OutputPort()
        Me.DmxVc5RouterPort = New MiveTro.OutputPort()
        Me.DmxVc4RouterPort = New MiveTro.OutputPort()
        Me.DmxVc3RouterPort = New MiveTro.OutputPort()
        Me.DmxVc2RouterPort = New MiveTro.OutputPort()
        Me.DmxVc1RouterPort = New MiveTro.OutputPort()
        Me.MpxVc8RouterPort = New MiveTro.InputPort()
        Me.MpxVc7RouterPort = New MiveTro.InputPort()
        Me.MpxVc6RouterPort = New MiveTro.InputPort()
        Me.MpxVc5RouterPort = New MiveTro.InputPort()
        Me.MpxVc4RouterPort = New MiveTro.InputPort()
        Me.MpxVc3RouterPort = New MiveTro.InputPort()
        Me.MpxVc2RouterPort = New MiveTro.InputPort()
        Me.MpxVc1RouterPort = New MiveTro.InputPort()
        Me.EthOutRouterPort = New MiveTro.InputPort()
        Me.EthInRouterPort = New MiveTro.OutputPort()
        Me.IntOut1RouterPort = New MiveTro.InputPort()
        Me.AsiOut2RouterPort = New MiveTro.InputPort()
        Me.AsiOut1RouterPort = New MiveTro.InputPort()
        Me.IntIn2RouterPort = New MiveTro.OutputPort()
        Me.IntIn1RouterPort = New MiveTro.OutputPort()
        Me.AsiIn2RouterPort = New MiveTro.OutputPort()
        Me.AsiIn1RouterPort = New MiveTro.OutputPort()
        Me.trBbPanel = New System.Windows.Forms.Label()
        Me.pnlMPX = New MyControls.MyPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblMpaIn6 = New System.Windows.Forms.Label()
        Me.lblMpaIn5 = New System.Windows.Forms.Label()
        Me.lblMpaIn4 = New System.Windows.Forms.Label()
        Me.lblMpaIn3 = New System.Windows.Forms.Label()
        Me.lblMpaIn2 = New System.Windows.Forms.Label()
        Me.lblMpaIn1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tmrPaintBbConnections = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPaintIfConnections = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlGPS.SuspendLayout()
        Me.pnlDemodulator.SuspendLayout()
        Me.pnlEthInterface.SuspendLayout()
        Me.pnlIfRouter.SuspendLayout()
        Me.pnlModulator.SuspendLayout()
        Me.pnlDMX.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBbRouter.SuspendLayout()
        Me.pnlMPX.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblIntOut2State
        '
        Me.lblIntOut2State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblIntOut2State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblIntOut2State.BlendFactor = 1.0!
        Me.lblIntOut2State.BlendPosition = 0.5!
        Me.lblIntOut2State.BorderWidth = 1.0!
        Me.lblIntOut2State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntOut2State.Location = New System.Drawing.Point(607, 284)
        Me.lblIntOut2State.Name = "lblIntOut2State"
        Me.lblIntOut2State.PreventMouseWheelScroll = False
        Me.lblIntOut2State.ShowAsNormalLabel = False
        Me.lblIntOut2State.Size = New System.Drawing.Size(79, 14)
        Me.lblIntOut2State.TabIndex = 302
        Me.lblIntOut2State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblIntOut2State.TextMarginHorizontal = 0
        Me.lblIntOut2State.TextMarginVertical = 0
        Me.lblIntOut2State.VarName = "Int Out2"
        '
        'IntOut2PortInterface
        '
        Me.IntOut2PortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.IntOut2PortInterface.BtsEnable = False
        Me.IntOut2PortInterface.InterfaceName = "INT 2"
        Me.IntOut2PortInterface.Location = New System.Drawing.Point(535, 291)
        Me.IntOut2PortInterface.Name = "IntOut2PortInterface"
        Me.IntOut2PortInterface.ReadOnly = False
        Me.IntOut2PortInterface.Size = New System.Drawing.Size(346, 17)
        Me.IntOut2PortInterface.StreamType = "TS"
        Me.IntOut2PortInterface.TabIndex = 301
        '
        'sbtDMX
        '
        Me.sbtDMX.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sbtDMX.Image = CType(resources.GetObject("sbtDMX.Image"), System.Drawing.Image)
        Me.sbtDMX.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtDMX.Location = New System.Drawing.Point(251, 373)
        Me.sbtDMX.Name = "sbtDMX"
        Me.sbtDMX.Size = New System.Drawing.Size(18, 15)
        Me.sbtDMX.TabIndex = 278
        Me.sbtDMX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtDMX.TextMarginHorizontal = 0
        Me.sbtDMX.TextMarginVertical = 0
        '
        'sbtMPX
        '
        Me.sbtMPX.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sbtMPX.Image = CType(resources.GetObject("sbtMPX.Image"), System.Drawing.Image)
        Me.sbtMPX.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtMPX.Location = New System.Drawing.Point(641, 373)
        Me.sbtMPX.Name = "sbtMPX"
        Me.sbtMPX.Size = New System.Drawing.Size(18, 15)
        Me.sbtMPX.TabIndex = 277
        Me.sbtMPX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtMPX.TextMarginHorizontal = 0
        Me.sbtMPX.TextMarginVertical = 0
        '
        '_ShapeControl25
        '
        Me._ShapeControl25.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl25.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl25.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl25.BorderWidth = 4
        Me._ShapeControl25.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl25.Location = New System.Drawing.Point(366, 68)
        Me._ShapeControl25.Name = "_ShapeControl25"
        Me._ShapeControl25.Shape = MyControls.ShapeControl.ShapeType.CornerBR
        Me._ShapeControl25.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl25.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl25.TabIndex = 299
        Me._ShapeControl25.UseGradient = False
        '
        '_ShapeControl56
        '
        Me._ShapeControl56.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl56.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl56.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl56.BorderWidth = 3
        Me._ShapeControl56.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl56.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl56.Location = New System.Drawing.Point(76, 72)
        Me._ShapeControl56.Name = "_ShapeControl56"
        Me._ShapeControl56.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl56.Size = New System.Drawing.Size(290, 1)
        Me._ShapeControl56.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl56.TabIndex = 300
        Me._ShapeControl56.UseGradient = False
        '
        'MyPanel3
        '
        Me.MyPanel3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel3.BlendFactor = 1.0!
        Me.MyPanel3.BlendPosition = 0.5!
        Me.MyPanel3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel3.BorderWidth = 1.0!
        Me.MyPanel3.Curvature = 8
        Me.MyPanel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel3.Location = New System.Drawing.Point(20, 64)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.PreventMouseWheelScroll = False
        Me.MyPanel3.Size = New System.Drawing.Size(56, 15)
        Me.MyPanel3.TabIndex = 298
        Me.MyPanel3.Text = "int"
        Me.MyPanel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel3.TextMarginHorizontal = -1
        Me.MyPanel3.TextMarginVertical = 1
        '
        'pnlGPS
        '
        Me.pnlGPS.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlGPS.BlendFactor = 1.0!
        Me.pnlGPS.BlendPosition = 0.5!
        Me.pnlGPS.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlGPS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGPS.BorderWidth = 1.5!
        Me.pnlGPS.Controls.Add(Me.rdbDisable)
        Me.pnlGPS.Controls.Add(Me.rdbEnable)
        Me.pnlGPS.Controls.Add(Me.lblRsBer24hrs)
        Me.pnlGPS.Controls.Add(Me.lblRsBer15min)
        Me.pnlGPS.Controls.Add(Me.Label30)
        Me.pnlGPS.Controls.Add(Me.Label29)
        Me.pnlGPS.Controls.Add(Me.MyPanel2)
        Me.pnlGPS.Curvature = 6
        Me.pnlGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlGPS.Location = New System.Drawing.Point(19, 482)
        Me.pnlGPS.Name = "pnlGPS"
        Me.pnlGPS.PreventMouseWheelScroll = False
        Me.pnlGPS.Size = New System.Drawing.Size(162, 108)
        Me.pnlGPS.TabIndex = 297
        Me.pnlGPS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlGPS.TextMarginHorizontal = 0
        Me.pnlGPS.TextMarginVertical = 0
        '
        'rdbDisable
        '
        Me.rdbDisable.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbDisable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDisable.Location = New System.Drawing.Point(61, 44)
        Me.rdbDisable.Name = "rdbDisable"
        Me.rdbDisable.Size = New System.Drawing.Size(50, 20)
        Me.rdbDisable.TabIndex = 298
        Me.rdbDisable.TabStop = True
        Me.rdbDisable.Text = "Disable"
        Me.rdbDisable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.rdbDisable.UseVisualStyleBackColor = True
        '
        'rdbEnable
        '
        Me.rdbEnable.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbEnable.Location = New System.Drawing.Point(8, 44)
        Me.rdbEnable.Name = "rdbEnable"
        Me.rdbEnable.Size = New System.Drawing.Size(50, 20)
        Me.rdbEnable.TabIndex = 297
        Me.rdbEnable.TabStop = True
        Me.rdbEnable.Text = "Enable"
        Me.rdbEnable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.rdbEnable.UseVisualStyleBackColor = True
        '
        'lblRsBer24hrs
        '
        Me.lblRsBer24hrs.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblRsBer24hrs.BlendFactor = 1.0!
        Me.lblRsBer24hrs.BlendPosition = 0.5!
        Me.lblRsBer24hrs.BorderWidth = 1.0!
        Me.lblRsBer24hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRsBer24hrs.Location = New System.Drawing.Point(85, 84)
        Me.lblRsBer24hrs.Name = "lblRsBer24hrs"
        Me.lblRsBer24hrs.PreventMouseWheelScroll = False
        Me.lblRsBer24hrs.ShowAsNormalLabel = False
        Me.lblRsBer24hrs.Size = New System.Drawing.Size(70, 14)
        Me.lblRsBer24hrs.TabIndex = 296
        Me.lblRsBer24hrs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblRsBer24hrs.TextMarginHorizontal = 0
        Me.lblRsBer24hrs.TextMarginVertical = 0
        Me.lblRsBer24hrs.VarName = Nothing
        '
        'lblRsBer15min
        '
        Me.lblRsBer15min.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblRsBer15min.BlendFactor = 1.0!
        Me.lblRsBer15min.BlendPosition = 0.5!
        Me.lblRsBer15min.BorderWidth = 1.0!
        Me.lblRsBer15min.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRsBer15min.Location = New System.Drawing.Point(8, 84)
        Me.lblRsBer15min.Name = "lblRsBer15min"
        Me.lblRsBer15min.PreventMouseWheelScroll = False
        Me.lblRsBer15min.ShowAsNormalLabel = False
        Me.lblRsBer15min.Size = New System.Drawing.Size(70, 14)
        Me.lblRsBer15min.TabIndex = 295
        Me.lblRsBer15min.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblRsBer15min.TextMarginHorizontal = 0
        Me.lblRsBer15min.TextMarginVertical = 0
        Me.lblRsBer15min.VarName = Nothing
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(82, 70)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(73, 13)
        Me.Label30.TabIndex = 290
        Me.Label30.Text = "RS Ber 24 hrs"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(5, 70)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(75, 13)
        Me.Label29.TabIndex = 289
        Me.Label29.Text = "RS Ber 15 min"
        '
        'MyPanel2
        '
        Me.MyPanel2.BackColor = System.Drawing.Color.SandyBrown
        Me.MyPanel2.BlendFactor = 1.0!
        Me.MyPanel2.BlendPosition = 0.5!
        Me.MyPanel2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel2.BorderWidth = 1.5!
        Me.MyPanel2.Curvature = 6
        Me.MyPanel2.CurveMode = MyControls.CornerCurveMode.TL_TR
        Me.MyPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel2.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.PreventMouseWheelScroll = False
        Me.MyPanel2.Size = New System.Drawing.Size(162, 38)
        Me.MyPanel2.TabIndex = 153
        Me.MyPanel2.Text = "DEMODULATOR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PERFORMANCE"
        Me.MyPanel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel2.TextMarginHorizontal = 0
        Me.MyPanel2.TextMarginVertical = 0
        '
        '_ShapeControl78
        '
        Me._ShapeControl78.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl78.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl78.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl78.BorderWidth = 4
        Me._ShapeControl78.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl78.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl78.Location = New System.Drawing.Point(209, 148)
        Me._ShapeControl78.Name = "_ShapeControl78"
        Me._ShapeControl78.Shape = MyControls.ShapeControl.ShapeType.CornerBL
        Me._ShapeControl78.Size = New System.Drawing.Size(8, 9)
        Me._ShapeControl78.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl78.TabIndex = 296
        Me._ShapeControl78.UseGradient = False
        '
        '_ShapeControl75
        '
        Me._ShapeControl75.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl75.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl75.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl75.BorderWidth = 4
        Me._ShapeControl75.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl75.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl75.Location = New System.Drawing.Point(612, 111)
        Me._ShapeControl75.Name = "_ShapeControl75"
        Me._ShapeControl75.Shape = MyControls.ShapeControl.ShapeType.CornerBR
        Me._ShapeControl75.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl75.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl75.TabIndex = 295
        Me._ShapeControl75.UseGradient = False
        '
        'pnlDemodulator
        '
        Me.pnlDemodulator.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlDemodulator.BackColor = System.Drawing.Color.SandyBrown
        Me.pnlDemodulator.BlendFactor = 1.0!
        Me.pnlDemodulator.BlendPosition = 0.5!
        Me.pnlDemodulator.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlDemodulator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDemodulator.BorderWidth = 1.5!
        Me.pnlDemodulator.Controls.Add(Me.slblChBw)
        Me.pnlDemodulator.Controls.Add(Me.lblChBw)
        Me.pnlDemodulator.Controls.Add(Me.slblGI)
        Me.pnlDemodulator.Controls.Add(Me.lblGI)
        Me.pnlDemodulator.Controls.Add(Me.slblViterbi)
        Me.pnlDemodulator.Controls.Add(Me.lblViterbi)
        Me.pnlDemodulator.Controls.Add(Me.slblConst)
        Me.pnlDemodulator.Controls.Add(Me.lblConst)
        Me.pnlDemodulator.Controls.Add(Me.sbtDemodulator)
        Me.pnlDemodulator.Controls.Add(Me.pnlModeRx)
        Me.pnlDemodulator.Controls.Add(Me.slblFreqError)
        Me.pnlDemodulator.Controls.Add(Me.Label25)
        Me.pnlDemodulator.Controls.Add(Me.Label26)
        Me.pnlDemodulator.Controls.Add(Me.slblRsBer)
        Me.pnlDemodulator.Controls.Add(Me.slblMER)
        Me.pnlDemodulator.Controls.Add(Me.Label24)
        Me.pnlDemodulator.Controls.Add(Me.Label23)
        Me.pnlDemodulator.Controls.Add(Me.slblDemodLock)
        Me.pnlDemodulator.Curvature = 4
        Me.pnlDemodulator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDemodulator.Location = New System.Drawing.Point(621, 68)
        Me.pnlDemodulator.Name = "pnlDemodulator"
        Me.pnlDemodulator.PreventMouseWheelScroll = False
        Me.pnlDemodulator.Size = New System.Drawing.Size(259, 95)
        Me.pnlDemodulator.TabIndex = 294
        Me.pnlDemodulator.Text = "DEMODULATOR"
        Me.pnlDemodulator.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlDemodulator.TextMarginHorizontal = -10
        Me.pnlDemodulator.TextMarginVertical = 7
        '
        'slblChBw
        '
        Me.slblChBw.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.slblChBw.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblChBw.BlendFactor = 1.0!
        Me.slblChBw.BlendPosition = 0.5!
        Me.slblChBw.BorderWidth = 1.0!
        Me.slblChBw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblChBw.Location = New System.Drawing.Point(178, 74)
        Me.slblChBw.Name = "slblChBw"
        Me.slblChBw.PreventMouseWheelScroll = False
        Me.slblChBw.ShowAsNormalLabel = False
        Me.slblChBw.Size = New System.Drawing.Size(70, 14)
        Me.slblChBw.TabIndex = 311
        Me.slblChBw.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblChBw.TextMarginHorizontal = 0
        Me.slblChBw.TextMarginVertical = 0
        Me.slblChBw.VarName = Nothing
        '
        'lblChBw
        '
        Me.lblChBw.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblChBw.AutoSize = True
        Me.lblChBw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChBw.Location = New System.Drawing.Point(141, 74)
        Me.lblChBw.Name = "lblChBw"
        Me.lblChBw.Size = New System.Drawing.Size(38, 13)
        Me.lblChBw.TabIndex = 312
        Me.lblChBw.Text = "Ch Bw"
        '
        'slblGI
        '
        Me.slblGI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.slblGI.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblGI.BlendFactor = 1.0!
        Me.slblGI.BlendPosition = 0.5!
        Me.slblGI.BorderWidth = 1.0!
        Me.slblGI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblGI.Location = New System.Drawing.Point(178, 58)
        Me.slblGI.Name = "slblGI"
        Me.slblGI.PreventMouseWheelScroll = False
        Me.slblGI.ShowAsNormalLabel = False
        Me.slblGI.Size = New System.Drawing.Size(70, 14)
        Me.slblGI.TabIndex = 309
        Me.slblGI.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblGI.TextMarginHorizontal = 0
        Me.slblGI.TextMarginVertical = 0
        Me.slblGI.VarName = Nothing
        '
        'lblGI
        '
        Me.lblGI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGI.AutoSize = True
        Me.lblGI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGI.Location = New System.Drawing.Point(141, 58)
        Me.lblGI.Name = "lblGI"
        Me.lblGI.Size = New System.Drawing.Size(24, 13)
        Me.lblGI.TabIndex = 310
        Me.lblGI.Text = "G.I."
        '
        'slblViterbi
        '
        Me.slblViterbi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.slblViterbi.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblViterbi.BlendFactor = 1.0!
        Me.slblViterbi.BlendPosition = 0.5!
        Me.slblViterbi.BorderWidth = 1.0!
        Me.slblViterbi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblViterbi.Location = New System.Drawing.Point(178, 42)
        Me.slblViterbi.Name = "slblViterbi"
        Me.slblViterbi.PreventMouseWheelScroll = False
        Me.slblViterbi.ShowAsNormalLabel = False
        Me.slblViterbi.Size = New System.Drawing.Size(70, 14)
        Me.slblViterbi.TabIndex = 307
        Me.slblViterbi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblViterbi.TextMarginHorizontal = 0
        Me.slblViterbi.TextMarginVertical = 0
        Me.slblViterbi.VarName = "Viterbi Rx"
        '
        'lblViterbi
        '
        Me.lblViterbi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblViterbi.AutoSize = True
        Me.lblViterbi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViterbi.Location = New System.Drawing.Point(140, 42)
        Me.lblViterbi.Name = "lblViterbi"
        Me.lblViterbi.Size = New System.Drawing.Size(36, 13)
        Me.lblViterbi.TabIndex = 308
        Me.lblViterbi.Text = "Viterbi"
        '
        'slblConst
        '
        Me.slblConst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.slblConst.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblConst.BlendFactor = 1.0!
        Me.slblConst.BlendPosition = 0.5!
        Me.slblConst.BorderWidth = 1.0!
        Me.slblConst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblConst.Location = New System.Drawing.Point(178, 26)
        Me.slblConst.Name = "slblConst"
        Me.slblConst.PreventMouseWheelScroll = False
        Me.slblConst.ShowAsNormalLabel = False
        Me.slblConst.Size = New System.Drawing.Size(70, 14)
        Me.slblConst.TabIndex = 291
        Me.slblConst.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblConst.TextMarginHorizontal = 0
        Me.slblConst.TextMarginVertical = 0
        Me.slblConst.VarName = "Const OFDM Rx"
        '
        'lblConst
        '
        Me.lblConst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblConst.AutoSize = True
        Me.lblConst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConst.Location = New System.Drawing.Point(140, 26)
        Me.lblConst.Name = "lblConst"
        Me.lblConst.Size = New System.Drawing.Size(34, 13)
        Me.lblConst.TabIndex = 306
        Me.lblConst.Text = "Const"
        '
        'sbtDemodulator
        '
        Me.sbtDemodulator.BackColor = System.Drawing.Color.SandyBrown
        Me.sbtDemodulator.Image = CType(resources.GetObject("sbtDemodulator.Image"), System.Drawing.Image)
        Me.sbtDemodulator.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtDemodulator.Location = New System.Drawing.Point(5, 5)
        Me.sbtDemodulator.Name = "sbtDemodulator"
        Me.sbtDemodulator.Size = New System.Drawing.Size(18, 15)
        Me.sbtDemodulator.TabIndex = 299
        Me.sbtDemodulator.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtDemodulator.TextMarginHorizontal = 0
        Me.sbtDemodulator.TextMarginVertical = 0
        '
        'pnlModeRx
        '
        Me.pnlModeRx.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlModeRx.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlModeRx.BlendFactor = 1.0!
        Me.pnlModeRx.BlendPosition = 0.5!
        Me.pnlModeRx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlModeRx.BorderWidth = 1.0!
        Me.pnlModeRx.Curvature = 2
        Me.pnlModeRx.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlModeRx.ForeColor = System.Drawing.Color.Khaki
        Me.pnlModeRx.Location = New System.Drawing.Point(217, 8)
        Me.pnlModeRx.Name = "pnlModeRx"
        Me.pnlModeRx.PreventMouseWheelScroll = False
        Me.pnlModeRx.Size = New System.Drawing.Size(36, 11)
        Me.pnlModeRx.TabIndex = 305
        Me.pnlModeRx.Text = "DVBS"
        Me.pnlModeRx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlModeRx.TextMarginHorizontal = 1
        Me.pnlModeRx.TextMarginVertical = -1
        '
        'slblFreqError
        '
        Me.slblFreqError.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.slblFreqError.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblFreqError.BlendFactor = 1.0!
        Me.slblFreqError.BlendPosition = 0.5!
        Me.slblFreqError.BorderWidth = 1.0!
        Me.slblFreqError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblFreqError.Location = New System.Drawing.Point(61, 74)
        Me.slblFreqError.Name = "slblFreqError"
        Me.slblFreqError.PreventMouseWheelScroll = False
        Me.slblFreqError.ShowAsNormalLabel = False
        Me.slblFreqError.Size = New System.Drawing.Size(70, 14)
        Me.slblFreqError.TabIndex = 298
        Me.slblFreqError.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblFreqError.TextMarginHorizontal = 0
        Me.slblFreqError.TextMarginVertical = 0
        Me.slblFreqError.VarName = "Freq Error"
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 74)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 13)
        Me.Label25.TabIndex = 297
        Me.Label25.Text = "Freq Error"
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 58)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(41, 13)
        Me.Label26.TabIndex = 296
        Me.Label26.Text = "RS Ber"
        '
        'slblRsBer
        '
        Me.slblRsBer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.slblRsBer.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblRsBer.BlendFactor = 1.0!
        Me.slblRsBer.BlendPosition = 0.5!
        Me.slblRsBer.BorderWidth = 1.0!
        Me.slblRsBer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblRsBer.Location = New System.Drawing.Point(61, 58)
        Me.slblRsBer.Name = "slblRsBer"
        Me.slblRsBer.PreventMouseWheelScroll = False
        Me.slblRsBer.ShowAsNormalLabel = False
        Me.slblRsBer.Size = New System.Drawing.Size(70, 14)
        Me.slblRsBer.TabIndex = 295
        Me.slblRsBer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblRsBer.TextMarginHorizontal = 0
        Me.slblRsBer.TextMarginVertical = 0
        Me.slblRsBer.VarName = "RS Ber"
        '
        'slblMER
        '
        Me.slblMER.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.slblMER.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblMER.BlendFactor = 1.0!
        Me.slblMER.BlendPosition = 0.5!
        Me.slblMER.BorderWidth = 1.0!
        Me.slblMER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblMER.Location = New System.Drawing.Point(61, 42)
        Me.slblMER.Name = "slblMER"
        Me.slblMER.PreventMouseWheelScroll = False
        Me.slblMER.ShowAsNormalLabel = False
        Me.slblMER.Size = New System.Drawing.Size(70, 14)
        Me.slblMER.TabIndex = 294
        Me.slblMER.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblMER.TextMarginHorizontal = 0
        Me.slblMER.TextMarginVertical = 0
        Me.slblMER.VarName = "MER"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(8, 42)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(31, 13)
        Me.Label24.TabIndex = 293
        Me.Label24.Text = "MER"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 26)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 13)
        Me.Label23.TabIndex = 292
        Me.Label23.Text = "State"
        '
        'slblDemodLock
        '
        Me.slblDemodLock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.slblDemodLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblDemodLock.BlendFactor = 1.0!
        Me.slblDemodLock.BlendPosition = 0.5!
        Me.slblDemodLock.BorderWidth = 1.0!
        Me.slblDemodLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblDemodLock.Location = New System.Drawing.Point(61, 26)
        Me.slblDemodLock.Name = "slblDemodLock"
        Me.slblDemodLock.PreventMouseWheelScroll = False
        Me.slblDemodLock.ShowAsNormalLabel = False
        Me.slblDemodLock.Size = New System.Drawing.Size(70, 14)
        Me.slblDemodLock.TabIndex = 290
        Me.slblDemodLock.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblDemodLock.TextMarginHorizontal = 0
        Me.slblDemodLock.TextMarginVertical = 0
        Me.slblDemodLock.VarName = "Demod Lock"
        '
        'lblIfTxLevel
        '
        Me.lblIfTxLevel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblIfTxLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblIfTxLevel.BlendFactor = 1.0!
        Me.lblIfTxLevel.BlendPosition = 0.5!
        Me.lblIfTxLevel.BorderWidth = 1.0!
        Me.lblIfTxLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIfTxLevel.Location = New System.Drawing.Point(538, 38)
        Me.lblIfTxLevel.Name = "lblIfTxLevel"
        Me.lblIfTxLevel.PreventMouseWheelScroll = False
        Me.lblIfTxLevel.ShowAsNormalLabel = False
        Me.lblIfTxLevel.Size = New System.Drawing.Size(70, 14)
        Me.lblIfTxLevel.TabIndex = 289
        Me.lblIfTxLevel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblIfTxLevel.TextMarginHorizontal = 0
        Me.lblIfTxLevel.TextMarginVertical = 0
        Me.lblIfTxLevel.VarName = "IF Tx Level"
        '
        '_ShapeControl65
        '
        Me._ShapeControl65.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl65.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl65.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl65.BorderWidth = 3
        Me._ShapeControl65.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl65.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl65.Location = New System.Drawing.Point(535, 53)
        Me._ShapeControl65.Name = "_ShapeControl65"
        Me._ShapeControl65.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl65.Size = New System.Drawing.Size(281, 1)
        Me._ShapeControl65.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl65.TabIndex = 288
        Me._ShapeControl65.UseGradient = False
        '
        '_ShapeControl74
        '
        Me._ShapeControl74.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl74.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl74.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl74.BorderWidth = 4
        Me._ShapeControl74.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl74.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl74.Location = New System.Drawing.Point(217, 357)
        Me._ShapeControl74.Name = "_ShapeControl74"
        Me._ShapeControl74.Shape = MyControls.ShapeControl.ShapeType.CornerBL
        Me._ShapeControl74.Size = New System.Drawing.Size(8, 9)
        Me._ShapeControl74.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl74.TabIndex = 234
        Me._ShapeControl74.UseGradient = False
        '
        '_ShapeControl73
        '
        Me._ShapeControl73.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl73.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl73.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl73.BorderWidth = 3
        Me._ShapeControl73.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl73.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl73.Location = New System.Drawing.Point(221, 365)
        Me._ShapeControl73.Name = "_ShapeControl73"
        Me._ShapeControl73.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl73.Size = New System.Drawing.Size(1, 225)
        Me._ShapeControl73.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl73.TabIndex = 287
        Me._ShapeControl73.UseGradient = False
        '
        'lblLanMode
        '
        Me.lblLanMode.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblLanMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblLanMode.BlendFactor = 1.0!
        Me.lblLanMode.BlendPosition = 0.5!
        Me.lblLanMode.BorderWidth = 1.0!
        Me.lblLanMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLanMode.Location = New System.Drawing.Point(82, 322)
        Me.lblLanMode.Name = "lblLanMode"
        Me.lblLanMode.PreventMouseWheelScroll = False
        Me.lblLanMode.ShowAsNormalLabel = False
        Me.lblLanMode.Size = New System.Drawing.Size(83, 14)
        Me.lblLanMode.TabIndex = 286
        Me.lblLanMode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblLanMode.TextMarginHorizontal = 0
        Me.lblLanMode.TextMarginVertical = 0
        Me.lblLanMode.VarName = "LAN Mode"
        '
        '_ShapeControl77
        '
        Me._ShapeControl77.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl77.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl77.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl77.BorderWidth = 3
        Me._ShapeControl77.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl77.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl77.Location = New System.Drawing.Point(221, 589)
        Me._ShapeControl77.Name = "_ShapeControl77"
        Me._ShapeControl77.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl77.Size = New System.Drawing.Size(494, 1)
        Me._ShapeControl77.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl77.TabIndex = 285
        Me._ShapeControl77.UseGradient = False
        '
        '_ShapeControl76
        '
        Me._ShapeControl76.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl76.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl76.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl76.BorderWidth = 4
        Me._ShapeControl76.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl76.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl76.Location = New System.Drawing.Point(70, 333)
        Me._ShapeControl76.Name = "_ShapeControl76"
        Me._ShapeControl76.Shape = MyControls.ShapeControl.ShapeType.CornerBL_BR
        Me._ShapeControl76.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl76.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl76.TabIndex = 283
        Me._ShapeControl76.UseGradient = False
        '
        '_ShapeControl72
        '
        Me._ShapeControl72.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl72.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl72.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl72.BorderWidth = 3
        Me._ShapeControl72.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl72.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl72.Location = New System.Drawing.Point(715, 338)
        Me._ShapeControl72.Name = "_ShapeControl72"
        Me._ShapeControl72.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl72.Size = New System.Drawing.Size(1, 252)
        Me._ShapeControl72.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl72.TabIndex = 281
        Me._ShapeControl72.UseGradient = False
        '
        '_ShapeControl71
        '
        Me._ShapeControl71.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl71.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl71.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl71.BorderWidth = 3
        Me._ShapeControl71.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl71.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl71.Location = New System.Drawing.Point(535, 338)
        Me._ShapeControl71.Name = "_ShapeControl71"
        Me._ShapeControl71.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl71.Size = New System.Drawing.Size(180, 1)
        Me._ShapeControl71.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl71.TabIndex = 280
        Me._ShapeControl71.UseGradient = False
        '
        'pnlPort
        '
        Me.pnlPort.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlPort.BlendFactor = 1.0!
        Me.pnlPort.BlendPosition = 0.5!
        Me.pnlPort.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPort.BorderWidth = 1.0!
        Me.pnlPort.Curvature = 8
        Me.pnlPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPort.Location = New System.Drawing.Point(20, 329)
        Me.pnlPort.Name = "pnlPort"
        Me.pnlPort.PreventMouseWheelScroll = False
        Me.pnlPort.Size = New System.Drawing.Size(51, 15)
        Me.pnlPort.TabIndex = 279
        Me.pnlPort.Text = "ETH"
        Me.pnlPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlPort.TextMarginHorizontal = -1
        Me.pnlPort.TextMarginVertical = 1
        '
        '_ShapeControl67
        '
        Me._ShapeControl67.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class
