Partial Class DTX2IPanel
    Inherits GraphicPanel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DTX2IPanel))
        Me.sbtGPS = New SetButton()
        Me.sbtRfPart = New SetButton()
        Me.sbtAsiSwitch = New SetButton()
        Me._ShapeControl42 = New MyShapeControl()
        Me._ShapeControl41 = New MyShapeControl()
        Me.MyPanel2 = New MyControls.MyPanel()
        Me._ShapeControl40 = New MyShapeControl()
        Me._ShapeControl39 = New MyShapeControl()
        Me._ShapeControl38 = New MyShapeControl()
        Me._ShapeControl37 = New MyShapeControl()
        Me.pnlGPS = New MyControls.MyPanel()
        Me.StateLabel24 = New StateLabel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.StateLabel25 = New StateLabel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.StateLabel26 = New StateLabel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me._ShapeControl36 = New MyShapeControl()
        Me.MyPanel9 = New MyControls.MyPanel()
        Me._ShapeControl33 = New MyShapeControl()
        Me._ShapeControl34 = New MyShapeControl()
        Me._ShapeControl14 = New MyShapeControl()
        Me._ShapeControl13 = New MyShapeControl()
        Me._ShapeControl9 = New MyShapeControl()
        Me._ShapeControl10 = New MyShapeControl()
        Me._ShapeControl8 = New MyShapeControl()
        Me._ShapeControl7 = New MyShapeControl()
        Me._ShapeControl6 = New MyShapeControl()
        Me._ShapeControl5 = New MyShapeControl()
        Me.pnlPort = New MyControls.MyPanel()
        Me._ShapeControl32 = New MyShapeControl()
        Me._ShapeControl31 = New MyShapeControl()
        Me._ShapeControl30 = New MyShapeControl()
        Me._ShapeControl29 = New MyShapeControl()
        Me._ShapeControl28 = New MyShapeControl()
        Me._ShapeControl27 = New MyShapeControl()
        Me._ShapeControl24 = New MyShapeControl()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me._ShapeControl26 = New MyShapeControl()
        Me._ShapeControl25 = New MyShapeControl()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.pnlRfPart = New MyControls.MyPanel()
        Me._ShapeControl35 = New MyShapeControl()
        Me.pnlPrecorrector = New MyControls.MyPanel()
        Me.sbtPrecorrector = New SetButton()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.StateLabel21 = New StateLabel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.StateLabel22 = New StateLabel()
        Me.StateLabel18 = New StateLabel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.StateLabel19 = New StateLabel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.StateLabel20 = New StateLabel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me._ShapeControl23 = New MyShapeControl()
        Me._ShapeControl22 = New MyShapeControl()
        Me._ShapeControl21 = New MyShapeControl()
        Me._ShapeControl20 = New MyShapeControl()
        Me.Label24 = New System.Windows.Forms.Label()
        Me._ShapeControl19 = New MyShapeControl()
        Me.Label23 = New System.Windows.Forms.Label()
        Me._ShapeControl17 = New MyShapeControl()
        Me._ShapeControl18 = New MyShapeControl()
        Me._ShapeControl16 = New MyShapeControl()
        Me._ShapeControl15 = New MyShapeControl()
        Me.pnlModulator = New MyControls.MyPanel()
        Me.sbtModulator = New SetButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.BtsArrow = New MyShapeControl()
        Me.pnlLayerC = New MyControls.MyPanel()
        Me.sbtLayerC = New SetButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblBitrateC = New StateLabel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblStateC = New StateLabel()
        Me.lblEmergency = New StateLabel()
        Me.BtsLine = New MyShapeControl()
        Me.pnlLayerB = New MyControls.MyPanel()
        Me.sbtLayerB = New SetButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblBitrateB = New StateLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblStateB = New StateLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlSFN = New MyControls.MyPanel()
        Me.pnlSfnMode = New MyControls.MyPanel()
        Me.sbtSFN = New SetButton()
        Me.lblDynDly = New StateLabel()
        Me.lblIIPOfsDly = New StateLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblIIPMaxDly = New StateLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblStaticDly = New StateLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblSynchId = New StateLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Ts1Arrow = New MyShapeControl()
        Me.Ts1Line = New MyShapeControl()
        Me.Ts2Arrow = New MyShapeControl()
        Me.Ts2Line = New MyShapeControl()
        Me.Ts3Arrow = New MyShapeControl()
        Me.Ts3Line = New MyShapeControl()
        Me.pnlLayerA = New MyControls.MyPanel()
        Me.sbtLayerA = New SetButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblBitrateA = New StateLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblStateA = New StateLabel()
        Me.lblTS3 = New StateLabel()
        Me.lblTS2 = New StateLabel()
        Me.lblModulatorState = New StateLabel()
        Me.lblTS1 = New StateLabel()
        Me.lblBTS = New StateLabel()
        Me.pnlAroundLayers = New MyControls.MyPanel()
        Me._ShapeControl3 = New MyShapeControl()
        Me._ShapeControl4 = New MyShapeControl()
        Me._ShapeControl1 = New MyShapeControl()
        Me._ShapeControl2 = New MyShapeControl()
        Me._ShapeControl12 = New MyShapeControl()
        Me._ShapeControl11 = New MyShapeControl()
        Me.pnlASW = New MyControls.MyPanel()
        Me.lblAswIn3 = New StateLabel()
        Me.lblMpaIn6 = New System.Windows.Forms.Label()
        Me.lblAswIn2 = New StateLabel()
        Me.lblMpaIn5 = New System.Windows.Forms.Label()
        Me.lblAswIn1 = New StateLabel()
        Me.lblMpaIn4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblSfpTx2State = New StateLabel()
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.lblRamDisk = New System.Windows.Forms.Label()
        Me.lblDSP = New System.Windows.Forms.Label()
        Me.lblBoardTemp = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFPGA = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCPLD = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlRouter = New MyControls.MyPanel()
        Me.OutputPort1 = New OutputPort()
        Me.InputPort1 = New InputPort()
        Me.AswIn1Port = New InputPort()
        Me.IntTx2Port = New InputPort()
        Me.IntTx1Port = New InputPort()
        Me.IntRx2Port = New OutputPort()
        Me.IntRx1Port = New OutputPort()
        Me.SfpTx2Port = New InputPort()
        Me.SfpRx2Port = New OutputPort()
        Me.SfpTx1Port = New InputPort()
        Me.SfpRx1Port = New OutputPort()
        Me.trPanel = New System.Windows.Forms.Label()
        Me.AswIn2Port = New InputPort()
        Me.AswIn3Port = New InputPort()
        Me.InputPort2 = New InputPort()
        Me.InputPort3 = New InputPort()
        Me.InputPort4 = New InputPort()
        Me.lblInt2StateTx = New StateLabel()
        Me.lblInt1StateTx = New StateLabel()
        Me.lblSfpTx1State = New StateLabel()
        Me.lblInt2StateRx = New StateLabel()
        Me.lblInt1StateRx = New StateLabel()
        Me.lblSfpRx2State = New StateLabel()
        Me.lblSfpRx1State = New StateLabel()
        Me._ShapeControl59 = New MyShapeControl()
        Me.Sfp1InputPortInterface = New InputPortInterface()
        Me.Sfp2InputPortInterface = New InputPortInterface()
        Me.Int1InputPortInterface = New InputPortInterface()
        Me.Int2InputPortInterface = New InputPortInterface()
        Me.Sfp1OutputPortInterface = New OutputPortInterface()
        Me.Sfp2OutputPortInterface = New OutputPortInterface()
        Me.Int1OutputPortInterface = New OutputPortInterface()
        Me.Int2OutputPortInterface = New OutputPortInterface()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tmrPaintConnections = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlGPS.SuspendLayout()
        Me.pnlRfPart.SuspendLayout()
        Me.pnlPrecorrector.SuspendLayout()
        Me.pnlModulator.SuspendLayout()
        Me.pnlLayerC.SuspendLayout()
        Me.pnlLayerB.SuspendLayout()
        Me.pnlSFN.SuspendLayout()
        Me.pnlLayerA.SuspendLayout()
        Me.pnlASW.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.pnlRouter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sbtGPS
        '
        Me.sbtGPS.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.sbtGPS.BackColor = System.Drawing.Color.BurlyWood
        Me.sbtGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtGPS.Image = CType(resources.GetObject("sbtGPS.Image"), System.Drawing.Image)
        Me.sbtGPS.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtGPS.Location = New System.Drawing.Point(593, 514)
        Me.sbtGPS.Name = "sbtGPS"
        Me.sbtGPS.Size = New System.Drawing.Size(18, 15)
        Me.sbtGPS.TabIndex = 461
        Me.sbtGPS.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtGPS.TextMarginHorizontal = 0
        Me.sbtGPS.TextMarginVertical = 0
        '
        'sbtRfPart
        '
        Me.sbtRfPart.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.sbtRfPart.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.sbtRfPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtRfPart.Image = CType(resources.GetObject("sbtRfPart.Image"), System.Drawing.Image)
        Me.sbtRfPart.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtRfPart.Location = New System.Drawing.Point(593, 352)
        Me.sbtRfPart.Name = "sbtRfPart"
        Me.sbtRfPart.Size = New System.Drawing.Size(18, 15)
        Me.sbtRfPart.TabIndex = 460
        Me.sbtRfPart.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtRfPart.TextMarginHorizontal = 0
        Me.sbtRfPart.TextMarginVertical = 0
        '
        'sbtAsiSwitch
        '
        Me.sbtAsiSwitch.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.sbtAsiSwitch.BackColor = System.Drawing.Color.FromArgb(135, 236, 255)
        Me.sbtAsiSwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtAsiSwitch.Image = CType(resources.GetObject("sbtAsiSwitch.Image"), System.Drawing.Image)
        Me.sbtAsiSwitch.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtAsiSwitch.Location = New System.Drawing.Point(612, 217)
        Me.sbtAsiSwitch.Name = "sbtAsiSwitch"
        Me.sbtAsiSwitch.Size = New System.Drawing.Size(18, 15)
        Me.sbtAsiSwitch.TabIndex = 459
        Me.sbtAsiSwitch.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtAsiSwitch.TextMarginHorizontal = 0
        Me.sbtAsiSwitch.TextMarginVertical = 0
        '
        '_ShapeControl42
        '
        Me._ShapeControl42.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl42.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl42.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl42.BorderWidth = 3
        Me._ShapeControl42.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl42.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl42.Location = New System.Drawing.Point(751, 548)
        Me._ShapeControl42.Name = "_ShapeControl42"
        Me._ShapeControl42.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl42.Size = New System.Drawing.Size(62, 1)
        Me._ShapeControl42.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl42.TabIndex = 353
        Me._ShapeControl42.UseGradient = False
        '
        '_ShapeControl41
        '
        Me._ShapeControl41.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl41.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl41.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl41.BorderWidth = 4
        Me._ShapeControl41.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl41.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl41.Location = New System.Drawing.Point(742, 544)
        Me._ShapeControl41.Name = "_ShapeControl41"
        Me._ShapeControl41.Shape = MyControls.ShapeControl.ShapeType.TriangleLeft
        Me._ShapeControl41.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl41.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl41.TabIndex = 352
        Me._ShapeControl41.UseGradient = False
        '
        'MyPanel2
        '
        Me.MyPanel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel2.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
        Me.MyPanel2.BlendFactor = 1.0!
        Me.MyPanel2.BlendPosition = 0.5!
        Me.MyPanel2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel2.BorderWidth = 1.0!
        Me.MyPanel2.Curvature = 8
        Me.MyPanel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel2.Location = New System.Drawing.Point(812, 541)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.PreventMouseWheelScroll = False
        Me.MyPanel2.Size = New System.Drawing.Size(52, 15)
        Me.MyPanel2.TabIndex = 338
        Me.MyPanel2.Text = "GPS IN"
        Me.MyPanel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel2.TextMarginHorizontal = -2
        Me.MyPanel2.TextMarginVertical = 1
        '
        '_ShapeControl40
        '
        Me._ShapeControl40.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl40.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl40.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl40.BorderWidth = 3
        Me._ShapeControl40.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl40.Location = New System.Drawing.Point(665, 501)
        Me._ShapeControl40.Name = "_ShapeControl40"
        Me._ShapeControl40.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl40.Size = New System.Drawing.Size(1, 10)
        Me._ShapeControl40.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl40.TabIndex = 351
        Me._ShapeControl40.UseGradient = False
        '
        '_ShapeControl39
        '
        Me._ShapeControl39.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl39.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl39.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl39.BorderWidth = 4
        Me._ShapeControl39.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl39.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl39.Location = New System.Drawing.Point(661, 492)
        Me._ShapeControl39.Name = "_ShapeControl39"
        Me._ShapeControl39.Shape = MyControls.ShapeControl.ShapeType.TriangleUp
        Me._ShapeControl39.Size = New System.Drawing.Size(8, 9)
        Me._ShapeControl39.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl39.TabIndex = 350
        Me._ShapeControl39.UseGradient = False
        '
        '_ShapeControl38
        '
        Me._ShapeControl38.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl38.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl38.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl38.BorderWidth = 3
        Me._ShapeControl38.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl38.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl38.Location = New System.Drawing.Point(567, 548)
        Me._ShapeControl38.Name = "_ShapeControl38"
        Me._ShapeControl38.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl38.Size = New System.Drawing.Size(21, 1)
        Me._ShapeControl38.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl38.TabIndex = 349
        Me._ShapeControl38.UseGradient = False
        '
        '_ShapeControl37
        '
        Me._ShapeControl37.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl37.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl37.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl37.BorderWidth = 4
        Me._ShapeControl37.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl37.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl37.Location = New System.Drawing.Point(558, 544)
        Me._ShapeControl37.Name = "_ShapeControl37"
        Me._ShapeControl37.Shape = MyControls.ShapeControl.ShapeType.TriangleLeft
        Me._ShapeControl37.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl37.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl37.TabIndex = 348
        Me._ShapeControl37.UseGradient = False
        '
        'pnlGPS
        '
        Me.pnlGPS.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlGPS.BackColor = System.Drawing.Color.BurlyWood
        Me.pnlGPS.BlendFactor = 1.0!
        Me.pnlGPS.BlendPosition = 0.5!
        Me.pnlGPS.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlGPS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGPS.BorderWidth = 1.5!
        Me.pnlGPS.Controls.Add(Me.StateLabel24)
        Me.pnlGPS.Controls.Add(Me.Label33)
        Me.pnlGPS.Controls.Add(Me.StateLabel25)
        Me.pnlGPS.Controls.Add(Me.Label34)
        Me.pnlGPS.Controls.Add(Me.StateLabel26)
        Me.pnlGPS.Controls.Add(Me.Label35)
        Me.pnlGPS.Curvature = 4
        Me.pnlGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlGPS.Location = New System.Drawing.Point(588, 509)
        Me.pnlGPS.Name = "pnlGPS"
        Me.pnlGPS.PreventMouseWheelScroll = False
        Me.pnlGPS.Size = New System.Drawing.Size(155, 76)
        Me.pnlGPS.TabIndex = 347
        Me.pnlGPS.Text = "GPS"
        Me.pnlGPS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlGPS.TextMarginHorizontal = 0
        Me.pnlGPS.TextMarginVertical = 6
        '
        'StateLabel24
        '
        Me.StateLabel24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StateLabel24.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.StateLabel24.BlendFactor = 1.0!
        Me.StateLabel24.BlendPosition = 0.5!
        Me.StateLabel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel24.BorderWidth = 1.0!
        Me.StateLabel24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel24.Location = New System.Drawing.Point(67, 55)
        Me.StateLabel24.Name = "StateLabel24"
        Me.StateLabel24.PreventMouseWheelScroll = False
        Me.StateLabel24.ShowAsNormalLabel = False
        Me.StateLabel24.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel24.TabIndex = 306
        Me.StateLabel24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel24.TextMarginHorizontal = 0
        Me.StateLabel24.TextMarginVertical = 0
        Me.StateLabel24.VarName = "Sat"
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(15, 23)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(36, 13)
        Me.Label33.TabIndex = 148
        Me.Label33.Text = "VCXO"
        '
        'StateLabel25
        '
        Me.StateLabel25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StateLabel25.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.StateLabel25.BlendFactor = 1.0!
        Me.StateLabel25.BlendPosition = 0.5!
        Me.StateLabel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel25.BorderWidth = 1.0!
        Me.StateLabel25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel25.Location = New System.Drawing.Point(67, 39)
        Me.StateLabel25.Name = "StateLabel25"
        Me.StateLabel25.PreventMouseWheelScroll = False
        Me.StateLabel25.ShowAsNormalLabel = False
        Me.StateLabel25.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel25.TabIndex = 305
        Me.StateLabel25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel25.TextMarginHorizontal = 0
        Me.StateLabel25.TextMarginVertical = 0
        Me.StateLabel25.VarName = "Ref State"
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(15, 39)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 13)
        Me.Label34.TabIndex = 146
        Me.Label34.Text = "Ref State"
        '
        'StateLabel26
        '
        Me.StateLabel26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StateLabel26.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.StateLabel26.BlendFactor = 1.0!
        Me.StateLabel26.BlendPosition = 0.5!
        Me.StateLabel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel26.BorderWidth = 1.0!
        Me.StateLabel26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel26.Location = New System.Drawing.Point(67, 23)
        Me.StateLabel26.Name = "StateLabel26"
        Me.StateLabel26.PreventMouseWheelScroll = False
        Me.StateLabel26.ShowAsNormalLabel = False
        Me.StateLabel26.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel26.TabIndex = 304
        Me.StateLabel26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel26.TextMarginHorizontal = 0
        Me.StateLabel26.TextMarginVertical = 0
        Me.StateLabel26.VarName = "VCXO"
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(15, 55)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(23, 13)
        Me.Label35.TabIndex = 144
        Me.Label35.Text = "Sat"
        '
        '_ShapeControl36
        '
        Me._ShapeControl36.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl36.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl36.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl36.BorderWidth = 3
        Me._ShapeControl36.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl36.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl36.Location = New System.Drawing.Point(734, 463)
        Me._ShapeControl36.Name = "_ShapeControl36"
        Me._ShapeControl36.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl36.Size = New System.Drawing.Size(79, 1)
        Me._ShapeControl36.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl36.TabIndex = 346
        Me._ShapeControl36.UseGradient = False
        '
        'MyPanel9
        '
        Me.MyPanel9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel9.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
        Me.MyPanel9.BlendFactor = 1.0!
        Me.MyPanel9.BlendPosition = 0.5!
        Me.MyPanel9.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel9.BorderWidth = 1.0!
        Me.MyPanel9.Curvature = 8
        Me.MyPanel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel9.Location = New System.Drawing.Point(812, 456)
        Me.MyPanel9.Name = "MyPanel9"
        Me.MyPanel9.PreventMouseWheelScroll = False
        Me.MyPanel9.Size = New System.Drawing.Size(52, 15)
        Me.MyPanel9.TabIndex = 337
        Me.MyPanel9.Text = "RF IN"
        Me.MyPanel9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel9.TextMarginHorizontal = 0
        Me.MyPanel9.TextMarginVertical = 1
        '
        '_ShapeControl33
        '
        Me._ShapeControl33.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl33.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl33.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl33.BorderWidth = 4
        Me._ShapeControl33.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl33.Location = New System.Drawing.Point(803, 416)
        Me._ShapeControl33.Name = "_ShapeControl33"
        Me._ShapeControl33.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl33.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl33.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl33.TabIndex = 344
        Me._ShapeControl33.UseGradient = False
        '
        '_ShapeControl34
        '
        Me._ShapeControl34.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl34.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl34.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl34.BorderWidth = 3
        Me._ShapeControl34.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl34.Location = New System.Drawing.Point(743, 420)
        Me._ShapeControl34.Name = "_ShapeControl34"
        Me._ShapeControl34.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl34.Size = New System.Drawing.Size(66, 1)
        Me._ShapeControl34.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl34.TabIndex = 345
        Me._ShapeControl34.UseGradient = False
        '
        '_ShapeControl14
        '
        Me._ShapeControl14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl14.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl14.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl14.BorderWidth = 3
        Me._ShapeControl14.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl14.Location = New System.Drawing.Point(79, 473)
        Me._ShapeControl14.Name = "_ShapeControl14"
        Me._ShapeControl14.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl14.Size = New System.Drawing.Size(27, 5)
        Me._ShapeControl14.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl14.TabIndex = 343
        Me._ShapeControl14.UseGradient = False
        '
        '_ShapeControl13
        '
        Me._ShapeControl13.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl13.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl13.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl13.BorderWidth = 3
        Me._ShapeControl13.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl13.Location = New System.Drawing.Point(79, 326)
        Me._ShapeControl13.Name = "_ShapeControl13"
        Me._ShapeControl13.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl13.Size = New System.Drawing.Size(5, 148)
        Me._ShapeControl13.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl13.TabIndex = 342
        Me._ShapeControl13.UseGradient = False
        '
        '_ShapeControl9
        '
        Me._ShapeControl9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl9.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl9.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl9.BorderWidth = 4
        Me._ShapeControl9.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl9.Location = New System.Drawing.Point(579, 416)
        Me._ShapeControl9.Name = "_ShapeControl9"
        Me._ShapeControl9.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl9.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl9.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl9.TabIndex = 340
        Me._ShapeControl9.UseGradient = False
        '
        '_ShapeControl10
        '
        Me._ShapeControl10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl10.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl10.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl10.BorderWidth = 3
        Me._ShapeControl10.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl10.Location = New System.Drawing.Point(559, 420)
        Me._ShapeControl10.Name = "_ShapeControl10"
        Me._ShapeControl10.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl10.Size = New System.Drawing.Size(20, 1)
        Me._ShapeControl10.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl10.TabIndex = 341
        Me._ShapeControl10.UseGradient = False
        '
        '_ShapeControl8
        '
        Me._ShapeControl8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl8.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl8.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl8.BorderWidth = 4
        Me._ShapeControl8.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl8.Location = New System.Drawing.Point(156, 545)
        Me._ShapeControl8.Name = "_ShapeControl8"
        Me._ShapeControl8.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl8.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl8.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl8.TabIndex = 339
        Me._ShapeControl8.UseGradient = False
        '
        '_ShapeControl7
        '
        Me._ShapeControl7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl7.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl7.BorderWidth = 4
        Me._ShapeControl7.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl7.Location = New System.Drawing.Point(156, 484)
        Me._ShapeControl7.Name = "_ShapeControl7"
        Me._ShapeControl7.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl7.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl7.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl7.TabIndex = 338
        Me._ShapeControl7.UseGradient = False
        '
        '_ShapeControl6
        '
        Me._ShapeControl6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl6.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl6.BorderWidth = 4
        Me._ShapeControl6.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl6.Location = New System.Drawing.Point(156, 423)
        Me._ShapeControl6.Name = "_ShapeControl6"
        Me._ShapeControl6.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl6.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl6.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl6.TabIndex = 337
        Me._ShapeControl6.UseGradient = False
        '
        '_ShapeControl5
        '
        Me._ShapeControl5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl5.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl5.BorderWidth = 4
        Me._ShapeControl5.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl5.Location = New System.Drawing.Point(156, 396)
        Me._ShapeControl5.Name = "_ShapeControl5"
        Me._ShapeControl5.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl5.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl5.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl5.TabIndex = 326
        Me._ShapeControl5.UseGradient = False
        '
        'pnlPort
        '
        Me.pnlPort.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlPort.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
        Me.pnlPort.BlendFactor = 1.0!
        Me.pnlPort.BlendPosition = 0.5!
        Me.pnlPort.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPort.BorderWidth = 1.0!
        Me.pnlPort.Curvature = 8
        Me.pnlPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPort.Location = New System.Drawing.Point(812, 412)
        Me.pnlPort.Name = "pnlPort"
        Me.pnlPort.PreventMouseWheelScroll = False
        Me.pnlPort.Size = New System.Drawing.Size(52, 15)
        Me.pnlPort.TabIndex = 336
        Me.pnlPort.Text = "RF OUT"
        Me.pnlPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlPort.TextMarginHorizontal = 0
        Me.pnlPort.TextMarginVertical = 1
        '
        '_ShapeControl32
        '
        Me._ShapeControl32.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl32.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl32.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl32.BorderWidth = 3
        Me._ShapeControl32.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl32.Location = New System.Drawing.Point(84, 326)
        Me._ShapeControl32.Name = "_ShapeControl32"
        Me._ShapeControl32.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl32.Size = New System.Drawing.Size(697, 5)
        Me._ShapeControl32.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl32.TabIndex = 333
        Me._ShapeControl32.UseGradient = False
        '
        '_ShapeControl31
        '
        Me._ShapeControl31.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl31.BackColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl31.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl31.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl31.BorderWidth = 4
        Me._ShapeControl31.CenterColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl31.Location = New System.Drawing.Point(106, 399)
        Me._ShapeControl31.Name = "_ShapeControl31"
        Me._ShapeControl31.Shape = MyControls.ShapeControl.ShapeType.LeftBrace
        Me._ShapeControl31.Size = New System.Drawing.Size(7, 151)
        Me._ShapeControl31.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl31.TabIndex = 332
        Me._ShapeControl31.UseGradient = False
        '
        '_ShapeControl30
        '
        Me._ShapeControl30.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl30.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl30.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl30.BorderWidth = 3
        Me._ShapeControl30.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl30.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl30.Location = New System.Drawing.Point(113, 549)
        Me._ShapeControl30.Name = "_ShapeControl30"
        Me._ShapeControl30.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl30.Size = New System.Drawing.Size(43, 1)
        Me._ShapeControl30.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl30.TabIndex = 331
        Me._ShapeControl30.UseGradient = False
        '
        '_ShapeControl29
        '
        Me._ShapeControl29.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl29.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl29.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl29.BorderWidth = 3
        Me._ShapeControl29.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl29.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl29.Location = New System.Drawing.Point(113, 488)
        Me._ShapeControl29.Name = "_ShapeControl29"
        Me._ShapeControl29.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl29.Size = New System.Drawing.Size(43, 1)
        Me._ShapeControl29.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl29.TabIndex = 330
        Me._ShapeControl29.UseGradient = False
        '
        '_ShapeControl28
        '
        Me._ShapeControl28.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl28.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl28.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl28.BorderWidth = 3
        Me._ShapeControl28.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl28.Location = New System.Drawing.Point(113, 427)
        Me._ShapeControl28.Name = "_ShapeControl28"
        Me._ShapeControl28.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl28.Size = New System.Drawing.Size(43, 1)
        Me._ShapeControl28.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl28.TabIndex = 329
        Me._ShapeControl28.UseGradient = False
        '
        '_ShapeControl27
        '
        Me._ShapeControl27.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl27.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl27.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl27.BorderWidth = 3
        Me._ShapeControl27.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl27.Location = New System.Drawing.Point(113, 400)
        Me._ShapeControl27.Name = "_ShapeControl27"
        Me._ShapeControl27.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl27.Size = New System.Drawing.Size(43, 1)
        Me._ShapeControl27.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl27.TabIndex = 328
        Me._ShapeControl27.UseGradient = False
        '
        '_ShapeControl24
        '
        Me._ShapeControl24.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl24.BackColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl24.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl24.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl24.BorderWidth = 4
        Me._ShapeControl24.CenterColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl24.Location = New System.Drawing.Point(606, 154)
        Me._ShapeControl24.Name = "_ShapeControl24"
        Me._ShapeControl24.Shape = MyControls.ShapeControl.ShapeType.RightBrace
        Me._ShapeControl24.Size = New System.Drawing.Size(7, 56)
        Me._ShapeControl24.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl24.TabIndex = 321
        Me._ShapeControl24.UseGradient = False
        '
        'Label32
        '
        Me.Label32.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(563, 196)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(43, 13)
        Me.Label32.TabIndex = 327
        Me.Label32.Text = "Layer C"
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(563, 178)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 13)
        Me.Label31.TabIndex = 326
        Me.Label31.Text = "Layer B"
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(563, 142)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(28, 13)
        Me.Label29.TabIndex = 324
        Me.Label29.Text = "BTS"
        '
        '_ShapeControl26
        '
        Me._ShapeControl26.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl26.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl26.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl26.BorderWidth = 3
        Me._ShapeControl26.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl26.Location = New System.Drawing.Point(776, 180)
        Me._ShapeControl26.Name = "_ShapeControl26"
        Me._ShapeControl26.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl26.Size = New System.Drawing.Size(5, 148)
        Me._ShapeControl26.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl26.TabIndex = 323
        Me._ShapeControl26.UseGradient = False
        '
        '_ShapeControl25
        '
        Me._ShapeControl25.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl25.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl25.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl25.BorderWidth = 3
        Me._ShapeControl25.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl25.Location = New System.Drawing.Point(613, 180)
        Me._ShapeControl25.Name = "_ShapeControl25"
        Me._ShapeControl25.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl25.Size = New System.Drawing.Size(168, 5)
        Me._ShapeControl25.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl25.TabIndex = 322
        Me._ShapeControl25.UseGradient = False
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(114, 535)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 13)
        Me.Label25.TabIndex = 297
        Me.Label25.Text = "Layer C"
        '
        'pnlRfPart
        '
        Me.pnlRfPart.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlRfPart.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.pnlRfPart.BlendFactor = 1.0!
        Me.pnlRfPart.BlendPosition = 0.5!
        Me.pnlRfPart.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlRfPart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRfPart.BorderWidth = 1.5!
        Me.pnlRfPart.Controls.Add(Me._ShapeControl35)
        Me.pnlRfPart.Controls.Add(Me.pnlPrecorrector)
        Me.pnlRfPart.Controls.Add(Me.StateLabel18)
        Me.pnlRfPart.Controls.Add(Me.Label20)
        Me.pnlRfPart.Controls.Add(Me.StateLabel19)
        Me.pnlRfPart.Controls.Add(Me.Label21)
        Me.pnlRfPart.Controls.Add(Me.StateLabel20)
        Me.pnlRfPart.Controls.Add(Me.Label22)
        Me.pnlRfPart.Curvature = 4
        Me.pnlRfPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRfPart.Location = New System.Drawing.Point(588, 347)
        Me.pnlRfPart.Name = "pnlRfPart"
        Me.pnlRfPart.PreventMouseWheelScroll = False
        Me.pnlRfPart.Size = New System.Drawing.Size(155, 146)
        Me.pnlRfPart.TabIndex = 320
        Me.pnlRfPart.Text = "RF Part"
        Me.pnlRfPart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlRfPart.TextMarginHorizontal = 0
        Me.pnlRfPart.TextMarginVertical = 6
        '
        '_ShapeControl35
        '
        Me._ShapeControl35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._ShapeControl35.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl35.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl35.BorderWidth = 4
        Me._ShapeControl35.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl35.Location = New System.Drawing.Point(137, 112)
        Me._ShapeControl35.Name = "_ShapeControl35"
        Me._ShapeControl35.Shape = MyControls.ShapeControl.ShapeType.TriangleLeft
        Me._ShapeControl35.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl35.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl35.TabIndex = 346
        Me._ShapeControl35.UseGradient = False
        '
        'pnlPrecorrector
        '
        Me.pnlPrecorrector.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlPrecorrector.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlPrecorrector.BlendFactor = 1.0!
        Me.pnlPrecorrector.BlendPosition = 0.5!
        Me.pnlPrecorrector.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlPrecorrector.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPrecorrector.BorderWidth = 1.5!
        Me.pnlPrecorrector.Controls.Add(Me.sbtPrecorrector)
        Me.pnlPrecorrector.Controls.Add(Me.Label27)
        Me.pnlPrecorrector.Controls.Add(Me.StateLabel21)
        Me.pnlPrecorrector.Controls.Add(Me.Label28)
        Me.pnlPrecorrector.Controls.Add(Me.StateLabel22)
        Me.pnlPrecorrector.Curvature = 4
        Me.pnlPrecorrector.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPrecorrector.Location = New System.Drawing.Point(16, 80)
        Me.pnlPrecorrector.Name = "pnlPrecorrector"
        Me.pnlPrecorrector.PreventMouseWheelScroll = False
        Me.pnlPrecorrector.Size = New System.Drawing.Size(122, 59)
        Me.pnlPrecorrector.TabIndex = 312
        Me.pnlPrecorrector.Text = "NL Precorrector"
        Me.pnlPrecorrector.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlPrecorrector.TextMarginHorizontal = 8
        Me.pnlPrecorrector.TextMarginVertical = 6
        '
        'sbtPrecorrector
        '
        Me.sbtPrecorrector.Image = CType(resources.GetObject("sbtPrecorrector.Image"), System.Drawing.Image)
        Me.sbtPrecorrector.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtPrecorrector.Location = New System.Drawing.Point(5, 5)
        Me.sbtPrecorrector.Name = "sbtPrecorrector"
        Me.sbtPrecorrector.Size = New System.Drawing.Size(18, 15)
        Me.sbtPrecorrector.TabIndex = 461
        Me.sbtPrecorrector.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtPrecorrector.TextMarginHorizontal = 0
        Me.sbtPrecorrector.TextMarginVertical = 0
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(32, 13)
        Me.Label27.TabIndex = 148
        Me.Label27.Text = "State"
        '
        'StateLabel21
        '
        Me.StateLabel21.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.StateLabel21.BlendFactor = 1.0!
        Me.StateLabel21.BlendPosition = 0.5!
        Me.StateLabel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel21.BorderWidth = 1.0!
        Me.StateLabel21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel21.Location = New System.Drawing.Point(42, 38)
        Me.StateLabel21.Name = "StateLabel21"
        Me.StateLabel21.PreventMouseWheelScroll = False
        Me.StateLabel21.ShowAsNormalLabel = False
        Me.StateLabel21.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel21.TabIndex = 305
        Me.StateLabel21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel21.TextMarginHorizontal = 0
        Me.StateLabel21.TextMarginVertical = 0
        Me.StateLabel21.VarName = "RF In"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 38)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(33, 13)
        Me.Label28.TabIndex = 146
        Me.Label28.Text = "RF In"
        '
        'StateLabel22
        '
        Me.StateLabel22.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.StateLabel22.BlendFactor = 1.0!
        Me.StateLabel22.BlendPosition = 0.5!
        Me.StateLabel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel22.BorderWidth = 1.0!
        Me.StateLabel22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel22.Location = New System.Drawing.Point(42, 22)
        Me.StateLabel22.Name = "StateLabel22"
        Me.StateLabel22.PreventMouseWheelScroll = False
        Me.StateLabel22.ShowAsNormalLabel = False
        Me.StateLabel22.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel22.TabIndex = 304
        Me.StateLabel22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel22.TextMarginHorizontal = 0
        Me.StateLabel22.TextMarginVertical = 0
        Me.StateLabel22.VarName = "Prec State"
        '
        'StateLabel18
        '
        Me.StateLabel18.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.StateLabel18.BlendFactor = 1.0!
        Me.StateLabel18.BlendPosition = 0.5!
        Me.StateLabel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel18.BorderWidth = 1.0!
        Me.StateLabel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel18.Location = New System.Drawing.Point(60, 56)
        Me.StateLabel18.Name = "StateLabel18"
        Me.StateLabel18.PreventMouseWheelScroll = False
        Me.StateLabel18.ShowAsNormalLabel = False
        Me.StateLabel18.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel18.TabIndex = 306
        Me.StateLabel18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel18.TextMarginHorizontal = 0
        Me.StateLabel18.TextMarginVertical = 0
        Me.StateLabel18.VarName = "RF Out"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(14, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(22, 13)
        Me.Label20.TabIndex = 148
        Me.Label20.Text = "Bw"
        '
        'StateLabel19
        '
        Me.StateLabel19.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.StateLabel19.BlendFactor = 1.0!
        Me.StateLabel19.BlendPosition = 0.5!
        Me.StateLabel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel19.BorderWidth = 1.0!
        Me.StateLabel19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel19.Location = New System.Drawing.Point(60, 40)
        Me.StateLabel19.Name = "StateLabel19"
        Me.StateLabel19.PreventMouseWheelScroll = False
        Me.StateLabel19.ShowAsNormalLabel = False
        Me.StateLabel19.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel19.TabIndex = 305
        Me.StateLabel19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel19.TextMarginHorizontal = 0
        Me.StateLabel19.TextMarginVertical = 0
        Me.StateLabel19.VarName = "Tx Freq"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(14, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 146
        Me.Label21.Text = "Tx Freq"
        '
        'StateLabel20
        '
        Me.StateLabel20.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.StateLabel20.BlendFactor = 1.0!
        Me.StateLabel20.BlendPosition = 0.5!
        Me.StateLabel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel20.BorderWidth = 1.0!
        Me.StateLabel20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel20.Location = New System.Drawing.Point(60, 24)
        Me.StateLabel20.Name = "StateLabel20"
        Me.StateLabel20.PreventMouseWheelScroll = False
        Me.StateLabel20.ShowAsNormalLabel = False
        Me.StateLabel20.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel20.TabIndex = 304
        Me.StateLabel20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel20.TextMarginHorizontal = 0
        Me.StateLabel20.TextMarginVertical = 0
        Me.StateLabel20.VarName = "Bw"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(14, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(41, 13)
        Me.Label22.TabIndex = 144
        Me.Label22.Text = "RF Out"
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(114, 474)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(43, 13)
        Me.Label26.TabIndex = 296
        Me.Label26.Text = "Layer B"
        '
        '_ShapeControl23
        '
        Me._ShapeControl23.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl23.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl23.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl23.BorderWidth = 3
        Me._ShapeControl23.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl23.Location = New System.Drawing.Point(563, 155)
        Me._ShapeControl23.Name = "_ShapeControl23"
        Me._ShapeControl23.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl23.Size = New System.Drawing.Size(43, 1)
        Me._ShapeControl23.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl23.TabIndex = 317
        Me._ShapeControl23.UseGradient = False
        '
        '_ShapeControl22
        '
        Me._ShapeControl22.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl22.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl22.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl22.BorderWidth = 3
        Me._ShapeControl22.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl22.Location = New System.Drawing.Point(563, 173)
        Me._ShapeControl22.Name = "_ShapeControl22"
        Me._ShapeControl22.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl22.Size = New System.Drawing.Size(43, 1)
        Me._ShapeControl22.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl22.TabIndex = 316
        Me._ShapeControl22.UseGradient = False
        '
        '_ShapeControl21
        '
        Me._ShapeControl21.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl21.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl21.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl21.BorderWidth = 3
        Me._ShapeControl21.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl21.Location = New System.Drawing.Point(563, 191)
        Me._ShapeControl21.Name = "_ShapeControl21"
        Me._ShapeControl21.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl21.Size = New System.Drawing.Size(43, 1)
        Me._ShapeControl21.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl21.TabIndex = 315
        Me._ShapeControl21.UseGradient = False
        '
        '_ShapeControl20
        '
        Me._ShapeControl20.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl20.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl20.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl20.BorderWidth = 3
        Me._ShapeControl20.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl20.Location = New System.Drawing.Point(563, 209)
        Me._ShapeControl20.Name = "_ShapeControl20"
        Me._ShapeControl20.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl20.Size = New System.Drawing.Size(43, 1)
        Me._ShapeControl20.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl20.TabIndex = 314
        Me._ShapeControl20.UseGradient = False
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(114, 413)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 13)
        Me.Label24.TabIndex = 293
        Me.Label24.Text = "Layer A"
        '
        '_ShapeControl19
        '
        Me._ShapeControl19.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl19.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl19.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl19.BorderWidth = 3
        Me._ShapeControl19.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl19.Location = New System.Drawing.Point(760, 260)
        Me._ShapeControl19.Name = "_ShapeControl19"
        Me._ShapeControl19.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl19.Size = New System.Drawing.Size(1, 50)
        Me._ShapeControl19.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl19.TabIndex = 313
        Me._ShapeControl19.UseGradient = False
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(114, 386)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(28, 13)
        Me.Label23.TabIndex = 292
        Me.Label23.Text = "BTS"
        '
        '_ShapeControl17
        '
        Me._ShapeControl17.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl17.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl17.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl17.BorderWidth = 4
        Me._ShapeControl17.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl17.Location = New System.Drawing.Point(329, 256)
        Me._ShapeControl17.Name = "_ShapeControl17"
        Me._ShapeControl17.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl17.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl17.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl17.TabIndex = 311
        Me._ShapeControl17.UseGradient = False
        '
        '_ShapeControl18
        '
        Me._ShapeControl18.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl18.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl18.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl18.BorderWidth = 3
        Me._ShapeControl18.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl18.Location = New System.Drawing.Point(319, 260)
        Me._ShapeControl18.Name = "_ShapeControl18"
        Me._ShapeControl18.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl18.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl18.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl18.TabIndex = 312
        Me._ShapeControl18.UseGradient = False
        '
        '_ShapeControl16
        '
        Me._ShapeControl16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl16.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl16.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl16.BorderWidth = 3
        Me._ShapeControl16.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl16.Location = New System.Drawing.Point(741, 260)
        Me._ShapeControl16.Name = "_ShapeControl16"
        Me._ShapeControl16.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl16.Size = New System.Drawing.Size(20, 1)
        Me._ShapeControl16.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl16.TabIndex = 310
        Me._ShapeControl16.UseGradient = False
        '
        '_ShapeControl15
        '
        Me._ShapeControl15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl15.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl15.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl15.BorderWidth = 3
        Me._ShapeControl15.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl15.Location = New System.Drawing.Point(319, 310)
        Me._ShapeControl15.Name = "_ShapeControl15"
        Me._ShapeControl15.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl15.Size = New System.Drawing.Size(442, 1)
        Me._ShapeControl15.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl15.TabIndex = 309
        Me._ShapeControl15.UseGradient = False
        '
        'pnlModulator
        '
        Me.pnlModulator.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlModulator.BackColor = System.Drawing.Color.SandyBrown
        Me.pnlModulator.BlendFactor = 1.0!
        Me.pnlModulator.BlendPosition = 0.5!
        Me.pnlModulator.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlModulator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlModulator.BorderWidth = 1.5!
        Me.pnlModulator.Controls.Add(Me.sbtModulator)
        Me.pnlModulator.Controls.Add(Me.Label19)
        Me.pnlModulator.Controls.Add(Me.BtsArrow)
        Me.pnlModulator.Controls.Add(Me.pnlLayerC)
        Me.pnlModulator.Controls.Add(Me.lblEmergency)
        Me.pnlModulator.Controls.Add(Me.BtsLine)
        Me.pnlModulator.Controls.Add(Me.pnlLayerB)
        Me.pnlModulator.Controls.Add(Me.Label4)
        Me.pnlModulator.Controls.Add(Me.pnlSFN)
        Me.pnlModulator.Controls.Add(Me.Ts1Arrow)
        Me.pnlModulator.Controls.Add(Me.Ts1Line)
        Me.pnlModulator.Controls.Add(Me.Ts2Arrow)
        Me.pnlModulator.Controls.Add(Me.Ts2Line)
        Me.pnlModulator.Controls.Add(Me.Ts3Arrow)
        Me.pnlModulator.Controls.Add(Me.Ts3Line)
        Me.pnlModulator.Controls.Add(Me.pnlLayerA)
        Me.pnlModulator.Controls.Add(Me.lblTS3)
        Me.pnlModulator.Controls.Add(Me.lblTS2)
        Me.pnlModulator.Controls.Add(Me.lblModulatorState)
        Me.pnlModulator.Controls.Add(Me.lblTS1)
        Me.pnlModulator.Controls.Add(Me.lblBTS)
        Me.pnlModulator.Controls.Add(Me.pnlAroundLayers)
        Me.pnlModulator.Curvature = 4
        Me.pnlModulator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlModulator.Location = New System.Drawing.Point(165, 347)
        Me.pnlModulator.Name = "pnlModulator"
        Me.pnlModulator.PreventMouseWheelScroll = False
        Me.pnlModulator.Size = New System.Drawing.Size(394, 238)
        Me.pnlModulator.TabIndex = 308
        Me.pnlModulator.Text = "MODULATOR"
        Me.pnlModulator.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlModulator.TextMarginHorizontal = 0
        Me.pnlModulator.TextMarginVertical = 7
        '
        'sbtModulator
        '
        Me.sbtModulator.BackColor = System.Drawing.Color.SandyBrown
        Me.sbtModulator.Image = CType(resources.GetObject("sbtModulator.Image"), System.Drawing.Image)
        Me.sbtModulator.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtModulator.Location = New System.Drawing.Point(7, 5)
        Me.sbtModulator.Name = "sbtModulator"
        Me.sbtModulator.Size = New System.Drawing.Size(18, 15)
        Me.sbtModulator.TabIndex = 458
        Me.sbtModulator.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtModulator.TextMarginHorizontal = 0
        Me.sbtModulator.TextMarginVertical = 0
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(233, 62)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 13)
        Me.Label19.TabIndex = 325
        Me.Label19.Text = "Emergency"
        '
        'BtsArrow
        '
        Me.BtsArrow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtsArrow.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.BtsArrow.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.BtsArrow.BorderWidth = 4
        Me.BtsArrow.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me.BtsArrow.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtsArrow.Location = New System.Drawing.Point(80, 49)
        Me.BtsArrow.Name = "BtsArrow"
        Me.BtsArrow.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me.BtsArrow.Size = New System.Drawing.Size(9, 8)
        Me.BtsArrow.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me.BtsArrow.TabIndex = 320
        Me.BtsArrow.UseGradient = False
        '
        'pnlLayerC
        '
        Me.pnlLayerC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLayerC.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlLayerC.BlendFactor = 1.0!
        Me.pnlLayerC.BlendPosition = 0.5!
        Me.pnlLayerC.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlLayerC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLayerC.BorderWidth = 1.5!
        Me.pnlLayerC.Controls.Add(Me.sbtLayerC)
        Me.pnlLayerC.Controls.Add(Me.Label17)
        Me.pnlLayerC.Controls.Add(Me.lblBitrateC)
        Me.pnlLayerC.Controls.Add(Me.Label18)
        Me.pnlLayerC.Controls.Add(Me.lblStateC)
        Me.pnlLayerC.Curvature = 4
        Me.pnlLayerC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLayerC.Location = New System.Drawing.Point(95, 165)
        Me.pnlLayerC.Name = "pnlLayerC"
        Me.pnlLayerC.PreventMouseWheelScroll = False
        Me.pnlLayerC.Size = New System.Drawing.Size(118, 59)
        Me.pnlLayerC.TabIndex = 323
        Me.pnlLayerC.Text = "Layer C"
        Me.pnlLayerC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlLayerC.TextMarginHorizontal = 0
        Me.pnlLayerC.TextMarginVertical = 6
        '
        'sbtLayerC
        '
        Me.sbtLayerC.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbtLayerC.Image = CType(resources.GetObject("sbtLayerC.Image"), System.Drawing.Image)
        Me.sbtLayerC.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtLayerC.Location = New System.Drawing.Point(5, 5)
        Me.sbtLayerC.Name = "sbtLayerC"
        Me.sbtLayerC.Size = New System.Drawing.Size(18, 15)
        Me.sbtLayerC.TabIndex = 460
        Me.sbtLayerC.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtLayerC.TextMarginHorizontal = 0
        Me.sbtLayerC.TextMarginVertical = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(4, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(32, 13)
        Me.Label17.TabIndex = 148
        Me.Label17.Text = "State"
        '
        'lblBitrateC
        '
        Me.lblBitrateC.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblBitrateC.BlendFactor = 1.0!
        Me.lblBitrateC.BlendPosition = 0.5!
        Me.lblBitrateC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBitrateC.BorderWidth = 1.0!
        Me.lblBitrateC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBitrateC.Location = New System.Drawing.Point(41, 38)
        Me.lblBitrateC.Name = "lblBitrateC"
        Me.lblBitrateC.PreventMouseWheelScroll = False
        Me.lblBitrateC.ShowAsNormalLabel = False
        Me.lblBitrateC.Size = New System.Drawing.Size(70, 14)
        Me.lblBitrateC.TabIndex = 305
        Me.lblBitrateC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblBitrateC.TextMarginHorizontal = 0
        Me.lblBitrateC.TextMarginVertical = 0
        Me.lblBitrateC.VarName = "Bitrate C"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(4, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 146
        Me.Label18.Text = "Bitrate"
        '
        'lblStateC
        '
        Me.lblStateC.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblStateC.BlendFactor = 1.0!
        Me.lblStateC.BlendPosition = 0.5!
        Me.lblStateC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStateC.BorderWidth = 1.0!
        Me.lblStateC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStateC.Location = New System.Drawing.Point(41, 22)
        Me.lblStateC.Name = "lblStateC"
        Me.lblStateC.PreventMouseWheelScroll = False
        Me.lblStateC.ShowAsNormalLabel = False
        Me.lblStateC.Size = New System.Drawing.Size(70, 14)
        Me.lblStateC.TabIndex = 304
        Me.lblStateC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStateC.TextMarginHorizontal = 0
        Me.lblStateC.TextMarginVertical = 0
        Me.lblStateC.VarName = "State C"
        '
        'lblEmergency
        '
        Me.lblEmergency.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEmergency.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblEmergency.BlendFactor = 1.0!
        Me.lblEmergency.BlendPosition = 0.5!
        Me.lblEmergency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEmergency.BorderWidth = 1.0!
        Me.lblEmergency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmergency.Location = New System.Drawing.Point(294, 62)
        Me.lblEmergency.Name = "lblEmergency"
        Me.lblEmergency.PreventMouseWheelScroll = False
        Me.lblEmergency.ShowAsNormalLabel = False
        Me.lblEmergency.Size = New System.Drawing.Size(79, 14)
        Me.lblEmergency.TabIndex = 324
        Me.lblEmergency.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblEmergency.TextMarginHorizontal = 0
        Me.lblEmergency.TextMarginVertical = 0
        Me.lblEmergency.VarName = "Emergency"
        '
        'BtsLine
        '
        Me.BtsLine.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtsLine.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.BtsLine.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.BtsLine.BorderWidth = 3
        Me.BtsLine.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me.BtsLine.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtsLine.Location = New System.Drawing.Point(-21, 53)
        Me.BtsLine.Name = "BtsLine"
        Me.BtsLine.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me.BtsLine.Size = New System.Drawing.Size(101, 1)
        Me.BtsLine.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me.BtsLine.TabIndex = 321
        Me.BtsLine.UseGradient = False
        '
        'pnlLayerB
        '
        Me.pnlLayerB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLayerB.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlLayerB.BlendFactor = 1.0!
        Me.pnlLayerB.BlendPosition = 0.5!
        Me.pnlLayerB.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlLayerB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLayerB.BorderWidth = 1.5!
        Me.pnlLayerB.Controls.Add(Me.sbtLayerB)
        Me.pnlLayerB.Controls.Add(Me.Label11)
        Me.pnlLayerB.Controls.Add(Me.lblBitrateB)
        Me.pnlLayerB.Controls.Add(Me.Label14)
        Me.pnlLayerB.Controls.Add(Me.lblStateB)
        Me.pnlLayerB.Curvature = 4
        Me.pnlLayerB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLayerB.Location = New System.Drawing.Point(95, 104)
        Me.pnlLayerB.Name = "pnlLayerB"
        Me.pnlLayerB.PreventMouseWheelScroll = False
        Me.pnlLayerB.Size = New System.Drawing.Size(118, 59)
        Me.pnlLayerB.TabIndex = 322
        Me.pnlLayerB.Text = "Layer B"
        Me.pnlLayerB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlLayerB.TextMarginHorizontal = 0
        Me.pnlLayerB.TextMarginVertical = 6
        '
        'sbtLayerB
        '
        Me.sbtLayerB.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbtLayerB.Image = CType(resources.GetObject("sbtLayerB.Image"), System.Drawing.Image)
        Me.sbtLayerB.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtLayerB.Location = New System.Drawing.Point(5, 5)
        Me.sbtLayerB.Name = "sbtLayerB"
        Me.sbtLayerB.Size = New System.Drawing.Size(18, 15)
        Me.sbtLayerB.TabIndex = 460
        Me.sbtLayerB.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtLayerB.TextMarginHorizontal = 0
        Me.sbtLayerB.TextMarginVertical = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 148
        Me.Label11.Text = "State"
        '
        'lblBitrateB
        '
        Me.lblBitrateB.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblBitrateB.BlendFactor = 1.0!
        Me.lblBitrateB.BlendPosition = 0.5!
        Me.lblBitrateB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBitrateB.BorderWidth = 1.0!
        Me.lblBitrateB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBitrateB.Location = New System.Drawing.Point(41, 38)
        Me.lblBitrateB.Name = "lblBitrateB"
        Me.lblBitrateB.PreventMouseWheelScroll = False
        Me.lblBitrateB.ShowAsNormalLabel = False
        Me.lblBitrateB.Size = New System.Drawing.Size(70, 14)
        Me.lblBitrateB.TabIndex = 305
        Me.lblBitrateB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblBitrateB.TextMarginHorizontal = 0
        Me.lblBitrateB.TextMarginVertical = 0
        Me.lblBitrateB.VarName = "Bitrate B"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 146
        Me.Label14.Text = "Bitrate"
        '
        'lblStateB
        '
        Me.lblStateB.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblStateB.BlendFactor = 1.0!
        Me.lblStateB.BlendPosition = 0.5!
        Me.lblStateB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStateB.BorderWidth = 1.0!
        Me.lblStateB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStateB.Location = New System.Drawing.Point(41, 22)
        Me.lblStateB.Name = "lblStateB"
        Me.lblStateB.PreventMouseWheelScroll = False
        Me.lblStateB.ShowAsNormalLabel = False
        Me.lblStateB.Size = New System.Drawing.Size(70, 14)
        Me.lblStateB.TabIndex = 304
        Me.lblStateB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStateB.TextMarginHorizontal = 0
        Me.lblStateB.TextMarginVertical = 0
        Me.lblStateB.VarName = "State B"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(233, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 309
        Me.Label4.Text = "State"
        '
        'pnlSFN
        '
        Me.pnlSFN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSFN.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlSFN.BlendFactor = 1.0!
        Me.pnlSFN.BlendPosition = 0.5!
        Me.pnlSFN.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlSFN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSFN.BorderWidth = 1.5!
        Me.pnlSFN.Controls.Add(Me.pnlSfnMode)
        Me.pnlSFN.Controls.Add(Me.sbtSFN)
        Me.pnlSFN.Controls.Add(Me.lblDynDly)
        Me.pnlSFN.Controls.Add(Me.lblIIPOfsDly)
        Me.pnlSFN.Controls.Add(Me.Label12)
        Me.pnlSFN.Controls.Add(Me.Label13)
        Me.pnlSFN.Controls.Add(Me.lblIIPMaxDly)
        Me.pnlSFN.Controls.Add(Me.Label8)
        Me.pnlSFN.Controls.Add(Me.lblStaticDly)
        Me.pnlSFN.Controls.Add(Me.Label9)
        Me.pnlSFN.Controls.Add(Me.lblSynchId)
        Me.pnlSFN.Controls.Add(Me.Label10)
        Me.pnlSFN.Curvature = 4
        Me.pnlSFN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSFN.Location = New System.Drawing.Point(229, 114)
        Me.pnlSFN.Name = "pnlSFN"
        Me.pnlSFN.PreventMouseWheelScroll = False
        Me.pnlSFN.Size = New System.Drawing.Size(152, 110)
        Me.pnlSFN.TabIndex = 306
        Me.pnlSFN.Text = "SFN"
        Me.pnlSFN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlSFN.TextMarginHorizontal = 0
        Me.pnlSFN.TextMarginVertical = 7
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
        Me.pnlSfnMode.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.pnlSfnMode.Location = New System.Drawing.Point(116, 8)
        Me.pnlSfnMode.Name = "pnlSfnMode"
        Me.pnlSfnMode.PreventMouseWheelScroll = False
        Me.pnlSfnMode.Size = New System.Drawing.Size(28, 11)
        Me.pnlSfnMode.TabIndex = 463
        Me.pnlSfnMode.Text = "SFN"
        Me.pnlSfnMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlSfnMode.TextMarginHorizontal = 1
        Me.pnlSfnMode.TextMarginVertical = -1
        '
        'sbtSFN
        '
        Me.sbtSFN.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbtSFN.Image = CType(resources.GetObject("sbtSFN.Image"), System.Drawing.Image)
        Me.sbtSFN.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtSFN.Location = New System.Drawing.Point(6, 5)
        Me.sbtSFN.Name = "sbtSFN"
        Me.sbtSFN.Size = New System.Drawing.Size(18, 15)
        Me.sbtSFN.TabIndex = 462
        Me.sbtSFN.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtSFN.TextMarginHorizontal = 0
        Me.sbtSFN.TextMarginVertical = 0
        '
        'lblDynDly
        '
        Me.lblDynDly.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblDynDly.BlendFactor = 1.0!
        Me.lblDynDly.BlendPosition = 0.5!
        Me.lblDynDly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDynDly.BorderWidth = 1.0!
        Me.lblDynDly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDynDly.Location = New System.Drawing.Point(65, 89)
        Me.lblDynDly.Name = "lblDynDly"
        Me.lblDynDly.PreventMouseWheelScroll = False
        Me.lblDynDly.ShowAsNormalLabel = False
        Me.lblDynDly.Size = New System.Drawing.Size(79, 14)
        Me.lblDynDly.TabIndex = 310
        Me.lblDynDly.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDynDly.TextMarginHorizontal = 0
        Me.lblDynDly.TextMarginVertical = 0
        Me.lblDynDly.VarName = "Dyn Dly"
        '
        'lblIIPOfsDly
        '
        Me.lblIIPOfsDly.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblIIPOfsDly.BlendFactor = 1.0!
        Me.lblIIPOfsDly.BlendPosition = 0.5!
        Me.lblIIPOfsDly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIIPOfsDly.BorderWidth = 1.0!
        Me.lblIIPOfsDly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIIPOfsDly.Location = New System.Drawing.Point(65, 73)
        Me.lblIIPOfsDly.Name = "lblIIPOfsDly"
        Me.lblIIPOfsDly.PreventMouseWheelScroll = False
        Me.lblIIPOfsDly.ShowAsNormalLabel = False
        Me.lblIIPOfsDly.Size = New System.Drawing.Size(79, 14)
        Me.lblIIPOfsDly.TabIndex = 309
        Me.lblIIPOfsDly.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblIIPOfsDly.TextMarginHorizontal = 0
        Me.lblIIPOfsDly.TextMarginVertical = 0
        Me.lblIIPOfsDly.VarName = "IIP Ofs Dly"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 73)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 13)
        Me.Label12.TabIndex = 308
        Me.Label12.Text = "IIP Ofs Dly"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 307
        Me.Label13.Text = "Dyn Dly"
        '
        'lblIIPMaxDly
        '
        Me.lblIIPMaxDly.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblIIPMaxDly.BlendFactor = 1.0!
        Me.lblIIPMaxDly.BlendPosition = 0.5!
        Me.lblIIPMaxDly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIIPMaxDly.BorderWidth = 1.0!
        Me.lblIIPMaxDly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIIPMaxDly.Location = New System.Drawing.Point(65, 57)
        Me.lblIIPMaxDly.Name = "lblIIPMaxDly"
        Me.lblIIPMaxDly.PreventMouseWheelScroll = False
        Me.lblIIPMaxDly.ShowAsNormalLabel = False
        Me.lblIIPMaxDly.Size = New System.Drawing.Size(79, 14)
        Me.lblIIPMaxDly.TabIndex = 306
        Me.lblIIPMaxDly.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblIIPMaxDly.TextMarginHorizontal = 0
        Me.lblIIPMaxDly.TextMarginVertical = 0
        Me.lblIIPMaxDly.VarName = "IIP Max Dly"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 148
        Me.Label8.Text = "Synch ID"
        '
        'lblStaticDly
        '
        Me.lblStaticDly.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblStaticDly.BlendFactor = 1.0!
        Me.lblStaticDly.BlendPosition = 0.5!
        Me.lblStaticDly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStaticDly.BorderWidth = 1.0!
        Me.lblStaticDly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStaticDly.Location = New System.Drawing.Point(65, 41)
        Me.lblStaticDly.Name = "lblStaticDly"
        Me.lblStaticDly.PreventMouseWheelScroll = False
        Me.lblStaticDly.ShowAsNormalLabel = False
        Me.lblStaticDly.Size = New System.Drawing.Size(79, 14)
        Me.lblStaticDly.TabIndex = 305
        Me.lblStaticDly.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStaticDly.TextMarginHorizontal = 0
        Me.lblStaticDly.TextMarginVertical = 0
        Me.lblStaticDly.VarName = "Static Dly"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 146
        Me.Label9.Text = "Static Dly"
        '
        'lblSynchId
        '
        Me.lblSynchId.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblSynchId.BlendFactor = 1.0!
        Me.lblSynchId.BlendPosition = 0.5!
        Me.lblSynchId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSynchId.BorderWidth = 1.0!
        Me.lblSynchId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSynchId.Location = New System.Drawing.Point(65, 25)
        Me.lblSynchId.Name = "lblSynchId"
        Me.lblSynchId.PreventMouseWheelScroll = False
        Me.lblSynchId.ShowAsNormalLabel = False
        Me.lblSynchId.Size = New System.Drawing.Size(79, 14)
        Me.lblSynchId.TabIndex = 304
        Me.lblSynchId.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSynchId.TextMarginHorizontal = 0
        Me.lblSynchId.TextMarginVertical = 0
        Me.lblSynchId.VarName = "Synch ID"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 13)
        Me.Label10.TabIndex = 144
        Me.Label10.Text = "IIP Max Dly"
        '
        'Ts1Arrow
        '
        Me.Ts1Arrow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ts1Arrow.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.Ts1Arrow.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.Ts1Arrow.BorderWidth = 4
        Me.Ts1Arrow.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me.Ts1Arrow.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Ts1Arrow.Location = New System.Drawing.Point(85, 76)
        Me.Ts1Arrow.Name = "Ts1Arrow"
        Me.Ts1Arrow.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me.Ts1Arrow.Size = New System.Drawing.Size(9, 8)
        Me.Ts1Arrow.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me.Ts1Arrow.TabIndex = 318
        Me.Ts1Arrow.UseGradient = False
        '
        'Ts1Line
        '
        Me.Ts1Line.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ts1Line.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.Ts1Line.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.Ts1Line.BorderWidth = 3
        Me.Ts1Line.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me.Ts1Line.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Ts1Line.Location = New System.Drawing.Point(-22, 80)
        Me.Ts1Line.Name = "Ts1Line"
        Me.Ts1Line.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me.Ts1Line.Size = New System.Drawing.Size(107, 1)
        Me.Ts1Line.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me.Ts1Line.TabIndex = 319
        Me.Ts1Line.UseGradient = False
        '
        'Ts2Arrow
        '
        Me.Ts2Arrow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ts2Arrow.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.Ts2Arrow.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.Ts2Arrow.BorderWidth = 4
        Me.Ts2Arrow.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me.Ts2Arrow.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Ts2Arrow.Location = New System.Drawing.Point(86, 137)
        Me.Ts2Arrow.Name = "Ts2Arrow"
        Me.Ts2Arrow.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me.Ts2Arrow.Size = New System.Drawing.Size(9, 8)
        Me.Ts2Arrow.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me.Ts2Arrow.TabIndex = 316
        Me.Ts2Arrow.UseGradient = False
        '
        'Ts2Line
        '
        Me.Ts2Line.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ts2Line.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.Ts2Line.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.Ts2Line.BorderWidth = 3
        Me.Ts2Line.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me.Ts2Line.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Ts2Line.Location = New System.Drawing.Point(-21, 141)
        Me.Ts2Line.Name = "Ts2Line"
        Me.Ts2Line.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me.Ts2Line.Size = New System.Drawing.Size(107, 1)
        Me.Ts2Line.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me.Ts2Line.TabIndex = 317
        Me.Ts2Line.UseGradient = False
        '
        'Ts3Arrow
        '
        Me.Ts3Arrow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ts3Arrow.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.Ts3Arrow.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.Ts3Arrow.BorderWidth = 4
        Me.Ts3Arrow.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me.Ts3Arrow.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Ts3Arrow.Location = New System.Drawing.Point(85, 198)
        Me.Ts3Arrow.Name = "Ts3Arrow"
        Me.Ts3Arrow.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me.Ts3Arrow.Size = New System.Drawing.Size(9, 8)
        Me.Ts3Arrow.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me.Ts3Arrow.TabIndex = 66
        Me.Ts3Arrow.UseGradient = False
        '
        'Ts3Line
        '
        Me.Ts3Line.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ts3Line.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.Ts3Line.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.Ts3Line.BorderWidth = 3
        Me.Ts3Line.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me.Ts3Line.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Ts3Line.Location = New System.Drawing.Point(-22, 202)
        Me.Ts3Line.Name = "Ts3Line"
        Me.Ts3Line.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me.Ts3Line.Size = New System.Drawing.Size(107, 1)
        Me.Ts3Line.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me.Ts3Line.TabIndex = 315
        Me.Ts3Line.UseGradient = False
        '
        'pnlLayerA
        '
        Me.pnlLayerA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLayerA.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlLayerA.BlendFactor = 1.0!
        Me.pnlLayerA.BlendPosition = 0.5!
        Me.pnlLayerA.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlLayerA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLayerA.BorderWidth = 1.5!
        Me.pnlLayerA.Controls.Add(Me.sbtLayerA)
        Me.pnlLayerA.Controls.Add(Me.Label15)
        Me.pnlLayerA.Controls.Add(Me.lblBitrateA)
        Me.pnlLayerA.Controls.Add(Me.Label16)
        Me.pnlLayerA.Controls.Add(Me.lblStateA)
        Me.pnlLayerA.Curvature = 4
        Me.pnlLayerA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLayerA.Location = New System.Drawing.Point(95, 43)
        Me.pnlLayerA.Name = "pnlLayerA"
        Me.pnlLayerA.PreventMouseWheelScroll = False
        Me.pnlLayerA.Size = New System.Drawing.Size(118, 59)
        Me.pnlLayerA.TabIndex = 311
        Me.pnlLayerA.Text = "Layer A"
        Me.pnlLayerA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlLayerA.TextMarginHorizontal = 0
        Me.pnlLayerA.TextMarginVertical = 6
        '
        'sbtLayerA
        '
        Me.sbtLayerA.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbtLayerA.Image = CType(resources.GetObject("sbtLayerA.Image"), System.Drawing.Image)
        Me.sbtLayerA.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtLayerA.Location = New System.Drawing.Point(5, 5)
        Me.sbtLayerA.Name = "sbtLayerA"
        Me.sbtLayerA.Size = New System.Drawing.Size(18, 15)
        Me.sbtLayerA.TabIndex = 459
        Me.sbtLayerA.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtLayerA.TextMarginHorizontal = 0
        Me.sbtLayerA.TextMarginVertical = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 13)
        Me.Label15.TabIndex = 148
        Me.Label15.Text = "State"
        '
        'lblBitrateA
        '
        Me.lblBitrateA.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblBitrateA.BlendFactor = 1.0!
        Me.lblBitrateA.BlendPosition = 0.5!
        Me.lblBitrateA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBitrateA.BorderWidth = 1.0!
        Me.lblBitrateA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBitrateA.Location = New System.Drawing.Point(41, 38)
        Me.lblBitrateA.Name = "lblBitrateA"
        Me.lblBitrateA.PreventMouseWheelScroll = False
        Me.lblBitrateA.ShowAsNormalLabel = False
        Me.lblBitrateA.Size = New System.Drawing.Size(70, 14)
        Me.lblBitrateA.TabIndex = 305
        Me.lblBitrateA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblBitrateA.TextMarginHorizontal = 0
        Me.lblBitrateA.TextMarginVertical = 0
        Me.lblBitrateA.VarName = "Bitrate A"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(4, 38)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(37, 13)
        Me.Label16.TabIndex = 146
        Me.Label16.Text = "Bitrate"
        '
        'lblStateA
        '
        Me.lblStateA.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblStateA.BlendFactor = 1.0!
        Me.lblStateA.BlendPosition = 0.5!
        Me.lblStateA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStateA.BorderWidth = 1.0!
        Me.lblStateA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStateA.Location = New System.Drawing.Point(41, 22)
        Me.lblStateA.Name = "lblStateA"
        Me.lblStateA.PreventMouseWheelScroll = False
        Me.lblStateA.ShowAsNormalLabel = False
        Me.lblStateA.Size = New System.Drawing.Size(70, 14)
        Me.lblStateA.TabIndex = 304
        Me.lblStateA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStateA.TextMarginHorizontal = 0
        Me.lblStateA.TextMarginVertical = 0
        Me.lblStateA.VarName = "State A"
        '
        'lblTS3
        '
        Me.lblTS3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTS3.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblTS3.BlendFactor = 1.0!
        Me.lblTS3.BlendPosition = 0.5!
        Me.lblTS3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTS3.BorderWidth = 1.0!
        Me.lblTS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTS3.Location = New System.Drawing.Point(7, 186)
        Me.lblTS3.Name = "lblTS3"
        Me.lblTS3.PreventMouseWheelScroll = False
        Me.lblTS3.ShowAsNormalLabel = False
        Me.lblTS3.Size = New System.Drawing.Size(70, 14)
        Me.lblTS3.TabIndex = 298
        Me.lblTS3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTS3.TextMarginHorizontal = 0
        Me.lblTS3.TextMarginVertical = 0
        Me.lblTS3.VarName = "LyC"
        '
        'lblTS2
        '
        Me.lblTS2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTS2.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblTS2.BlendFactor = 1.0!
        Me.lblTS2.BlendPosition = 0.5!
        Me.lblTS2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTS2.BorderWidth = 1.0!
        Me.lblTS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTS2.Location = New System.Drawing.Point(7, 125)
        Me.lblTS2.Name = "lblTS2"
        Me.lblTS2.PreventMouseWheelScroll = False
        Me.lblTS2.ShowAsNormalLabel = False
        Me.lblTS2.Size = New System.Drawing.Size(70, 14)
        Me.lblTS2.TabIndex = 295
        Me.lblTS2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTS2.TextMarginHorizontal = 0
        Me.lblTS2.TextMarginVertical = 0
        Me.lblTS2.VarName = "LyB"
        '
        'lblModulatorState
        '
        Me.lblModulatorState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblModulatorState.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblModulatorState.BlendFactor = 1.0!
        Me.lblModulatorState.BlendPosition = 0.5!
        Me.lblModulatorState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblModulatorState.BorderWidth = 1.0!
        Me.lblModulatorState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModulatorState.Location = New System.Drawing.Point(294, 46)
        Me.lblModulatorState.Name = "lblModulatorState"
        Me.lblModulatorState.PreventMouseWheelScroll = False
        Me.lblModulatorState.ShowAsNormalLabel = False
        Me.lblModulatorState.Size = New System.Drawing.Size(79, 14)
        Me.lblModulatorState.TabIndex = 308
        Me.lblModulatorState.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblModulatorState.TextMarginHorizontal = 0
        Me.lblModulatorState.TextMarginVertical = 0
        Me.lblModulatorState.VarName = "Modulator"
        '
        'lblTS1
        '
        Me.lblTS1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTS1.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblTS1.BlendFactor = 1.0!
        Me.lblTS1.BlendPosition = 0.5!
        Me.lblTS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTS1.BorderWidth = 1.0!
        Me.lblTS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTS1.Location = New System.Drawing.Point(7, 64)
        Me.lblTS1.Name = "lblTS1"
        Me.lblTS1.PreventMouseWheelScroll = False
        Me.lblTS1.ShowAsNormalLabel = False
        Me.lblTS1.Size = New System.Drawing.Size(70, 14)
        Me.lblTS1.TabIndex = 294
        Me.lblTS1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTS1.TextMarginHorizontal = 0
        Me.lblTS1.TextMarginVertical = 0
        Me.lblTS1.VarName = "LyA"
        '
        'lblBTS
        '
        Me.lblBTS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBTS.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblBTS.BlendFactor = 1.0!
        Me.lblBTS.BlendPosition = 0.5!
        Me.lblBTS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBTS.BorderWidth = 1.0!
        Me.lblBTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBTS.Location = New System.Drawing.Point(7, 37)
        Me.lblBTS.Name = "lblBTS"
        Me.lblBTS.PreventMouseWheelScroll = False
        Me.lblBTS.ShowAsNormalLabel = False
        Me.lblBTS.Size = New System.Drawing.Size(70, 14)
        Me.lblBTS.TabIndex = 290
        Me.lblBTS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblBTS.TextMarginHorizontal = 0
        Me.lblBTS.TextMarginVertical = 0
        Me.lblBTS.VarName = "BTS"
        '
        'pnlAroundLayers
        '
        Me.pnlAroundLayers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAroundLayers.BackColor = System.Drawing.Color.Transparent
        Me.pnlAroundLayers.BlendFactor = 1.0!
        Me.pnlAroundLayers.BlendPosition = 0.5!
        Me.pnlAroundLayers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAroundLayers.BorderWidth = 1.0!
        Me.pnlAroundLayers.Curvature = 4
        Me.pnlAroundLayers.Location = New System.Drawing.Point(89, 37)
        Me.pnlAroundLayers.Name = "pnlAroundLayers"
        Me.pnlAroundLayers.PreventMouseWheelScroll = False
        Me.pnlAroundLayers.Size = New System.Drawing.Size(130, 193)
        Me.pnlAroundLayers.TabIndex = 314
        Me.pnlAroundLayers.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlAroundLayers.TextMarginHorizontal = 0
        Me.pnlAroundLayers.TextMarginVertical = 0
        '
        '_ShapeControl3
        '
        Me._ShapeControl3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl3.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl3.BorderWidth = 4
        Me._ShapeControl3.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl3.Location = New System.Drawing.Point(598, 272)
        Me._ShapeControl3.Name = "_ShapeControl3"
        Me._ShapeControl3.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl3.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl3.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl3.TabIndex = 294
        Me._ShapeControl3.UseGradient = False
        '
        '_ShapeControl4
        '
        Me._ShapeControl4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl4.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl4.BorderWidth = 3
        Me._ShapeControl4.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl4.Location = New System.Drawing.Point(563, 276)
        Me._ShapeControl4.Name = "_ShapeControl4"
        Me._ShapeControl4.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl4.Size = New System.Drawing.Size(35, 1)
        Me._ShapeControl4.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl4.TabIndex = 295
        Me._ShapeControl4.UseGradient = False
        '
        '_ShapeControl1
        '
        Me._ShapeControl1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl1.BorderWidth = 4
        Me._ShapeControl1.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl1.Location = New System.Drawing.Point(598, 256)
        Me._ShapeControl1.Name = "_ShapeControl1"
        Me._ShapeControl1.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl1.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl1.TabIndex = 292
        Me._ShapeControl1.UseGradient = False
        '
        '_ShapeControl2
        '
        Me._ShapeControl2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl2.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl2.BorderWidth = 3
        Me._ShapeControl2.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl2.Location = New System.Drawing.Point(563, 260)
        Me._ShapeControl2.Name = "_ShapeControl2"
        Me._ShapeControl2.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl2.Size = New System.Drawing.Size(35, 1)
        Me._ShapeControl2.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl2.TabIndex = 293
        Me._ShapeControl2.UseGradient = False
        '
        '_ShapeControl12
        '
        Me._ShapeControl12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl12.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl12.BorderWidth = 4
        Me._ShapeControl12.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl12.Location = New System.Drawing.Point(598, 239)
        Me._ShapeControl12.Name = "_ShapeControl12"
        Me._ShapeControl12.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl12.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl12.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl12.TabIndex = 290
        Me._ShapeControl12.UseGradient = False
        '
        '_ShapeControl11
        '
        Me._ShapeControl11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl11.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl11.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl11.BorderWidth = 3
        Me._ShapeControl11.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl11.Location = New System.Drawing.Point(563, 243)
        Me._ShapeControl11.Name = "_ShapeControl11"
        Me._ShapeControl11.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl11.Size = New System.Drawing.Size(35, 1)
        Me._ShapeControl11.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl11.TabIndex = 291
        Me._ShapeControl11.UseGradient = False
        '
        'pnlASW
        '
        Me.pnlASW.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlASW.BackColor = System.Drawing.Color.FromArgb(135, 236, 255)
        Me.pnlASW.BlendFactor = 1.0!
        Me.pnlASW.BlendPosition = 0.5!
        Me.pnlASW.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlASW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlASW.BorderWidth = 1.5!
        Me.pnlASW.Controls.Add(Me.lblAswIn3)
        Me.pnlASW.Controls.Add(Me.lblMpaIn6)
        Me.pnlASW.Controls.Add(Me.lblAswIn2)
        Me.pnlASW.Controls.Add(Me.lblMpaIn5)
        Me.pnlASW.Controls.Add(Me.lblAswIn1)
        Me.pnlASW.Controls.Add(Me.lblMpaIn4)
        Me.pnlASW.Controls.Add(Me.Label7)
        Me.pnlASW.Curvature = 4
        Me.pnlASW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlASW.Location = New System.Drawing.Point(607, 212)
        Me.pnlASW.Name = "pnlASW"
        Me.pnlASW.PreventMouseWheelScroll = False
        Me.pnlASW.Size = New System.Drawing.Size(134, 76)
        Me.pnlASW.TabIndex = 289
        Me.pnlASW.Text = "ASI Switch"
        Me.pnlASW.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlASW.TextMarginHorizontal = 0
        Me.pnlASW.TextMarginVertical = 6
        '
        'lblAswIn3
        '
        Me.lblAswIn3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAswIn3.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblAswIn3.BlendFactor = 1.0!
        Me.lblAswIn3.BlendPosition = 0.5!
        Me.lblAswIn3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAswIn3.BorderWidth = 1.0!
        Me.lblAswIn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAswIn3.Location = New System.Drawing.Point(26, 55)
        Me.lblAswIn3.Name = "lblAswIn3"
        Me.lblAswIn3.PreventMouseWheelScroll = False
        Me.lblAswIn3.ShowAsNormalLabel = False
        Me.lblAswIn3.Size = New System.Drawing.Size(70, 14)
        Me.lblAswIn3.TabIndex = 306
        Me.lblAswIn3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAswIn3.TextMarginHorizontal = 0
        Me.lblAswIn3.TextMarginVertical = 0
        Me.lblAswIn3.VarName = "In3 State"
        '
        'lblMpaIn6
        '
        Me.lblMpaIn6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMpaIn6.AutoSize = True
        Me.lblMpaIn6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMpaIn6.Location = New System.Drawing.Point(4, 24)
        Me.lblMpaIn6.Name = "lblMpaIn6"
        Me.lblMpaIn6.Size = New System.Drawing.Size(22, 13)
        Me.lblMpaIn6.TabIndex = 148
        Me.lblMpaIn6.Text = "In1"
        '
        'lblAswIn2
        '
        Me.lblAswIn2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAswIn2.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblAswIn2.BlendFactor = 1.0!
        Me.lblAswIn2.BlendPosition = 0.5!
        Me.lblAswIn2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAswIn2.BorderWidth = 1.0!
        Me.lblAswIn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAswIn2.Location = New System.Drawing.Point(26, 39)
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
        Me.lblMpaIn5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMpaIn5.AutoSize = True
        Me.lblMpaIn5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMpaIn5.Location = New System.Drawing.Point(4, 40)
        Me.lblMpaIn5.Name = "lblMpaIn5"
        Me.lblMpaIn5.Size = New System.Drawing.Size(22, 13)
        Me.lblMpaIn5.TabIndex = 146
        Me.lblMpaIn5.Text = "In2"
        '
        'lblAswIn1
        '
        Me.lblAswIn1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAswIn1.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblAswIn1.BlendFactor = 1.0!
        Me.lblAswIn1.BlendPosition = 0.5!
        Me.lblAswIn1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAswIn1.BorderWidth = 1.0!
        Me.lblAswIn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAswIn1.Location = New System.Drawing.Point(26, 23)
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
        'lblMpaIn4
        '
        Me.lblMpaIn4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMpaIn4.AutoSize = True
        Me.lblMpaIn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMpaIn4.Location = New System.Drawing.Point(4, 56)
        Me.lblMpaIn4.Name = "lblMpaIn4"
        Me.lblMpaIn4.Size = New System.Drawing.Size(22, 13)
        Me.lblMpaIn4.TabIndex = 144
        Me.lblMpaIn4.Text = "In3"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(107, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Out"
        '
        'lblSfpTx2State
        '
        Me.lblSfpTx2State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpTx2State.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblSfpTx2State.BlendFactor = 1.0!
        Me.lblSfpTx2State.BlendPosition = 0.5!
        Me.lblSfpTx2State.BorderWidth = 1.0!
        Me.lblSfpTx2State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpTx2State.Location = New System.Drawing.Point(717, 60)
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
        Me.MyPanel1.Controls.Add(Me.lblRamDisk)
        Me.MyPanel1.Controls.Add(Me.lblDSP)
        Me.MyPanel1.Controls.Add(Me.lblBoardTemp)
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
        'lblRamDisk
        '
        Me.lblRamDisk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRamDisk.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblRamDisk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRamDisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRamDisk.Location = New System.Drawing.Point(820, 3)
        Me.lblRamDisk.Name = "lblRamDisk"
        Me.lblRamDisk.Size = New System.Drawing.Size(44, 15)
        Me.lblRamDisk.TabIndex = 157
        Me.lblRamDisk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDSP
        '
        Me.lblDSP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDSP.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblDSP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSP.Location = New System.Drawing.Point(547, 3)
        Me.lblDSP.Name = "lblDSP"
        Me.lblDSP.Size = New System.Drawing.Size(42, 15)
        Me.lblDSP.TabIndex = 160
        Me.lblDSP.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblBoardTemp.TabIndex = 151
        Me.lblBoardTemp.Text = "     55,4 °C"
        Me.lblBoardTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(517, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "DSP"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(769, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 156
        Me.Label6.Text = "RamDisk"
        '
        'lblFPGA
        '
        Me.lblFPGA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFPGA.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblFPGA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFPGA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFPGA.Location = New System.Drawing.Point(633, 3)
        Me.lblFPGA.Name = "lblFPGA"
        Me.lblFPGA.Size = New System.Drawing.Size(42, 15)
        Me.lblFPGA.TabIndex = 159
        Me.lblFPGA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(597, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "FPGA"
        '
        'lblCPLD
        '
        Me.lblCPLD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCPLD.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblCPLD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCPLD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPLD.Location = New System.Drawing.Point(719, 3)
        Me.lblCPLD.Name = "lblCPLD"
        Me.lblCPLD.Size = New System.Drawing.Size(42, 15)
        Me.lblCPLD.TabIndex = 158
        Me.lblCPLD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(683, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 155
        Me.Label3.Text = "CPLD"
        '
        'pnlRouter
        '
        Me.pnlRouter.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlRouter.BackColor = System.Drawing.Color.LightYellow
        Me.pnlRouter.BlendFactor = 1.0!
        Me.pnlRouter.BlendPosition = 0.5!
        Me.pnlRouter.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlRouter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRouter.BorderWidth = 1.5!
        Me.pnlRouter.Controls.Add(Me.OutputPort1)
        Me.pnlRouter.Controls.Add(Me.InputPort1)
        Me.pnlRouter.Controls.Add(Me.AswIn1Port)
        Me.pnlRouter.Controls.Add(Me.IntTx2Port)
        Me.pnlRouter.Controls.Add(Me.IntTx1Port)
        Me.pnlRouter.Controls.Add(Me.IntRx2Port)
        Me.pnlRouter.Controls.Add(Me.IntRx1Port)
        Me.pnlRouter.Controls.Add(Me.SfpTx2Port)
        Me.pnlRouter.Controls.Add(Me.SfpRx2Port)
        Me.pnlRouter.Controls.Add(Me.SfpTx1Port)
        Me.pnlRouter.Controls.Add(Me.SfpRx1Port)
        Me.pnlRouter.Controls.Add(Me.trPanel)
        Me.pnlRouter.Controls.Add(Me.AswIn2Port)
        Me.pnlRouter.Controls.Add(Me.AswIn3Port)
        Me.pnlRouter.Controls.Add(Me.InputPort2)
        Me.pnlRouter.Controls.Add(Me.InputPort3)
        Me.pnlRouter.Controls.Add(Me.InputPort4)
        Me.pnlRouter.Curvature = 6
        Me.pnlRouter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRouter.Location = New System.Drawing.Point(338, 38)
        Me.pnlRouter.Name = "pnlRouter"
        Me.pnlRouter.PreventMouseWheelScroll = False
        Me.pnlRouter.Size = New System.Drawing.Size(225, 257)
        Me.pnlRouter.TabIndex = 0
        Me.pnlRouter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlRouter.TextMarginHorizontal = 0
        Me.pnlRouter.TextMarginVertical = 3
        '
        'OutputPort1
        '
        Me.OutputPort1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OutputPort1.BackColor = System.Drawing.Color.LightYellow
        Me.OutputPort1.Connected = False
        Me.OutputPort1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputPort1.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.OutputPort1.Location = New System.Drawing.Point(2, 217)
        Me.OutputPort1.Name = "OutputPort1"
        Me.OutputPort1.PortColor = System.Drawing.Color.DarkSeaGreen
        Me.OutputPort1.PortColored = False
        Me.OutputPort1.PortName = "ASW"
        Me.OutputPort1.Size = New System.Drawing.Size(20, 10)
        Me.OutputPort1.TabIndex = 298
        '
        'InputPort1
        '
        Me.InputPort1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputPort1.BackColor = System.Drawing.Color.LightYellow
        Me.InputPort1.ConnectableInputs = CType(resources.GetObject("InputPort1.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.InputPort1.ConnectionFrom = "None"
        Me.InputPort1.Cursor = System.Windows.Forms.Cursors.Default
        Me.InputPort1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputPort1.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.InputPort1.Location = New System.Drawing.Point(203, 112)
        Me.InputPort1.Name = "InputPort1"
        Me.InputPort1.PortColor = System.Drawing.Color.Transparent
        Me.InputPort1.PortCursor = System.Windows.Forms.Cursors.Default
        Me.InputPort1.PortName = "Mod BTS In"
        Me.InputPort1.Size = New System.Drawing.Size(20, 10)
        Me.InputPort1.TabIndex = 40
        '
        'AswIn1Port
        '
        Me.AswIn1Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AswIn1Port.BackColor = System.Drawing.Color.LightYellow
        Me.AswIn1Port.ConnectableInputs = CType(resources.GetObject("AswIn1Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.AswIn1Port.ConnectionFrom = "None"
        Me.AswIn1Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.AswIn1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AswIn1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.AswIn1Port.Location = New System.Drawing.Point(203, 200)
        Me.AswIn1Port.Name = "AswIn1Port"
        Me.AswIn1Port.PortColor = System.Drawing.Color.Transparent
        Me.AswIn1Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.AswIn1Port.PortName = "ASW In1"
        Me.AswIn1Port.Size = New System.Drawing.Size(20, 10)
        Me.AswIn1Port.TabIndex = 26
        '
        'IntTx2Port
        '
        Me.IntTx2Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IntTx2Port.BackColor = System.Drawing.Color.LightYellow
        Me.IntTx2Port.ConnectableInputs = CType(resources.GetObject("IntTx2Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.IntTx2Port.ConnectionFrom = "None"
        Me.IntTx2Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.IntTx2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntTx2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntTx2Port.Location = New System.Drawing.Point(203, 77)
        Me.IntTx2Port.Name = "IntTx2Port"
        Me.IntTx2Port.PortColor = System.Drawing.Color.Transparent
        Me.IntTx2Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.IntTx2Port.PortName = "Int Tx2"
        Me.IntTx2Port.Size = New System.Drawing.Size(20, 10)
        Me.IntTx2Port.TabIndex = 25
        '
        'IntTx1Port
        '
        Me.IntTx1Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IntTx1Port.BackColor = System.Drawing.Color.LightYellow
        Me.IntTx1Port.ConnectableInputs = CType(resources.GetObject("IntTx1Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.IntTx1Port.ConnectionFrom = "None"
        Me.IntTx1Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.IntTx1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntTx1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntTx1Port.Location = New System.Drawing.Point(203, 58)
        Me.IntTx1Port.Name = "IntTx1Port"
        Me.IntTx1Port.PortColor = System.Drawing.Color.Transparent
        Me.IntTx1Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.IntTx1Port.PortName = "Int Tx1"
        Me.IntTx1Port.Size = New System.Drawing.Size(20, 10)
        Me.IntTx1Port.TabIndex = 24
        '
        'IntRx2Port
        '
        Me.IntRx2Port.BackColor = System.Drawing.Color.LightYellow
        Me.IntRx2Port.Connected = False
        Me.IntRx2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntRx2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntRx2Port.Location = New System.Drawing.Point(2, 77)
        Me.IntRx2Port.Name = "IntRx2Port"
        Me.IntRx2Port.PortColor = System.Drawing.Color.Orange
        Me.IntRx2Port.PortColored = False
        Me.IntRx2Port.PortName = "Int Rx2"
        Me.IntRx2Port.Size = New System.Drawing.Size(20, 10)
        Me.IntRx2Port.TabIndex = 23
        '
        'IntRx1Port
        '
        Me.IntRx1Port.BackColor = System.Drawing.Color.LightYellow
        Me.IntRx1Port.Connected = False
        Me.IntRx1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntRx1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntRx1Port.Location = New System.Drawing.Point(2, 58)
        Me.IntRx1Port.Name = "IntRx1Port"
        Me.IntRx1Port.PortColor = System.Drawing.Color.Sienna
        Me.IntRx1Port.PortColored = False
        Me.IntRx1Port.PortName = "Int Rx1"
        Me.IntRx1Port.Size = New System.Drawing.Size(20, 10)
        Me.IntRx1Port.TabIndex = 22
        '
        'SfpTx2Port
        '
        Me.SfpTx2Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SfpTx2Port.BackColor = System.Drawing.Color.LightYellow
        Me.SfpTx2Port.ConnectableInputs = CType(resources.GetObject("SfpTx2Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.SfpTx2Port.ConnectionFrom = "None"
        Me.SfpTx2Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpTx2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpTx2Port.Location = New System.Drawing.Point(203, 32)
        Me.SfpTx2Port.Name = "SfpTx2Port"
        Me.SfpTx2Port.PortColor = System.Drawing.Color.Transparent
        Me.SfpTx2Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx2Port.PortName = "SFP Tx2"
        Me.SfpTx2Port.Size = New System.Drawing.Size(20, 10)
        Me.SfpTx2Port.TabIndex = 19
        '
        'SfpRx2Port
        '
        Me.SfpRx2Port.BackColor = System.Drawing.Color.LightYellow
        Me.SfpRx2Port.Connected = False
        Me.SfpRx2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpRx2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpRx2Port.Location = New System.Drawing.Point(2, 32)
        Me.SfpRx2Port.Name = "SfpRx2Port"
        Me.SfpRx2Port.PortColor = System.Drawing.Color.Teal
        Me.SfpRx2Port.PortColored = False
        Me.SfpRx2Port.PortName = "SFP Rx2"
        Me.SfpRx2Port.Size = New System.Drawing.Size(20, 10)
        Me.SfpRx2Port.TabIndex = 16
        '
        'SfpTx1Port
        '
        Me.SfpTx1Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SfpTx1Port.BackColor = System.Drawing.Color.LightYellow
        Me.SfpTx1Port.ConnectableInputs = CType(resources.GetObject("SfpTx1Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.SfpTx1Port.ConnectionFrom = "None"
        Me.SfpTx1Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpTx1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpTx1Port.Location = New System.Drawing.Point(203, 13)
        Me.SfpTx1Port.Name = "SfpTx1Port"
        Me.SfpTx1Port.PortColor = System.Drawing.Color.Transparent
        Me.SfpTx1Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx1Port.PortName = "SFP Tx1"
        Me.SfpTx1Port.Size = New System.Drawing.Size(20, 10)
        Me.SfpTx1Port.TabIndex = 15
        '
        'SfpRx1Port
        '
        Me.SfpRx1Port.BackColor = System.Drawing.Color.LightYellow
        Me.SfpRx1Port.Connected = False
        Me.SfpRx1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpRx1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpRx1Port.Location = New System.Drawing.Point(2, 13)
        Me.SfpRx1Port.Name = "SfpRx1Port"
        Me.SfpRx1Port.PortColor = System.Drawing.Color.DodgerBlue
        Me.SfpRx1Port.PortColored = False
        Me.SfpRx1Port.PortName = "SFP Rx1"
        Me.SfpRx1Port.Size = New System.Drawing.Size(20, 10)
        Me.SfpRx1Port.TabIndex = 14
        '
        'trPanel
        '
        Me.trPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trPanel.BackColor = System.Drawing.Color.LightYellow
        Me.trPanel.Location = New System.Drawing.Point(24, 3)
        Me.trPanel.Name = "trPanel"
        Me.trPanel.Size = New System.Drawing.Size(178, 251)
        Me.trPanel.TabIndex = 39
        Me.trPanel.Text = "Router"
        Me.trPanel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AswIn2Port
        '
        Me.AswIn2Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AswIn2Port.BackColor = System.Drawing.Color.LightYellow
        Me.AswIn2Port.ConnectableInputs = CType(resources.GetObject("AswIn2Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.AswIn2Port.ConnectionFrom = "None"
        Me.AswIn2Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.AswIn2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AswIn2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.AswIn2Port.Location = New System.Drawing.Point(203, 217)
        Me.AswIn2Port.Name = "AswIn2Port"
        Me.AswIn2Port.PortColor = System.Drawing.Color.Transparent
        Me.AswIn2Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.AswIn2Port.PortName = "ASW In2"
        Me.AswIn2Port.Size = New System.Drawing.Size(20, 10)
        Me.AswIn2Port.TabIndex = 27
        '
        'AswIn3Port
        '
        Me.AswIn3Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AswIn3Port.BackColor = System.Drawing.Color.LightYellow
        Me.AswIn3Port.ConnectableInputs = CType(resources.GetObject("AswIn3Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.AswIn3Port.ConnectionFrom = "None"
        Me.AswIn3Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.AswIn3Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AswIn3Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.AswIn3Port.Location = New System.Drawing.Point(203, 233)
        Me.AswIn3Port.Name = "AswIn3Port"
        Me.AswIn3Port.PortColor = System.Drawing.Color.Transparent
        Me.AswIn3Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.AswIn3Port.PortName = "ASW In3"
        Me.AswIn3Port.Size = New System.Drawing.Size(20, 10)
        Me.AswIn3Port.TabIndex = 28
        '
        'InputPort2
        '
        Me.InputPort2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputPort2.BackColor = System.Drawing.Color.LightYellow
        Me.InputPort2.ConnectableInputs = CType(resources.GetObject("InputPort2.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.InputPort2.ConnectionFrom = "None"
        Me.InputPort2.Cursor = System.Windows.Forms.Cursors.Default
        Me.InputPort2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputPort2.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.InputPort2.Location = New System.Drawing.Point(203, 130)
        Me.InputPort2.Name = "InputPort2"
        Me.InputPort2.PortColor = System.Drawing.Color.Transparent
        Me.InputPort2.PortCursor = System.Windows.Forms.Cursors.Default
        Me.InputPort2.PortName = "Mod LyA In"
        Me.InputPort2.Size = New System.Drawing.Size(20, 10)
        Me.InputPort2.TabIndex = 41
        '
        'InputPort3
        '
        Me.InputPort3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputPort3.BackColor = System.Drawing.Color.LightYellow
        Me.InputPort3.ConnectableInputs = CType(resources.GetObject("InputPort3.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.InputPort3.ConnectionFrom = "None"
        Me.InputPort3.Cursor = System.Windows.Forms.Cursors.Default
        Me.InputPort3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputPort3.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.InputPort3.Location = New System.Drawing.Point(203, 148)
        Me.InputPort3.Name = "InputPort3"
        Me.InputPort3.PortColor = System.Drawing.Color.Transparent
        Me.InputPort3.PortCursor = System.Windows.Forms.Cursors.Default
        Me.InputPort3.PortName = "Mod LyB In"
        Me.InputPort3.Size = New System.Drawing.Size(20, 10)
        Me.InputPort3.TabIndex = 296
        '
        'InputPort4
        '
        Me.InputPort4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputPort4.BackColor = System.Drawing.Color.LightYellow
        Me.InputPort4.ConnectableInputs = CType(resources.GetObject("InputPort4.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.InputPort4.ConnectionFrom = "None"
        Me.InputPort4.Cursor = System.Windows.Forms.Cursors.Default
        Me.InputPort4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputPort4.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.InputPort4.Location = New System.Drawing.Point(203, 166)
        Me.InputPort4.Name = "InputPort4"
        Me.InputPort4.PortColor = System.Drawing.Color.Transparent
        Me.InputPort4.PortCursor = System.Windows.Forms.Cursors.Default
        Me.InputPort4.PortName = "Mod LyC In"
        Me.InputPort4.Size = New System.Drawing.Size(20, 10)
        Me.InputPort4.TabIndex = 297
        '
        'lblInt2StateTx
        '
        Me.lblInt2StateTx.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblInt2StateTx.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblInt2StateTx.BlendFactor = 1.0!
        Me.lblInt2StateTx.BlendPosition = 0.5!
        Me.lblInt2StateTx.BorderWidth = 1.0!
        Me.lblInt2StateTx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt2StateTx.Location = New System.Drawing.Point(717, 105)
        Me.lblInt2StateTx.Name = "lblInt2StateTx"
        Me.lblInt2StateTx.PreventMouseWheelScroll = False
        Me.lblInt2StateTx.ShowAsNormalLabel = False
        Me.lblInt2StateTx.Size = New System.Drawing.Size(79, 14)
        Me.lblInt2StateTx.TabIndex = 131
        Me.lblInt2StateTx.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblInt2StateTx.TextMarginHorizontal = 0
        Me.lblInt2StateTx.TextMarginVertical = 0
        Me.lblInt2StateTx.VarName = "Int2 State"
        '
        'lblInt1StateTx
        '
        Me.lblInt1StateTx.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblInt1StateTx.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblInt1StateTx.BlendFactor = 1.0!
        Me.lblInt1StateTx.BlendPosition = 0.5!
        Me.lblInt1StateTx.BorderWidth = 1.0!
        Me.lblInt1StateTx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt1StateTx.Location = New System.Drawing.Point(717, 85)
        Me.lblInt1StateTx.Name = "lblInt1StateTx"
        Me.lblInt1StateTx.PreventMouseWheelScroll = False
        Me.lblInt1StateTx.ShowAsNormalLabel = False
        Me.lblInt1StateTx.Size = New System.Drawing.Size(79, 14)
        Me.lblInt1StateTx.TabIndex = 130
        Me.lblInt1StateTx.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblInt1StateTx.TextMarginHorizontal = 0
        Me.lblInt1StateTx.TextMarginVertical = 0
        Me.lblInt1StateTx.VarName = "Int1 State"
        '
        'lblSfpTx1State
        '
        Me.lblSfpTx1State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpTx1State.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblSfpTx1State.BlendFactor = 1.0!
        Me.lblSfpTx1State.BlendPosition = 0.5!
        Me.lblSfpTx1State.BorderWidth = 1.0!
        Me.lblSfpTx1State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpTx1State.Location = New System.Drawing.Point(717, 41)
        Me.lblSfpTx1State.Name = "lblSfpTx1State"
        Me.lblSfpTx1State.PreventMouseWheelScroll = False
        Me.lblSfpTx1State.ShowAsNormalLabel = False
        Me.lblSfpTx1State.Size = New System.Drawing.Size(79, 14)
        Me.lblSfpTx1State.TabIndex = 96
        Me.lblSfpTx1State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSfpTx1State.TextMarginHorizontal = 0
        Me.lblSfpTx1State.TextMarginVertical = 0
        Me.lblSfpTx1State.VarName = "Tx1 State"
        '
        'lblInt2StateRx
        '
        Me.lblInt2StateRx.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblInt2StateRx.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblInt2StateRx.BlendFactor = 1.0!
        Me.lblInt2StateRx.BlendPosition = 0.5!
        Me.lblInt2StateRx.BorderWidth = 1.0!
        Me.lblInt2StateRx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt2StateRx.Location = New System.Drawing.Point(243, 105)
        Me.lblInt2StateRx.Name = "lblInt2StateRx"
        Me.lblInt2StateRx.PreventMouseWheelScroll = False
        Me.lblInt2StateRx.ShowAsNormalLabel = False
        Me.lblInt2StateRx.Size = New System.Drawing.Size(79, 14)
        Me.lblInt2StateRx.TabIndex = 115
        Me.lblInt2StateRx.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblInt2StateRx.TextMarginHorizontal = 0
        Me.lblInt2StateRx.TextMarginVertical = 0
        Me.lblInt2StateRx.VarName = "Int2 State"
        '
        'lblInt1StateRx
        '
        Me.lblInt1StateRx.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblInt1StateRx.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblInt1StateRx.BlendFactor = 1.0!
        Me.lblInt1StateRx.BlendPosition = 0.5!
        Me.lblInt1StateRx.BorderWidth = 1.0!
        Me.lblInt1StateRx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt1StateRx.Location = New System.Drawing.Point(243, 86)
        Me.lblInt1StateRx.Name = "lblInt1StateRx"
        Me.lblInt1StateRx.PreventMouseWheelScroll = False
        Me.lblInt1StateRx.ShowAsNormalLabel = False
        Me.lblInt1StateRx.Size = New System.Drawing.Size(79, 14)
        Me.lblInt1StateRx.TabIndex = 114
        Me.lblInt1StateRx.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblInt1StateRx.TextMarginHorizontal = 0
        Me.lblInt1StateRx.TextMarginVertical = 0
        Me.lblInt1StateRx.VarName = "Int1 State"
        '
        'lblSfpRx2State
        '
        Me.lblSfpRx2State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpRx2State.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblSfpRx2State.BlendFactor = 1.0!
        Me.lblSfpRx2State.BlendPosition = 0.5!
        Me.lblSfpRx2State.BorderWidth = 1.0!
        Me.lblSfpRx2State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpRx2State.Location = New System.Drawing.Point(243, 60)
        Me.lblSfpRx2State.Name = "lblSfpRx2State"
        Me.lblSfpRx2State.PreventMouseWheelScroll = False
        Me.lblSfpRx2State.ShowAsNormalLabel = False
        Me.lblSfpRx2State.Size = New System.Drawing.Size(79, 14)
        Me.lblSfpRx2State.TabIndex = 82
        Me.lblSfpRx2State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSfpRx2State.TextMarginHorizontal = 0
        Me.lblSfpRx2State.TextMarginVertical = 0
        Me.lblSfpRx2State.VarName = "Rx2 State"
        '
        'lblSfpRx1State
        '
        Me.lblSfpRx1State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpRx1State.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblSfpRx1State.BlendFactor = 1.0!
        Me.lblSfpRx1State.BlendPosition = 0.5!
        Me.lblSfpRx1State.BorderWidth = 1.0!
        Me.lblSfpRx1State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpRx1State.Location = New System.Drawing.Point(243, 41)
        Me.lblSfpRx1State.Name = "lblSfpRx1State"
        Me.lblSfpRx1State.PreventMouseWheelScroll = False
        Me.lblSfpRx1State.ShowAsNormalLabel = False
        Me.lblSfpRx1State.Size = New System.Drawing.Size(79, 14)
        Me.lblSfpRx1State.TabIndex = 81
        Me.lblSfpRx1State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSfpRx1State.TextMarginHorizontal = 0
        Me.lblSfpRx1State.TextMarginVertical = 0
        Me.lblSfpRx1State.VarName = "Rx1 State"
        '
        '_ShapeControl59
        '
        Me._ShapeControl59.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl59.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl59.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl59.BorderWidth = 3
        Me._ShapeControl59.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl59.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl59.Location = New System.Drawing.Point(319, 260)
        Me._ShapeControl59.Name = "_ShapeControl59"
        Me._ShapeControl59.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl59.Size = New System.Drawing.Size(1, 50)
        Me._ShapeControl59.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl59.TabIndex = 68
        Me._ShapeControl59.UseGradient = False
        '
        'Sfp1InputPortInterface
        '
        Me.Sfp1InputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp1InputPortInterface.InterfaceName = "Rx1"
        Me.Sfp1InputPortInterface.Location = New System.Drawing.Point(37, 48)
        Me.Sfp1InputPortInterface.Name = "Sfp1InputPortInterface"
        Me.Sfp1InputPortInterface.PortName = "SFP 1"
        Me.Sfp1InputPortInterface.ReadOnly = False
        Me.Sfp1InputPortInterface.Size = New System.Drawing.Size(301, 17)
        Me.Sfp1InputPortInterface.TabIndex = 281
        Me.Sfp1InputPortInterface.VCText = ""
        Me.Sfp1InputPortInterface.VCVisible = False
        '
        'Sfp2InputPortInterface
        '
        Me.Sfp2InputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp2InputPortInterface.InterfaceName = "Rx2"
        Me.Sfp2InputPortInterface.Location = New System.Drawing.Point(37, 67)
        Me.Sfp2InputPortInterface.Name = "Sfp2InputPortInterface"
        Me.Sfp2InputPortInterface.PortName = "SFP 2"
        Me.Sfp2InputPortInterface.ReadOnly = False
        Me.Sfp2InputPortInterface.Size = New System.Drawing.Size(301, 17)
        Me.Sfp2InputPortInterface.TabIndex = 282
        Me.Sfp2InputPortInterface.VCText = ""
        Me.Sfp2InputPortInterface.VCVisible = False
        '
        'Int1InputPortInterface
        '
        Me.Int1InputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Int1InputPortInterface.InterfaceName = "Int1"
        Me.Int1InputPortInterface.Location = New System.Drawing.Point(37, 93)
        Me.Int1InputPortInterface.Name = "Int1InputPortInterface"
        Me.Int1InputPortInterface.PortName = "Int 1"
        Me.Int1InputPortInterface.ReadOnly = False
        Me.Int1InputPortInterface.Size = New System.Drawing.Size(301, 17)
        Me.Int1InputPortInterface.TabIndex = 283
        Me.Int1InputPortInterface.VCText = ""
        Me.Int1InputPortInterface.VCVisible = False
        '
        'Int2InputPortInterface
        '
        Me.Int2InputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Int2InputPortInterface.InterfaceName = "Int2"
        Me.Int2InputPortInterface.Location = New System.Drawing.Point(37, 112)
        Me.Int2InputPortInterface.Name = "Int2InputPortInterface"
        Me.Int2InputPortInterface.PortName = "Int 2"
        Me.Int2InputPortInterface.ReadOnly = False
        Me.Int2InputPortInterface.Size = New System.Drawing.Size(301, 17)
        Me.Int2InputPortInterface.TabIndex = 284
        Me.Int2InputPortInterface.VCText = ""
        Me.Int2InputPortInterface.VCVisible = False
        '
        'Sfp1OutputPortInterface
        '
        Me.Sfp1OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp1OutputPortInterface.InterfaceName = "Tx1"
        Me.Sfp1OutputPortInterface.Location = New System.Drawing.Point(563, 48)
        Me.Sfp1OutputPortInterface.Name = "Sfp1OutputPortInterface"
        Me.Sfp1OutputPortInterface.PortName = "SFP 1"
        Me.Sfp1OutputPortInterface.ReadOnly = False
        Me.Sfp1OutputPortInterface.Size = New System.Drawing.Size(301, 17)
        Me.Sfp1OutputPortInterface.TabIndex = 285
        Me.Sfp1OutputPortInterface.VCText = ""
        Me.Sfp1OutputPortInterface.VCVisible = False
        '
        'Sfp2OutputPortInterface
        '
        Me.Sfp2OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp2OutputPortInterface.InterfaceName = "Tx2"
        Me.Sfp2OutputPortInterface.Location = New System.Drawing.Point(563, 67)
        Me.Sfp2OutputPortInterface.Name = "Sfp2OutputPortInterface"
        Me.Sfp2OutputPortInterface.PortName = "SFP 2"
        Me.Sfp2OutputPortInterface.ReadOnly = False
        Me.Sfp2OutputPortInterface.Size = New System.Drawing.Size(301, 17)
        Me.Sfp2OutputPortInterface.TabIndex = 286
        Me.Sfp2OutputPortInterface.VCText = ""
        Me.Sfp2OutputPortInterface.VCVisible = False
        '
        'Int1OutputPortInterface
        '
        Me.Int1OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Int1OutputPortInterface.InterfaceName = "Int1"
        Me.Int1OutputPortInterface.Location = New System.Drawing.Point(563, 93)
        Me.Int1OutputPortInterface.Name = "Int1OutputPortInterface"
        Me.Int1OutputPortInterface.PortName = "Int 1"
        Me.Int1OutputPortInterface.ReadOnly = False
        Me.Int1OutputPortInterface.Size = New System.Drawing.Size(301, 17)
        Me.Int1OutputPortInterface.TabIndex = 287
        Me.Int1OutputPortInterface.VCText = ""
        Me.Int1OutputPortInterface.VCVisible = False
        '
        'Int2OutputPortInterface
        '
        Me.Int2OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Int2OutputPortInterface.InterfaceName = "Int2"
        Me.Int2OutputPortInterface.Location = New System.Drawing.Point(563, 112)
        Me.Int2OutputPortInterface.Name = "Int2OutputPortInterface"
        Me.Int2OutputPortInterface.PortName = "Int 2"
        Me.Int2OutputPortInterface.ReadOnly = False
        Me.Int2OutputPortInterface.Size = New System.Drawing.Size(301, 17)
        Me.Int2OutputPortInterface.TabIndex = 288
        Me.Int2OutputPortInterface.VCText = ""
        Me.Int2OutputPortInterface.VCVisible = False
        '
        'Label30
        '
        Me.Label30.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(563, 160)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(43, 13)
        Me.Label30.TabIndex = 325
        Me.Label30.Text = "Layer A"
        '
        'tmrPaintConnections
        '
        Me.tmrPaintConnections.Interval = 25
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.MyPanel1)
        Me.Panel1.Controls.Add(Me.lblInt2StateTx)
        Me.Panel1.Controls.Add(Me.lblInt1StateTx)
        Me.Panel1.Controls.Add(Me.lblSfpTx2State)
        Me.Panel1.Controls.Add(Me._ShapeControl23)
        Me.Panel1.Controls.Add(Me.lblSfpTx1State)
        Me.Panel1.Controls.Add(Me._ShapeControl22)
        Me.Panel1.Controls.Add(Me.lblInt2StateRx)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.lblSfpRx2State)
        Me.Panel1.Controls.Add(Me._ShapeControl21)
        Me.Panel1.Controls.Add(Me.lblInt1StateRx)
        Me.Panel1.Controls.Add(Me.lblSfpRx1State)
        Me.Panel1.Controls.Add(Me._ShapeControl20)
        Me.Panel1.Controls.Add(Me.sbtGPS)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.sbtRfPart)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me._ShapeControl25)
        Me.Panel1.Controls.Add(Me.sbtAsiSwitch)
        Me.Panel1.Controls.Add(Me._ShapeControl19)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me._ShapeControl26)
        Me.Panel1.Controls.Add(Me._ShapeControl42)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me._ShapeControl41)
        Me.Panel1.Controls.Add(Me._ShapeControl17)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.MyPanel2)
        Me.Panel1.Controls.Add(Me._ShapeControl18)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me._ShapeControl40)
        Me.Panel1.Controls.Add(Me._ShapeControl16)
        Me.Panel1.Controls.Add(Me._ShapeControl24)
        Me.Panel1.Controls.Add(Me._ShapeControl39)
        Me.Panel1.Controls.Add(Me._ShapeControl15)
        Me.Panel1.Controls.Add(Me._ShapeControl38)
        Me.Panel1.Controls.Add(Me._ShapeControl27)
        Me.Panel1.Controls.Add(Me.pnlModulator)
        Me.Panel1.Controls.Add(Me._ShapeControl37)
        Me.Panel1.Controls.Add(Me._ShapeControl28)
        Me.Panel1.Controls.Add(Me.pnlGPS)
        Me.Panel1.Controls.Add(Me._ShapeControl3)
        Me.Panel1.Controls.Add(Me._ShapeControl29)
        Me.Panel1.Controls.Add(Me._ShapeControl36)
        Me.Panel1.Controls.Add(Me._ShapeControl4)
        Me.Panel1.Controls.Add(Me._ShapeControl59)
        Me.Panel1.Controls.Add(Me._ShapeControl30)
        Me.Panel1.Controls.Add(Me.MyPanel9)
        Me.Panel1.Controls.Add(Me._ShapeControl1)
        Me.Panel1.Controls.Add(Me._ShapeControl33)
        Me.Panel1.Controls.Add(Me._ShapeControl31)
        Me.Panel1.Controls.Add(Me._ShapeControl34)
        Me.Panel1.Controls.Add(Me._ShapeControl2)
        Me.Panel1.Controls.Add(Me._ShapeControl14)
        Me.Panel1.Controls.Add(Me._ShapeControl32)
        Me.Panel1.Controls.Add(Me._ShapeControl13)
        Me.Panel1.Controls.Add(Me._ShapeControl12)
        Me.Panel1.Controls.Add(Me._ShapeControl9)
        Me.Panel1.Controls.Add(Me.pnlPort)
        Me.Panel1.Controls.Add(Me._ShapeControl10)
        Me.Panel1.Controls.Add(Me._ShapeControl11)
        Me.Panel1.Controls.Add(Me._ShapeControl8)
        Me.Panel1.Controls.Add(Me._ShapeControl5)
        Me.Panel1.Controls.Add(Me.pnlRouter)
        Me.Panel1.Controls.Add(Me.pnlASW)
        Me.Panel1.Controls.Add(Me._ShapeControl7)
        Me.Panel1.Controls.Add(Me._ShapeControl6)
        Me.Panel1.Controls.Add(Me.Int2InputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp2InputPortInterface)
        Me.Panel1.Controls.Add(Me.Int1InputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp1InputPortInterface)
        Me.Panel1.Controls.Add(Me.Int2OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Int1OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp2OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp1OutputPortInterface)
        Me.Panel1.Controls.Add(Me.pnlRfPart)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 600)
        Me.Panel1.TabIndex = 462
        '
        'DTX2IPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Name = "DTX2IPanel"
        Me.pnlGPS.ResumeLayout(False)
        Me.pnlGPS.PerformLayout()
        Me.pnlRfPart.ResumeLayout(False)
        Me.pnlRfPart.PerformLayout()
        Me.pnlPrecorrector.ResumeLayout(False)
        Me.pnlPrecorrector.PerformLayout()
        Me.pnlModulator.ResumeLayout(False)
        Me.pnlModulator.PerformLayout()
        Me.pnlLayerC.ResumeLayout(False)
        Me.pnlLayerC.PerformLayout()
        Me.pnlLayerB.ResumeLayout(False)
        Me.pnlLayerB.PerformLayout()
        Me.pnlSFN.ResumeLayout(False)
        Me.pnlSFN.PerformLayout()
        Me.pnlLayerA.ResumeLayout(False)
        Me.pnlLayerA.PerformLayout()
        Me.pnlASW.ResumeLayout(False)
        Me.pnlASW.PerformLayout()
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.pnlRouter.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents sbtGPS As SetButton
    Friend WithEvents sbtRfPart As SetButton
    Friend WithEvents sbtAsiSwitch As SetButton
    Dim WithEvents _ShapeControl42 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl41 As MyControls.ShapeControl
    Dim WithEvents MyPanel2 As MyControls.MyPanel
    Dim WithEvents _ShapeControl40 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl39 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl38 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl37 As MyControls.ShapeControl
    Dim WithEvents pnlGPS As MyControls.MyPanel
    Dim WithEvents StateLabel24 As StateLabel
    Dim WithEvents StateLabel25 As StateLabel
    Dim WithEvents StateLabel26 As StateLabel
    Dim WithEvents _ShapeControl36 As MyControls.ShapeControl
    Dim WithEvents MyPanel9 As MyControls.MyPanel
    Dim WithEvents _ShapeControl33 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl34 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl14 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl13 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl9 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl10 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl8 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl7 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl6 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl5 As MyControls.ShapeControl
    Dim WithEvents pnlPort As MyControls.MyPanel
    Dim WithEvents _ShapeControl32 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl31 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl30 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl29 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl28 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl27 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl24 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl26 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl25 As MyControls.ShapeControl
    Dim WithEvents pnlRfPart As MyControls.MyPanel
    Dim WithEvents _ShapeControl35 As MyControls.ShapeControl
    Dim WithEvents pnlPrecorrector As MyControls.MyPanel
    Friend WithEvents sbtPrecorrector As SetButton
    Dim WithEvents StateLabel21 As StateLabel
    Dim WithEvents StateLabel22 As StateLabel
    Dim WithEvents StateLabel18 As StateLabel
    Dim WithEvents StateLabel19 As StateLabel
    Dim WithEvents StateLabel20 As StateLabel
    Dim WithEvents _ShapeControl23 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl22 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl21 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl20 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl19 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl17 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl18 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl16 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl15 As MyControls.ShapeControl
    Dim WithEvents pnlModulator As MyControls.MyPanel
    Friend WithEvents sbtModulator As SetButton
    Dim WithEvents BtsArrow As MyControls.ShapeControl
    Dim WithEvents pnlLayerC As MyControls.MyPanel
    Friend WithEvents sbtLayerC As SetButton
    Dim WithEvents lblEmergency As StateLabel
    Dim WithEvents BtsLine As MyControls.ShapeControl
    Dim WithEvents pnlLayerB As MyControls.MyPanel
    Friend WithEvents sbtLayerB As SetButton
    Friend WithEvents sbtSFN As SetButton
    Dim WithEvents Ts1Arrow As MyControls.ShapeControl
    Dim WithEvents Ts1Line As MyControls.ShapeControl
    Dim WithEvents Ts2Arrow As MyControls.ShapeControl
    Dim WithEvents Ts2Line As MyControls.ShapeControl
    Dim WithEvents Ts3Arrow As MyControls.ShapeControl
    Dim WithEvents Ts3Line As MyControls.ShapeControl
    Dim WithEvents pnlLayerA As MyControls.MyPanel
    Friend WithEvents sbtLayerA As SetButton
    Dim WithEvents lblTS3 As StateLabel
    Dim WithEvents lblTS2 As StateLabel
    Dim WithEvents lblModulatorState As StateLabel
    Dim WithEvents lblTS1 As StateLabel
    Dim WithEvents lblBTS As StateLabel
    Dim WithEvents _ShapeControl3 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl4 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl1 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl2 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl12 As MyControls.ShapeControl
    Dim WithEvents _ShapeControl11 As MyControls.ShapeControl
    Dim WithEvents pnlASW As MyControls.MyPanel
    Dim WithEvents lblSfpTx2State As StateLabel
    Dim WithEvents MyPanel1 As MyControls.MyPanel
    Dim WithEvents lblInt2StateTx As StateLabel
    Dim WithEvents lblInt1StateTx As StateLabel
    Dim WithEvents lblSfpTx1State As StateLabel
    Dim WithEvents lblInt2StateRx As StateLabel
    Dim WithEvents lblInt1StateRx As StateLabel
    Dim WithEvents lblSfpRx2State As StateLabel
    Dim WithEvents lblSfpRx1State As StateLabel
    Dim WithEvents _ShapeControl59 As MyControls.ShapeControl
    Friend WithEvents Label30 As Label
    Friend WithEvents tmrPaintConnections As Timer
    Friend WithEvents Panel1 As Panel
End Class
