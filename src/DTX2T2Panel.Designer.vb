Partial Public Class DTX2T2Panel
    Inherits GraphicPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ComponentResourceManager1 As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DTX2T2Panel))
        Me.MyPanel9 = New MyControls.MyPanel
        Me.MyPanel2 = New MyControls.MyPanel
        Me.sbtModIn = New SetButton
        Me.MyPanel16 = New MyControls.MyPanel
        Me._ShapeControl5 = New MyShapeControl
        Me._ShapeControl42 = New MyShapeControl
        Me._ShapeControl41 = New MyShapeControl
        Me._ShapeControl39 = New MyShapeControl
        Me._ShapeControl38 = New MyShapeControl
        Me._ShapeControl37 = New MyShapeControl
        Me.pnlGPS = New MyControls.MyPanel
        Me.sbtGPS = New SetButton
        Me.StateLabel24 = New StateLabel
        Me.Label33 = New System.Windows.Forms.Label
        Me.StateLabel25 = New StateLabel
        Me.Label34 = New System.Windows.Forms.Label
        Me.StateLabel26 = New StateLabel
        Me.Label35 = New System.Windows.Forms.Label
        Me._ShapeControl36 = New MyShapeControl
        Me._ShapeControl33 = New MyShapeControl
        Me._ShapeControl34 = New MyShapeControl
        Me._ShapeControl9 = New MyShapeControl
        Me._ShapeControl10 = New MyShapeControl
        Me._ShapeControl6 = New MyShapeControl
        Me.pnlPort = New MyControls.MyPanel
        Me._ShapeControl28 = New MyShapeControl
        Me.pnlRfPart = New MyControls.MyPanel
        Me.sbtRfPart = New SetButton
        Me._ShapeControl35 = New MyShapeControl
        Me.pnlPrecorrector = New MyControls.MyPanel
        Me.sbtPrecorrector = New SetButton
        Me.Label27 = New System.Windows.Forms.Label
        Me.StateLabel21 = New StateLabel
        Me.Label28 = New System.Windows.Forms.Label
        Me.StateLabel22 = New StateLabel
        Me.StateLabel18 = New StateLabel
        Me.Label20 = New System.Windows.Forms.Label
        Me.StateLabel19 = New StateLabel
        Me.Label21 = New System.Windows.Forms.Label
        Me.StateLabel20 = New StateLabel
        Me.Label22 = New System.Windows.Forms.Label
        Me._ShapeControl19 = New MyShapeControl
        Me._ShapeControl17 = New MyShapeControl
        Me._ShapeControl18 = New MyShapeControl
        Me._ShapeControl16 = New MyShapeControl
        Me._ShapeControl15 = New MyShapeControl
        Me.pnlModulator = New MyControls.MyPanel
        Me.sbtModulator = New SetButton
        Me.pnlL1Post = New MyControls.MyPanel
        Me.sbtL1Post = New SetButton
        Me._ShapeControl7 = New MyShapeControl
        Me.Label49 = New System.Windows.Forms.Label
        Me.MyPanel4 = New MyControls.MyPanel
        Me.StateLabel46 = New StateLabel
        Me.StateLabel47 = New StateLabel
        Me.StateLabel48 = New StateLabel
        Me.StateLabel49 = New StateLabel
        Me.StateLabel50 = New StateLabel
        Me.StateLabel51 = New StateLabel
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.StateLabel52 = New StateLabel
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.StateLabel53 = New StateLabel
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.StateLabel54 = New StateLabel
        Me.Label61 = New System.Windows.Forms.Label
        Me.StateLabel55 = New StateLabel
        Me.StateLabel56 = New StateLabel
        Me.StateLabel57 = New StateLabel
        Me.StateLabel58 = New StateLabel
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.cmbSelectId = New MyComboBox
        Me.StateLabel59 = New StateLabel
        Me.StateLabel60 = New StateLabel
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.pnlL1Pre = New MyControls.MyPanel
        Me.sbtL1Pre = New SetButton
        Me.slblMisoGroup = New StateLabel
        Me.lblMisoGroup = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.StateLabel8 = New StateLabel
        Me.StateLabel9 = New StateLabel
        Me.StateLabel10 = New StateLabel
        Me.StateLabel11 = New StateLabel
        Me.StateLabel4 = New StateLabel
        Me.StateLabel5 = New StateLabel
        Me.StateLabel6 = New StateLabel
        Me.StateLabel7 = New StateLabel
        Me.Label8 = New System.Windows.Forms.Label
        Me.StateLabel3 = New StateLabel
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblEmergency = New StateLabel
        Me.StateLabel1 = New StateLabel
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.StateLabel2 = New StateLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlSFN = New MyControls.MyPanel
        Me.pnlSfnMode = New MyControls.MyPanel
        Me.sbtSFN = New SetButton
        Me.slblT2MIMode = New StateLabel
        Me.lblT2MIMode = New System.Windows.Forms.Label
        Me.StateLabel12 = New StateLabel
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblDynDly = New StateLabel
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblModulatorState = New StateLabel
        Me._ShapeControl3 = New MyShapeControl
        Me._ShapeControl4 = New MyShapeControl
        Me._ShapeControl1 = New MyShapeControl
        Me._ShapeControl2 = New MyShapeControl
        Me._ShapeControl12 = New MyShapeControl
        Me._ShapeControl11 = New MyShapeControl
        Me.pnlModIn = New MyControls.MyPanel
        Me.lblAswIn3 = New StateLabel
        Me.lblMpaIn6 = New System.Windows.Forms.Label
        Me.lblAswIn2 = New StateLabel
        Me.lblMpaIn5 = New System.Windows.Forms.Label
        Me.lblAswIn1 = New StateLabel
        Me.lblMpaIn4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblSfpTx2State = New StateLabel
        Me.MyPanel1 = New MyControls.MyPanel
        Me.lblBoardTemp = New System.Windows.Forms.Label
        Me.lblRamDisk = New System.Windows.Forms.Label
        Me.lblDSP = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblFPGA = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCPLD = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlRouter = New MyControls.MyPanel
        Me.OutputPort1 = New OutputPort
        Me.AswIn1Port = New InputPort
        Me.IntTx2Port = New InputPort
        Me.IntTx1Port = New InputPort
        Me.IntRx2Port = New OutputPort
        Me.IntRx1Port = New OutputPort
        Me.SfpTx2Port = New InputPort
        Me.SfpRx2Port = New OutputPort
        Me.SfpTx1Port = New InputPort
        Me.SfpRx1Port = New OutputPort
        Me.trPanel = New System.Windows.Forms.Label
        Me.AswIn2Port = New InputPort
        Me.AswIn3Port = New InputPort
        Me.lblInt2StateTx = New StateLabel
        Me.lblInt1StateTx = New StateLabel
        Me.lblSfpTx1State = New StateLabel
        Me.lblInt2StateRx = New StateLabel
        Me.lblInt1StateRx = New StateLabel
        Me.lblSfpRx2State = New StateLabel
        Me.lblSfpRx1State = New StateLabel
        Me._ShapeControl59 = New MyShapeControl
        Me.Sfp1InputPortInterface = New InputPortInterface
        Me.Sfp2InputPortInterface = New InputPortInterface
        Me.Int1InputPortInterface = New InputPortInterface
        Me.Int2InputPortInterface = New InputPortInterface
        Me.Sfp1OutputPortInterface = New OutputPortInterface
        Me.Sfp2OutputPortInterface = New OutputPortInterface
        Me.Int1OutputPortInterface = New OutputPortInterface
        Me.Int2OutputPortInterface = New OutputPortInterface
        Me._ShapeControl40 = New MyShapeControl
        Me.tmrPaintConnections = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlGPS.SuspendLayout()
        Me.pnlRfPart.SuspendLayout()
        Me.pnlPrecorrector.SuspendLayout()
        Me.pnlModulator.SuspendLayout()
        Me.pnlL1Post.SuspendLayout()
        Me.MyPanel4.SuspendLayout()
        Me.pnlL1Pre.SuspendLayout()
        Me.pnlSFN.SuspendLayout()
        Me.pnlModIn.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.pnlRouter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyPanel9
        '
        Me.MyPanel9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel9.BlendFactor = 1.0!
        Me.MyPanel9.BlendPosition = 0.5!
        Me.MyPanel9.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel9.BorderWidth = 1.0!
        Me.MyPanel9.Curvature = 8
        Me.MyPanel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel9.Location = New System.Drawing.Point(812, 360)
        Me.MyPanel9.Name = "MyPanel9"
        Me.MyPanel9.PreventMouseWheelScroll = False
        Me.MyPanel9.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel9.TabIndex = 337
        Me.MyPanel9.Text = "RF IN"
        Me.MyPanel9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel9.TextMarginHorizontal = 0
        Me.MyPanel9.TextMarginVertical = 0
        '
        'MyPanel2
        '
        Me.MyPanel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel2.BlendFactor = 1.0!
        Me.MyPanel2.BlendPosition = 0.5!
        Me.MyPanel2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel2.BorderWidth = 1.0!
        Me.MyPanel2.Curvature = 8
        Me.MyPanel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel2.Location = New System.Drawing.Point(812, 489)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.PreventMouseWheelScroll = False
        Me.MyPanel2.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel2.TabIndex = 338
        Me.MyPanel2.Text = "GPS IN"
        Me.MyPanel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel2.TextMarginHorizontal = -2
        Me.MyPanel2.TextMarginVertical = 0
        '
        'sbtModIn
        '
        Me.sbtModIn.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.sbtModIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sbtModIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtModIn.Image = CType(ComponentResourceManager1.GetObject("sbtModIn.Image"), System.Drawing.Image)
        Me.sbtModIn.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtModIn.Location = New System.Drawing.Point(587, 143)
        Me.sbtModIn.Name = "sbtModIn"
        Me.sbtModIn.Size = New System.Drawing.Size(18, 15)
        Me.sbtModIn.TabIndex = 356
        Me.sbtModIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtModIn.TextMarginHorizontal = 0
        Me.sbtModIn.TextMarginVertical = 0
        '
        'MyPanel16
        '
        Me.MyPanel16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel16.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.MyPanel16.BlendFactor = 1.0!
        Me.MyPanel16.BlendPosition = 0.5!
        Me.MyPanel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel16.BorderWidth = 1.0!
        Me.MyPanel16.Curvature = 3
        Me.MyPanel16.Location = New System.Drawing.Point(317, 233)
        Me.MyPanel16.Name = "MyPanel16"
        Me.MyPanel16.PreventMouseWheelScroll = False
        Me.MyPanel16.Size = New System.Drawing.Size(6, 6)
        Me.MyPanel16.TabIndex = 355
        Me.MyPanel16.Text = "MyPanel16"
        Me.MyPanel16.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel16.TextMarginHorizontal = 0
        Me.MyPanel16.TextMarginVertical = 0
        '
        '_ShapeControl5
        '
        Me._ShapeControl5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl5.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl5.BorderWidth = 3
        Me._ShapeControl5.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl5.Location = New System.Drawing.Point(34, 236)
        Me._ShapeControl5.Name = "_ShapeControl5"
        Me._ShapeControl5.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl5.Size = New System.Drawing.Size(1, 150)
        Me._ShapeControl5.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl5.TabIndex = 354
        Me._ShapeControl5.UseGradient = False
        '
        '_ShapeControl42
        '
        Me._ShapeControl42.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl42.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl42.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl42.BorderWidth = 3
        Me._ShapeControl42.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl42.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl42.Location = New System.Drawing.Point(805, 497)
        Me._ShapeControl42.Name = "_ShapeControl42"
        Me._ShapeControl42.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl42.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl42.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl42.TabIndex = 353
        Me._ShapeControl42.UseGradient = False
        '
        '_ShapeControl41
        '
        Me._ShapeControl41.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl41.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl41.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl41.BorderWidth = 4
        Me._ShapeControl41.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl41.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl41.Location = New System.Drawing.Point(796, 493)
        Me._ShapeControl41.Name = "_ShapeControl41"
        Me._ShapeControl41.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me._ShapeControl41.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl41.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl41.TabIndex = 352
        Me._ShapeControl41.UseGradient = False
        '
        '_ShapeControl39
        '
        Me._ShapeControl39.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl39.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl39.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl39.BorderWidth = 4
        Me._ShapeControl39.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl39.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl39.Location = New System.Drawing.Point(714, 397)
        Me._ShapeControl39.Name = "_ShapeControl39"
        Me._ShapeControl39.Shape = MyControls.ShapeControl.ShapeType.Pentagon
        Me._ShapeControl39.Size = New System.Drawing.Size(8, 9)
        Me._ShapeControl39.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl39.TabIndex = 350
        Me._ShapeControl39.UseGradient = False
        '
        '_ShapeControl38
        '
        Me._ShapeControl38.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl38.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl38.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl38.BorderWidth = 3
        Me._ShapeControl38.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl38.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl38.Location = New System.Drawing.Point(510, 497)
        Me._ShapeControl38.Name = "_ShapeControl38"
        Me._ShapeControl38.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl38.Size = New System.Drawing.Size(131, 1)
        Me._ShapeControl38.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl38.TabIndex = 349
        Me._ShapeControl38.UseGradient = False
        '
        '_ShapeControl37
        '
        Me._ShapeControl37.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl37.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl37.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl37.BorderWidth = 4
        Me._ShapeControl37.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl37.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl37.Location = New System.Drawing.Point(501, 493)
        Me._ShapeControl37.Name = "_ShapeControl37"
        Me._ShapeControl37.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me._ShapeControl37.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl37.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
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
        Me.pnlGPS.Controls.Add(Me.sbtGPS)
        Me.pnlGPS.Controls.Add(Me.StateLabel24)
        Me.pnlGPS.Controls.Add(Me.Label33)
        Me.pnlGPS.Controls.Add(Me.StateLabel25)
        Me.pnlGPS.Controls.Add(Me.Label34)
        Me.pnlGPS.Controls.Add(Me.StateLabel26)
        Me.pnlGPS.Controls.Add(Me.Label35)
        Me.pnlGPS.Curvature = 4
        Me.pnlGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlGPS.Location = New System.Drawing.Point(641, 459)
        Me.pnlGPS.Name = "pnlGPS"
        Me.pnlGPS.PreventMouseWheelScroll = False
        Me.pnlGPS.Size = New System.Drawing.Size(155, 76)
        Me.pnlGPS.TabIndex = 347
        Me.pnlGPS.Text = "GPS"
        Me.pnlGPS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlGPS.TextMarginHorizontal = 0
        Me.pnlGPS.TextMarginVertical = 6
        '
        'sbtGPS
        '
        Me.sbtGPS.BackColor = System.Drawing.Color.BurlyWood
        Me.sbtGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtGPS.Image = CType(ComponentResourceManager1.GetObject("sbtGPS.Image"), System.Drawing.Image)
        Me.sbtGPS.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtGPS.Location = New System.Drawing.Point(5, 5)
        Me.sbtGPS.Name = "sbtGPS"
        Me.sbtGPS.Size = New System.Drawing.Size(18, 15)
        Me.sbtGPS.TabIndex = 307
        Me.sbtGPS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtGPS.TextMarginHorizontal = 0
        Me.sbtGPS.TextMarginVertical = 0
        '
        'StateLabel24
        '
        Me.StateLabel24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StateLabel24.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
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
        Me.StateLabel25.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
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
        Me.StateLabel26.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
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
        Me._ShapeControl36.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl36.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl36.Location = New System.Drawing.Point(787, 368)
        Me._ShapeControl36.Name = "_ShapeControl36"
        Me._ShapeControl36.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl36.Size = New System.Drawing.Size(28, 1)
        Me._ShapeControl36.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl36.TabIndex = 346
        Me._ShapeControl36.UseGradient = False
        '
        '_ShapeControl33
        '
        Me._ShapeControl33.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl33.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl33.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl33.BorderWidth = 4
        Me._ShapeControl33.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl33.Location = New System.Drawing.Point(803, 321)
        Me._ShapeControl33.Name = "_ShapeControl33"
        Me._ShapeControl33.Shape = MyControls.ShapeControl.ShapeType.Triangle_down
        Me._ShapeControl33.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl33.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl33.TabIndex = 344
        Me._ShapeControl33.UseGradient = False
        '
        '_ShapeControl34
        '
        Me._ShapeControl34.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl34.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl34.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl34.BorderWidth = 3
        Me._ShapeControl34.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl34.Location = New System.Drawing.Point(796, 325)
        Me._ShapeControl34.Name = "_ShapeControl34"
        Me._ShapeControl34.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl34.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl34.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl34.TabIndex = 345
        Me._ShapeControl34.UseGradient = False
        '
        '_ShapeControl9
        '
        Me._ShapeControl9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl9.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl9.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl9.BorderWidth = 4
        Me._ShapeControl9.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl9.Location = New System.Drawing.Point(632, 321)
        Me._ShapeControl9.Name = "_ShapeControl9"
        Me._ShapeControl9.Shape = MyControls.ShapeControl.ShapeType.Triangle_down
        Me._ShapeControl9.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl9.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl9.TabIndex = 340
        Me._ShapeControl9.UseGradient = False
        '
        '_ShapeControl10
        '
        Me._ShapeControl10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl10.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl10.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl10.BorderWidth = 3
        Me._ShapeControl10.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl10.Location = New System.Drawing.Point(622, 325)
        Me._ShapeControl10.Name = "_ShapeControl10"
        Me._ShapeControl10.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl10.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl10.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl10.TabIndex = 341
        Me._ShapeControl10.UseGradient = False
        '
        '_ShapeControl6
        '
        Me._ShapeControl6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl6.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl6.BorderWidth = 4
        Me._ShapeControl6.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl6.Location = New System.Drawing.Point(41, 381)
        Me._ShapeControl6.Name = "_ShapeControl6"
        Me._ShapeControl6.Shape = MyControls.ShapeControl.ShapeType.Triangle_down
        Me._ShapeControl6.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl6.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl6.TabIndex = 337
        Me._ShapeControl6.UseGradient = False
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
        Me.pnlPort.Location = New System.Drawing.Point(812, 317)
        Me.pnlPort.Name = "pnlPort"
        Me.pnlPort.PreventMouseWheelScroll = False
        Me.pnlPort.Size = New System.Drawing.Size(52, 17)
        Me.pnlPort.TabIndex = 336
        Me.pnlPort.Text = "RF OUT"
        Me.pnlPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlPort.TextMarginHorizontal = 0
        Me.pnlPort.TextMarginVertical = 0
        '
        '_ShapeControl28
        '
        Me._ShapeControl28.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl28.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl28.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl28.BorderWidth = 3
        Me._ShapeControl28.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl28.Location = New System.Drawing.Point(34, 385)
        Me._ShapeControl28.Name = "_ShapeControl28"
        Me._ShapeControl28.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl28.Size = New System.Drawing.Size(7, 1)
        Me._ShapeControl28.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl28.TabIndex = 329
        Me._ShapeControl28.UseGradient = False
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
        Me.pnlRfPart.Controls.Add(Me.sbtRfPart)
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
        Me.pnlRfPart.Location = New System.Drawing.Point(641, 252)
        Me.pnlRfPart.Name = "pnlRfPart"
        Me.pnlRfPart.PreventMouseWheelScroll = False
        Me.pnlRfPart.Size = New System.Drawing.Size(155, 146)
        Me.pnlRfPart.TabIndex = 320
        Me.pnlRfPart.Text = "RF Part"
        Me.pnlRfPart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlRfPart.TextMarginHorizontal = 0
        Me.pnlRfPart.TextMarginVertical = 7
        '
        'sbtRfPart
        '
        Me.sbtRfPart.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.sbtRfPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtRfPart.Image = CType(ComponentResourceManager1.GetObject("sbtRfPart.Image"), System.Drawing.Image)
        Me.sbtRfPart.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtRfPart.Location = New System.Drawing.Point(5, 5)
        Me.sbtRfPart.Name = "sbtRfPart"
        Me.sbtRfPart.Size = New System.Drawing.Size(18, 15)
        Me.sbtRfPart.TabIndex = 347
        Me.sbtRfPart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtRfPart.TextMarginHorizontal = 0
        Me.sbtRfPart.TextMarginVertical = 0
        '
        '_ShapeControl35
        '
        Me._ShapeControl35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._ShapeControl35.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl35.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl35.BorderWidth = 4
        Me._ShapeControl35.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl35.Location = New System.Drawing.Point(137, 112)
        Me._ShapeControl35.Name = "_ShapeControl35"
        Me._ShapeControl35.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me._ShapeControl35.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl35.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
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
        Me.sbtPrecorrector.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbtPrecorrector.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtPrecorrector.Image = CType(ComponentResourceManager1.GetObject("sbtPrecorrector.Image"), System.Drawing.Image)
        Me.sbtPrecorrector.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtPrecorrector.Location = New System.Drawing.Point(5, 5)
        Me.sbtPrecorrector.Name = "sbtPrecorrector"
        Me.sbtPrecorrector.Size = New System.Drawing.Size(18, 15)
        Me.sbtPrecorrector.TabIndex = 306
        Me.sbtPrecorrector.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.StateLabel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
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
        Me.StateLabel22.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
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
        Me.StateLabel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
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
        Me.StateLabel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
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
        Me.StateLabel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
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
        '_ShapeControl19
        '
        Me._ShapeControl19.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl19.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl19.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl19.BorderWidth = 3
        Me._ShapeControl19.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl19.Location = New System.Drawing.Point(735, 186)
        Me._ShapeControl19.Name = "_ShapeControl19"
        Me._ShapeControl19.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl19.Size = New System.Drawing.Size(1, 50)
        Me._ShapeControl19.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl19.TabIndex = 313
        Me._ShapeControl19.UseGradient = False
        '
        '_ShapeControl17
        '
        Me._ShapeControl17.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl17.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl17.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl17.BorderWidth = 4
        Me._ShapeControl17.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl17.Location = New System.Drawing.Point(329, 182)
        Me._ShapeControl17.Name = "_ShapeControl17"
        Me._ShapeControl17.Shape = MyControls.ShapeControl.ShapeType.Triangle_down
        Me._ShapeControl17.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl17.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl17.TabIndex = 311
        Me._ShapeControl17.UseGradient = False
        '
        '_ShapeControl18
        '
        Me._ShapeControl18.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl18.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl18.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl18.BorderWidth = 3
        Me._ShapeControl18.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl18.Location = New System.Drawing.Point(319, 186)
        Me._ShapeControl18.Name = "_ShapeControl18"
        Me._ShapeControl18.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl18.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl18.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl18.TabIndex = 312
        Me._ShapeControl18.UseGradient = False
        '
        '_ShapeControl16
        '
        Me._ShapeControl16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl16.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl16.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl16.BorderWidth = 3
        Me._ShapeControl16.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl16.Location = New System.Drawing.Point(716, 186)
        Me._ShapeControl16.Name = "_ShapeControl16"
        Me._ShapeControl16.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl16.Size = New System.Drawing.Size(20, 1)
        Me._ShapeControl16.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl16.TabIndex = 310
        Me._ShapeControl16.UseGradient = False
        '
        '_ShapeControl15
        '
        Me._ShapeControl15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl15.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl15.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl15.BorderWidth = 3
        Me._ShapeControl15.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl15.Location = New System.Drawing.Point(34, 236)
        Me._ShapeControl15.Name = "_ShapeControl15"
        Me._ShapeControl15.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl15.Size = New System.Drawing.Size(702, 1)
        Me._ShapeControl15.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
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
        Me.pnlModulator.Controls.Add(Me.pnlL1Post)
        Me.pnlModulator.Controls.Add(Me.pnlL1Pre)
        Me.pnlModulator.Controls.Add(Me.Label4)
        Me.pnlModulator.Controls.Add(Me.pnlSFN)
        Me.pnlModulator.Controls.Add(Me.lblModulatorState)
        Me.pnlModulator.Curvature = 4
        Me.pnlModulator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlModulator.Location = New System.Drawing.Point(50, 252)
        Me.pnlModulator.Name = "pnlModulator"
        Me.pnlModulator.PreventMouseWheelScroll = False
        Me.pnlModulator.Size = New System.Drawing.Size(572, 283)
        Me.pnlModulator.TabIndex = 308
        Me.pnlModulator.Text = "MODULATOR"
        Me.pnlModulator.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlModulator.TextMarginHorizontal = 0
        Me.pnlModulator.TextMarginVertical = 7
        '
        'sbtModulator
        '
        Me.sbtModulator.BackColor = System.Drawing.Color.SandyBrown
        Me.sbtModulator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtModulator.Image = CType(ComponentResourceManager1.GetObject("sbtModulator.Image"), System.Drawing.Image)
        Me.sbtModulator.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtModulator.Location = New System.Drawing.Point(8, 6)
        Me.sbtModulator.Name = "sbtModulator"
        Me.sbtModulator.Size = New System.Drawing.Size(18, 15)
        Me.sbtModulator.TabIndex = 337
        Me.sbtModulator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtModulator.TextMarginHorizontal = 0
        Me.sbtModulator.TextMarginVertical = 0
        '
        'pnlL1Post
        '
        Me.pnlL1Post.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlL1Post.BlendFactor = 1.0!
        Me.pnlL1Post.BlendPosition = 0.5!
        Me.pnlL1Post.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlL1Post.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlL1Post.BorderWidth = 1.5!
        Me.pnlL1Post.Controls.Add(Me.sbtL1Post)
        Me.pnlL1Post.Controls.Add(Me._ShapeControl7)
        Me.pnlL1Post.Controls.Add(Me.Label49)
        Me.pnlL1Post.Controls.Add(Me.MyPanel4)
        Me.pnlL1Post.Controls.Add(Me.cmbSelectId)
        Me.pnlL1Post.Controls.Add(Me.StateLabel59)
        Me.pnlL1Post.Controls.Add(Me.StateLabel60)
        Me.pnlL1Post.Controls.Add(Me.Label50)
        Me.pnlL1Post.Controls.Add(Me.Label51)
        Me.pnlL1Post.Curvature = 4
        Me.pnlL1Post.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlL1Post.Location = New System.Drawing.Point(181, 25)
        Me.pnlL1Post.Name = "pnlL1Post"
        Me.pnlL1Post.PreventMouseWheelScroll = False
        Me.pnlL1Post.Size = New System.Drawing.Size(383, 154)
        Me.pnlL1Post.TabIndex = 336
        Me.pnlL1Post.Text = "L1 POST PLP"
        Me.pnlL1Post.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlL1Post.TextMarginHorizontal = 0
        Me.pnlL1Post.TextMarginVertical = 7
        '
        'sbtL1Post
        '
        Me.sbtL1Post.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbtL1Post.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtL1Post.Image = CType(ComponentResourceManager1.GetObject("sbtL1Post.Image"), System.Drawing.Image)
        Me.sbtL1Post.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtL1Post.Location = New System.Drawing.Point(6, 5)
        Me.sbtL1Post.Name = "sbtL1Post"
        Me.sbtL1Post.Size = New System.Drawing.Size(18, 15)
        Me.sbtL1Post.TabIndex = 358
        Me.sbtL1Post.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtL1Post.TextMarginHorizontal = 0
        Me.sbtL1Post.TextMarginVertical = 0
        '
        '_ShapeControl7
        '
        Me._ShapeControl7.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl7.BorderWidth = 3
        Me._ShapeControl7.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl7.Location = New System.Drawing.Point(100, 65)
        Me._ShapeControl7.Name = "_ShapeControl7"
        Me._ShapeControl7.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl7.Size = New System.Drawing.Size(9, 1)
        Me._ShapeControl7.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl7.TabIndex = 357
        Me._ShapeControl7.UseGradient = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(6, 59)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(39, 13)
        Me.Label49.TabIndex = 356
        Me.Label49.Text = "PLP Id"
        '
        'MyPanel4
        '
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
        Me.MyPanel4.Location = New System.Drawing.Point(108, 24)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.PreventMouseWheelScroll = False
        Me.MyPanel4.Size = New System.Drawing.Size(269, 124)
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
        Me.StateLabel46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel46.BorderWidth = 1.0!
        Me.StateLabel46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel46.Location = New System.Drawing.Point(53, 4)
        Me.StateLabel46.Name = "StateLabel46"
        Me.StateLabel46.PreventMouseWheelScroll = False
        Me.StateLabel46.ShowAsNormalLabel = False
        Me.StateLabel46.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel46.TabIndex = 328
        Me.StateLabel46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel46.TextMarginHorizontal = 0
        Me.StateLabel46.TextMarginVertical = 0
        Me.StateLabel46.VarName = "Bit Rate"
        '
        'StateLabel47
        '
        Me.StateLabel47.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel47.BlendFactor = 1.0!
        Me.StateLabel47.BlendPosition = 0.5!
        Me.StateLabel47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel47.BorderWidth = 1.0!
        Me.StateLabel47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel47.Location = New System.Drawing.Point(53, 89)
        Me.StateLabel47.Name = "StateLabel47"
        Me.StateLabel47.PreventMouseWheelScroll = False
        Me.StateLabel47.ShowAsNormalLabel = False
        Me.StateLabel47.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel47.TabIndex = 336
        Me.StateLabel47.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel47.TextMarginHorizontal = 0
        Me.StateLabel47.TextMarginVertical = 0
        Me.StateLabel47.VarName = "Rot"
        '
        'StateLabel48
        '
        Me.StateLabel48.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel48.BlendFactor = 1.0!
        Me.StateLabel48.BlendPosition = 0.5!
        Me.StateLabel48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel48.BorderWidth = 1.0!
        Me.StateLabel48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel48.Location = New System.Drawing.Point(194, 4)
        Me.StateLabel48.Name = "StateLabel48"
        Me.StateLabel48.PreventMouseWheelScroll = False
        Me.StateLabel48.ShowAsNormalLabel = False
        Me.StateLabel48.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel48.TabIndex = 339
        Me.StateLabel48.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel48.TextMarginHorizontal = 0
        Me.StateLabel48.TextMarginVertical = 0
        Me.StateLabel48.VarName = "Max Blocks"
        '
        'StateLabel49
        '
        Me.StateLabel49.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel49.BlendFactor = 1.0!
        Me.StateLabel49.BlendPosition = 0.5!
        Me.StateLabel49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel49.BorderWidth = 1.0!
        Me.StateLabel49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel49.Location = New System.Drawing.Point(194, 38)
        Me.StateLabel49.Name = "StateLabel49"
        Me.StateLabel49.PreventMouseWheelScroll = False
        Me.StateLabel49.ShowAsNormalLabel = False
        Me.StateLabel49.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel49.TabIndex = 348
        Me.StateLabel49.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel49.TextMarginHorizontal = 0
        Me.StateLabel49.TextMarginVertical = 0
        Me.StateLabel49.VarName = "TI Type"
        '
        'StateLabel50
        '
        Me.StateLabel50.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel50.BlendFactor = 1.0!
        Me.StateLabel50.BlendPosition = 0.5!
        Me.StateLabel50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel50.BorderWidth = 1.0!
        Me.StateLabel50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel50.Location = New System.Drawing.Point(194, 72)
        Me.StateLabel50.Name = "StateLabel50"
        Me.StateLabel50.PreventMouseWheelScroll = False
        Me.StateLabel50.ShowAsNormalLabel = False
        Me.StateLabel50.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel50.TabIndex = 351
        Me.StateLabel50.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel50.TextMarginHorizontal = 0
        Me.StateLabel50.TextMarginVertical = 0
        Me.StateLabel50.VarName = "NPD"
        '
        'StateLabel51
        '
        Me.StateLabel51.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel51.BlendFactor = 1.0!
        Me.StateLabel51.BlendPosition = 0.5!
        Me.StateLabel51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel51.BorderWidth = 1.0!
        Me.StateLabel51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel51.Location = New System.Drawing.Point(194, 89)
        Me.StateLabel51.Name = "StateLabel51"
        Me.StateLabel51.PreventMouseWheelScroll = False
        Me.StateLabel51.ShowAsNormalLabel = False
        Me.StateLabel51.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel51.TabIndex = 350
        Me.StateLabel51.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel51.TextMarginHorizontal = 0
        Me.StateLabel51.TextMarginVertical = 0
        Me.StateLabel51.VarName = "ISSY"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(4, 4)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(45, 13)
        Me.Label52.TabIndex = 329
        Me.Label52.Text = "Bit Rate"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(4, 89)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(24, 13)
        Me.Label55.TabIndex = 344
        Me.Label55.Text = "Rot"
        '
        'StateLabel52
        '
        Me.StateLabel52.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel52.BlendFactor = 1.0!
        Me.StateLabel52.BlendPosition = 0.5!
        Me.StateLabel52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel52.BorderWidth = 1.0!
        Me.StateLabel52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel52.Location = New System.Drawing.Point(194, 21)
        Me.StateLabel52.Name = "StateLabel52"
        Me.StateLabel52.PreventMouseWheelScroll = False
        Me.StateLabel52.ShowAsNormalLabel = False
        Me.StateLabel52.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel52.TabIndex = 338
        Me.StateLabel52.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel52.TextMarginHorizontal = 0
        Me.StateLabel52.TextMarginVertical = 0
        Me.StateLabel52.VarName = "TI Len"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(4, 21)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(31, 13)
        Me.Label56.TabIndex = 340
        Me.Label56.Text = "Type"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(131, 55)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(34, 13)
        Me.Label53.TabIndex = 353
        Me.Label53.Text = "Mode"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(4, 72)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(28, 13)
        Me.Label57.TabIndex = 343
        Me.Label57.Text = "Mod"
        '
        'StateLabel53
        '
        Me.StateLabel53.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel53.BlendFactor = 1.0!
        Me.StateLabel53.BlendPosition = 0.5!
        Me.StateLabel53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel53.BorderWidth = 1.0!
        Me.StateLabel53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel53.Location = New System.Drawing.Point(53, 106)
        Me.StateLabel53.Name = "StateLabel53"
        Me.StateLabel53.PreventMouseWheelScroll = False
        Me.StateLabel53.ShowAsNormalLabel = False
        Me.StateLabel53.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel53.TabIndex = 337
        Me.StateLabel53.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel53.TextMarginHorizontal = 0
        Me.StateLabel53.TextMarginVertical = 0
        Me.StateLabel53.VarName = "FEC"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(4, 106)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(27, 13)
        Me.Label58.TabIndex = 345
        Me.Label58.Text = "FEC"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(131, 89)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(31, 13)
        Me.Label54.TabIndex = 355
        Me.Label54.Text = "ISSY"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(4, 55)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(26, 13)
        Me.Label60.TabIndex = 342
        Me.Label60.Text = "Cod"
        '
        'StateLabel54
        '
        Me.StateLabel54.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel54.BlendFactor = 1.0!
        Me.StateLabel54.BlendPosition = 0.5!
        Me.StateLabel54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel54.BorderWidth = 1.0!
        Me.StateLabel54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel54.Location = New System.Drawing.Point(194, 55)
        Me.StateLabel54.Name = "StateLabel54"
        Me.StateLabel54.PreventMouseWheelScroll = False
        Me.StateLabel54.ShowAsNormalLabel = False
        Me.StateLabel54.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel54.TabIndex = 349
        Me.StateLabel54.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel54.TextMarginHorizontal = 0
        Me.StateLabel54.TextMarginVertical = 0
        Me.StateLabel54.VarName = "Mode"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(4, 38)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(48, 13)
        Me.Label61.TabIndex = 341
        Me.Label61.Text = "Group Id"
        '
        'StateLabel55
        '
        Me.StateLabel55.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel55.BlendFactor = 1.0!
        Me.StateLabel55.BlendPosition = 0.5!
        Me.StateLabel55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel55.BorderWidth = 1.0!
        Me.StateLabel55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel55.Location = New System.Drawing.Point(53, 55)
        Me.StateLabel55.Name = "StateLabel55"
        Me.StateLabel55.PreventMouseWheelScroll = False
        Me.StateLabel55.ShowAsNormalLabel = False
        Me.StateLabel55.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel55.TabIndex = 335
        Me.StateLabel55.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel55.TextMarginHorizontal = 0
        Me.StateLabel55.TextMarginVertical = 0
        Me.StateLabel55.VarName = "Cod"
        '
        'StateLabel56
        '
        Me.StateLabel56.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel56.BlendFactor = 1.0!
        Me.StateLabel56.BlendPosition = 0.5!
        Me.StateLabel56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel56.BorderWidth = 1.0!
        Me.StateLabel56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel56.Location = New System.Drawing.Point(53, 38)
        Me.StateLabel56.Name = "StateLabel56"
        Me.StateLabel56.PreventMouseWheelScroll = False
        Me.StateLabel56.ShowAsNormalLabel = False
        Me.StateLabel56.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel56.TabIndex = 333
        Me.StateLabel56.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel56.TextMarginHorizontal = 0
        Me.StateLabel56.TextMarginVertical = 0
        Me.StateLabel56.VarName = "Group Id"
        '
        'StateLabel57
        '
        Me.StateLabel57.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel57.BlendFactor = 1.0!
        Me.StateLabel57.BlendPosition = 0.5!
        Me.StateLabel57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel57.BorderWidth = 1.0!
        Me.StateLabel57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel57.Location = New System.Drawing.Point(53, 21)
        Me.StateLabel57.Name = "StateLabel57"
        Me.StateLabel57.PreventMouseWheelScroll = False
        Me.StateLabel57.ShowAsNormalLabel = False
        Me.StateLabel57.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel57.TabIndex = 332
        Me.StateLabel57.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel57.TextMarginHorizontal = 0
        Me.StateLabel57.TextMarginVertical = 0
        Me.StateLabel57.VarName = "Type"
        '
        'StateLabel58
        '
        Me.StateLabel58.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel58.BlendFactor = 1.0!
        Me.StateLabel58.BlendPosition = 0.5!
        Me.StateLabel58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel58.BorderWidth = 1.0!
        Me.StateLabel58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel58.Location = New System.Drawing.Point(53, 72)
        Me.StateLabel58.Name = "StateLabel58"
        Me.StateLabel58.PreventMouseWheelScroll = False
        Me.StateLabel58.ShowAsNormalLabel = False
        Me.StateLabel58.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel58.TabIndex = 334
        Me.StateLabel58.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel58.TextMarginHorizontal = 0
        Me.StateLabel58.TextMarginVertical = 0
        Me.StateLabel58.VarName = "Mod"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(131, 21)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(38, 13)
        Me.Label59.TabIndex = 347
        Me.Label59.Text = "TI Len"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(131, 5)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(62, 13)
        Me.Label64.TabIndex = 346
        Me.Label64.Text = "Max Blocks"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(130, 38)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(44, 13)
        Me.Label63.TabIndex = 352
        Me.Label63.Text = "TI Type"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(131, 72)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(30, 13)
        Me.Label62.TabIndex = 354
        Me.Label62.Text = "NPD"
        '
        'cmbSelectId
        '
        Me.cmbSelectId.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSelectId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSelectId.Location = New System.Drawing.Point(58, 58)
        Me.cmbSelectId.Name = "cmbSelectId"
        Me.cmbSelectId.SelectedIndex = -1
        Me.cmbSelectId.SelectedItem = Nothing
        Me.cmbSelectId.SelectionLength = 0
        Me.cmbSelectId.Size = New System.Drawing.Size(42, 15)
        Me.cmbSelectId.TabIndex = 332
        '
        'StateLabel59
        '
        Me.StateLabel59.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel59.BlendFactor = 1.0!
        Me.StateLabel59.BlendPosition = 0.5!
        Me.StateLabel59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel59.BorderWidth = 1.0!
        Me.StateLabel59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel59.Location = New System.Drawing.Point(58, 41)
        Me.StateLabel59.Name = "StateLabel59"
        Me.StateLabel59.PreventMouseWheelScroll = False
        Me.StateLabel59.ShowAsNormalLabel = False
        Me.StateLabel59.Size = New System.Drawing.Size(42, 14)
        Me.StateLabel59.TabIndex = 326
        Me.StateLabel59.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel59.TextMarginHorizontal = 0
        Me.StateLabel59.TextMarginVertical = 0
        Me.StateLabel59.VarName = "Detect Id"
        '
        'StateLabel60
        '
        Me.StateLabel60.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel60.BlendFactor = 1.0!
        Me.StateLabel60.BlendPosition = 0.5!
        Me.StateLabel60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel60.BorderWidth = 1.0!
        Me.StateLabel60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel60.Location = New System.Drawing.Point(58, 24)
        Me.StateLabel60.Name = "StateLabel60"
        Me.StateLabel60.PreventMouseWheelScroll = False
        Me.StateLabel60.ShowAsNormalLabel = False
        Me.StateLabel60.Size = New System.Drawing.Size(42, 14)
        Me.StateLabel60.TabIndex = 324
        Me.StateLabel60.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel60.TextMarginHorizontal = 0
        Me.StateLabel60.TextMarginVertical = 0
        Me.StateLabel60.VarName = "Num PLP"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(6, 41)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(51, 13)
        Me.Label50.TabIndex = 327
        Me.Label50.Text = "Detect Id"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(6, 24)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(52, 13)
        Me.Label51.TabIndex = 325
        Me.Label51.Text = "Num PLP"
        '
        'pnlL1Pre
        '
        Me.pnlL1Pre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlL1Pre.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlL1Pre.BlendFactor = 1.0!
        Me.pnlL1Pre.BlendPosition = 0.5!
        Me.pnlL1Pre.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlL1Pre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlL1Pre.BorderWidth = 1.5!
        Me.pnlL1Pre.Controls.Add(Me.sbtL1Pre)
        Me.pnlL1Pre.Controls.Add(Me.slblMisoGroup)
        Me.pnlL1Pre.Controls.Add(Me.lblMisoGroup)
        Me.pnlL1Pre.Controls.Add(Me.Label17)
        Me.pnlL1Pre.Controls.Add(Me.Label16)
        Me.pnlL1Pre.Controls.Add(Me.Label15)
        Me.pnlL1Pre.Controls.Add(Me.Label14)
        Me.pnlL1Pre.Controls.Add(Me.Label12)
        Me.pnlL1Pre.Controls.Add(Me.Label11)
        Me.pnlL1Pre.Controls.Add(Me.Label10)
        Me.pnlL1Pre.Controls.Add(Me.Label9)
        Me.pnlL1Pre.Controls.Add(Me.StateLabel8)
        Me.pnlL1Pre.Controls.Add(Me.StateLabel9)
        Me.pnlL1Pre.Controls.Add(Me.StateLabel10)
        Me.pnlL1Pre.Controls.Add(Me.StateLabel11)
        Me.pnlL1Pre.Controls.Add(Me.StateLabel4)
        Me.pnlL1Pre.Controls.Add(Me.StateLabel5)
        Me.pnlL1Pre.Controls.Add(Me.StateLabel6)
        Me.pnlL1Pre.Controls.Add(Me.StateLabel7)
        Me.pnlL1Pre.Controls.Add(Me.Label8)
        Me.pnlL1Pre.Controls.Add(Me.StateLabel3)
        Me.pnlL1Pre.Controls.Add(Me.Label5)
        Me.pnlL1Pre.Controls.Add(Me.lblEmergency)
        Me.pnlL1Pre.Controls.Add(Me.StateLabel1)
        Me.pnlL1Pre.Controls.Add(Me.Label19)
        Me.pnlL1Pre.Controls.Add(Me.Label23)
        Me.pnlL1Pre.Controls.Add(Me.StateLabel2)
        Me.pnlL1Pre.Curvature = 4
        Me.pnlL1Pre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlL1Pre.Location = New System.Drawing.Point(8, 25)
        Me.pnlL1Pre.Name = "pnlL1Pre"
        Me.pnlL1Pre.PreventMouseWheelScroll = False
        Me.pnlL1Pre.Size = New System.Drawing.Size(169, 250)
        Me.pnlL1Pre.TabIndex = 330
        Me.pnlL1Pre.Text = "L1 PRE"
        Me.pnlL1Pre.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlL1Pre.TextMarginHorizontal = 0
        Me.pnlL1Pre.TextMarginVertical = 7
        '
        'sbtL1Pre
        '
        Me.sbtL1Pre.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbtL1Pre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtL1Pre.Image = CType(ComponentResourceManager1.GetObject("sbtL1Pre.Image"), System.Drawing.Image)
        Me.sbtL1Pre.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtL1Pre.Location = New System.Drawing.Point(6, 5)
        Me.sbtL1Pre.Name = "sbtL1Pre"
        Me.sbtL1Pre.Size = New System.Drawing.Size(18, 15)
        Me.sbtL1Pre.TabIndex = 337
        Me.sbtL1Pre.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtL1Pre.TextMarginHorizontal = 0
        Me.sbtL1Pre.TextMarginVertical = 0
        '
        'slblMisoGroup
        '
        Me.slblMisoGroup.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.slblMisoGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblMisoGroup.BlendFactor = 1.0!
        Me.slblMisoGroup.BlendPosition = 0.5!
        Me.slblMisoGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblMisoGroup.BorderWidth = 1.0!
        Me.slblMisoGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblMisoGroup.Location = New System.Drawing.Point(90, 41)
        Me.slblMisoGroup.Name = "slblMisoGroup"
        Me.slblMisoGroup.PreventMouseWheelScroll = False
        Me.slblMisoGroup.ShowAsNormalLabel = False
        Me.slblMisoGroup.Size = New System.Drawing.Size(70, 14)
        Me.slblMisoGroup.TabIndex = 349
        Me.slblMisoGroup.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblMisoGroup.TextMarginHorizontal = 0
        Me.slblMisoGroup.TextMarginVertical = 0
        Me.slblMisoGroup.VarName = "MISO Group"
        '
        'lblMisoGroup
        '
        Me.lblMisoGroup.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblMisoGroup.AutoSize = True
        Me.lblMisoGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMisoGroup.Location = New System.Drawing.Point(5, 41)
        Me.lblMisoGroup.Name = "lblMisoGroup"
        Me.lblMisoGroup.Size = New System.Drawing.Size(66, 13)
        Me.lblMisoGroup.TabIndex = 348
        Me.lblMisoGroup.Text = "MISO Group"
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(5, 228)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(67, 13)
        Me.Label17.TabIndex = 347
        Me.Label17.Text = "Post Scramb"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(5, 211)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 13)
        Me.Label16.TabIndex = 346
        Me.Label16.Text = "Num Data Symb"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 194)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(82, 13)
        Me.Label15.TabIndex = 345
        Me.Label15.Text = "Num T2 Frames"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(5, 177)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 13)
        Me.Label14.TabIndex = 344
        Me.Label14.Text = "T2 System Id"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 160)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 13)
        Me.Label12.TabIndex = 343
        Me.Label12.Text = "Network Id"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 143)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 342
        Me.Label11.Text = "Cell Id"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 126)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 341
        Me.Label10.Text = "Pilot Pattern"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 109)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 340
        Me.Label9.Text = "L1 Mod"
        '
        'StateLabel8
        '
        Me.StateLabel8.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.StateLabel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel8.BlendFactor = 1.0!
        Me.StateLabel8.BlendPosition = 0.5!
        Me.StateLabel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel8.BorderWidth = 1.0!
        Me.StateLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel8.Location = New System.Drawing.Point(90, 211)
        Me.StateLabel8.Name = "StateLabel8"
        Me.StateLabel8.PreventMouseWheelScroll = False
        Me.StateLabel8.ShowAsNormalLabel = False
        Me.StateLabel8.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel8.TabIndex = 339
        Me.StateLabel8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel8.TextMarginHorizontal = 0
        Me.StateLabel8.TextMarginVertical = 0
        Me.StateLabel8.VarName = "Num Data Symb"
        '
        'StateLabel9
        '
        Me.StateLabel9.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.StateLabel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel9.BlendFactor = 1.0!
        Me.StateLabel9.BlendPosition = 0.5!
        Me.StateLabel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel9.BorderWidth = 1.0!
        Me.StateLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel9.Location = New System.Drawing.Point(90, 177)
        Me.StateLabel9.Name = "StateLabel9"
        Me.StateLabel9.PreventMouseWheelScroll = False
        Me.StateLabel9.ShowAsNormalLabel = False
        Me.StateLabel9.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel9.TabIndex = 336
        Me.StateLabel9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel9.TextMarginHorizontal = 0
        Me.StateLabel9.TextMarginVertical = 0
        Me.StateLabel9.VarName = "T2 System Id"
        '
        'StateLabel10
        '
        Me.StateLabel10.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.StateLabel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel10.BlendFactor = 1.0!
        Me.StateLabel10.BlendPosition = 0.5!
        Me.StateLabel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel10.BorderWidth = 1.0!
        Me.StateLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel10.Location = New System.Drawing.Point(90, 228)
        Me.StateLabel10.Name = "StateLabel10"
        Me.StateLabel10.PreventMouseWheelScroll = False
        Me.StateLabel10.ShowAsNormalLabel = False
        Me.StateLabel10.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel10.TabIndex = 338
        Me.StateLabel10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel10.TextMarginHorizontal = 0
        Me.StateLabel10.TextMarginVertical = 0
        Me.StateLabel10.VarName = "Post Scramb"
        '
        'StateLabel11
        '
        Me.StateLabel11.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.StateLabel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel11.BlendFactor = 1.0!
        Me.StateLabel11.BlendPosition = 0.5!
        Me.StateLabel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel11.BorderWidth = 1.0!
        Me.StateLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel11.Location = New System.Drawing.Point(90, 194)
        Me.StateLabel11.Name = "StateLabel11"
        Me.StateLabel11.PreventMouseWheelScroll = False
        Me.StateLabel11.ShowAsNormalLabel = False
        Me.StateLabel11.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel11.TabIndex = 337
        Me.StateLabel11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel11.TextMarginHorizontal = 0
        Me.StateLabel11.TextMarginVertical = 0
        Me.StateLabel11.VarName = "Num T2 Frames"
        '
        'StateLabel4
        '
        Me.StateLabel4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.StateLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel4.BlendFactor = 1.0!
        Me.StateLabel4.BlendPosition = 0.5!
        Me.StateLabel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel4.BorderWidth = 1.0!
        Me.StateLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel4.Location = New System.Drawing.Point(90, 143)
        Me.StateLabel4.Name = "StateLabel4"
        Me.StateLabel4.PreventMouseWheelScroll = False
        Me.StateLabel4.ShowAsNormalLabel = False
        Me.StateLabel4.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel4.TabIndex = 335
        Me.StateLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel4.TextMarginHorizontal = 0
        Me.StateLabel4.TextMarginVertical = 0
        Me.StateLabel4.VarName = "Cell Id"
        '
        'StateLabel5
        '
        Me.StateLabel5.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.StateLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel5.BlendFactor = 1.0!
        Me.StateLabel5.BlendPosition = 0.5!
        Me.StateLabel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel5.BorderWidth = 1.0!
        Me.StateLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel5.Location = New System.Drawing.Point(90, 109)
        Me.StateLabel5.Name = "StateLabel5"
        Me.StateLabel5.PreventMouseWheelScroll = False
        Me.StateLabel5.ShowAsNormalLabel = False
        Me.StateLabel5.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel5.TabIndex = 332
        Me.StateLabel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel5.TextMarginHorizontal = 0
        Me.StateLabel5.TextMarginVertical = 0
        Me.StateLabel5.VarName = "L1 Mod"
        '
        'StateLabel6
        '
        Me.StateLabel6.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.StateLabel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel6.BlendFactor = 1.0!
        Me.StateLabel6.BlendPosition = 0.5!
        Me.StateLabel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel6.BorderWidth = 1.0!
        Me.StateLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel6.Location = New System.Drawing.Point(90, 160)
        Me.StateLabel6.Name = "StateLabel6"
        Me.StateLabel6.PreventMouseWheelScroll = False
        Me.StateLabel6.ShowAsNormalLabel = False
        Me.StateLabel6.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel6.TabIndex = 334
        Me.StateLabel6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel6.TextMarginHorizontal = 0
        Me.StateLabel6.TextMarginVertical = 0
        Me.StateLabel6.VarName = "Network Id"
        '
        'StateLabel7
        '
        Me.StateLabel7.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.StateLabel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel7.BlendFactor = 1.0!
        Me.StateLabel7.BlendPosition = 0.5!
        Me.StateLabel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel7.BorderWidth = 1.0!
        Me.StateLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel7.Location = New System.Drawing.Point(90, 126)
        Me.StateLabel7.Name = "StateLabel7"
        Me.StateLabel7.PreventMouseWheelScroll = False
        Me.StateLabel7.ShowAsNormalLabel = False
        Me.StateLabel7.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel7.TabIndex = 333
        Me.StateLabel7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel7.TextMarginHorizontal = 0
        Me.StateLabel7.TextMarginVertical = 0
        Me.StateLabel7.VarName = "Pilot Pattern"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 331
        Me.Label8.Text = "BWT Ext"
        '
        'StateLabel3
        '
        Me.StateLabel3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.StateLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel3.BlendFactor = 1.0!
        Me.StateLabel3.BlendPosition = 0.5!
        Me.StateLabel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel3.BorderWidth = 1.0!
        Me.StateLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel3.Location = New System.Drawing.Point(90, 75)
        Me.StateLabel3.Name = "StateLabel3"
        Me.StateLabel3.PreventMouseWheelScroll = False
        Me.StateLabel3.ShowAsNormalLabel = False
        Me.StateLabel3.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel3.TabIndex = 330
        Me.StateLabel3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel3.TextMarginHorizontal = 0
        Me.StateLabel3.TextMarginVertical = 0
        Me.StateLabel3.VarName = "BWT Ext"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 13)
        Me.Label5.TabIndex = 329
        Me.Label5.Text = "G/I"
        '
        'lblEmergency
        '
        Me.lblEmergency.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblEmergency.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblEmergency.BlendFactor = 1.0!
        Me.lblEmergency.BlendPosition = 0.5!
        Me.lblEmergency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEmergency.BorderWidth = 1.0!
        Me.lblEmergency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmergency.Location = New System.Drawing.Point(90, 24)
        Me.lblEmergency.Name = "lblEmergency"
        Me.lblEmergency.PreventMouseWheelScroll = False
        Me.lblEmergency.ShowAsNormalLabel = False
        Me.lblEmergency.Size = New System.Drawing.Size(70, 14)
        Me.lblEmergency.TabIndex = 324
        Me.lblEmergency.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblEmergency.TextMarginHorizontal = 0
        Me.lblEmergency.TextMarginVertical = 0
        Me.lblEmergency.VarName = "Preamble"
        '
        'StateLabel1
        '
        Me.StateLabel1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.StateLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel1.BlendFactor = 1.0!
        Me.StateLabel1.BlendPosition = 0.5!
        Me.StateLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel1.BorderWidth = 1.0!
        Me.StateLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel1.Location = New System.Drawing.Point(90, 92)
        Me.StateLabel1.Name = "StateLabel1"
        Me.StateLabel1.PreventMouseWheelScroll = False
        Me.StateLabel1.ShowAsNormalLabel = False
        Me.StateLabel1.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel1.TabIndex = 328
        Me.StateLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel1.TextMarginHorizontal = 0
        Me.StateLabel1.TextMarginVertical = 0
        Me.StateLabel1.VarName = "G/I"
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(5, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(51, 13)
        Me.Label19.TabIndex = 325
        Me.Label19.Text = "Preamble"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 58)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 13)
        Me.Label23.TabIndex = 327
        Me.Label23.Text = "Carriers"
        '
        'StateLabel2
        '
        Me.StateLabel2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.StateLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel2.BlendFactor = 1.0!
        Me.StateLabel2.BlendPosition = 0.5!
        Me.StateLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel2.BorderWidth = 1.0!
        Me.StateLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel2.Location = New System.Drawing.Point(90, 58)
        Me.StateLabel2.Name = "StateLabel2"
        Me.StateLabel2.PreventMouseWheelScroll = False
        Me.StateLabel2.ShowAsNormalLabel = False
        Me.StateLabel2.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel2.TabIndex = 326
        Me.StateLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel2.TextMarginHorizontal = 0
        Me.StateLabel2.TextMarginVertical = 0
        Me.StateLabel2.VarName = "Carriers"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(447, 7)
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
        Me.pnlSFN.Controls.Add(Me.slblT2MIMode)
        Me.pnlSFN.Controls.Add(Me.lblT2MIMode)
        Me.pnlSFN.Controls.Add(Me.StateLabel12)
        Me.pnlSFN.Controls.Add(Me.Label18)
        Me.pnlSFN.Controls.Add(Me.lblDynDly)
        Me.pnlSFN.Controls.Add(Me.Label13)
        Me.pnlSFN.Curvature = 4
        Me.pnlSFN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSFN.Location = New System.Drawing.Point(296, 195)
        Me.pnlSFN.Name = "pnlSFN"
        Me.pnlSFN.PreventMouseWheelScroll = False
        Me.pnlSFN.Size = New System.Drawing.Size(155, 80)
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
        Me.pnlSfnMode.GradientMode = MyControls.LinearGradientMode.BackwardDiagonal
        Me.pnlSfnMode.Location = New System.Drawing.Point(118, 8)
        Me.pnlSfnMode.Name = "pnlSfnMode"
        Me.pnlSfnMode.PreventMouseWheelScroll = False
        Me.pnlSfnMode.Size = New System.Drawing.Size(28, 11)
        Me.pnlSfnMode.TabIndex = 317
        Me.pnlSfnMode.Text = "SFN"
        Me.pnlSfnMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlSfnMode.TextMarginHorizontal = 1
        Me.pnlSfnMode.TextMarginVertical = -1
        '
        'sbtSFN
        '
        Me.sbtSFN.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbtSFN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtSFN.Image = CType(ComponentResourceManager1.GetObject("sbtSFN.Image"), System.Drawing.Image)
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
        Me.lblModulatorState.Location = New System.Drawing.Point(480, 6)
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
        '_ShapeControl3
        '
        Me._ShapeControl3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl3.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl3.BorderWidth = 4
        Me._ShapeControl3.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl3.Location = New System.Drawing.Point(573, 198)
        Me._ShapeControl3.Name = "_ShapeControl3"
        Me._ShapeControl3.Shape = MyControls.ShapeControl.ShapeType.Triangle_down
        Me._ShapeControl3.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl3.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl3.TabIndex = 294
        Me._ShapeControl3.UseGradient = False
        '
        '_ShapeControl4
        '
        Me._ShapeControl4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl4.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl4.BorderWidth = 3
        Me._ShapeControl4.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl4.Location = New System.Drawing.Point(563, 202)
        Me._ShapeControl4.Name = "_ShapeControl4"
        Me._ShapeControl4.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl4.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl4.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl4.TabIndex = 295
        Me._ShapeControl4.UseGradient = False
        '
        '_ShapeControl1
        '
        Me._ShapeControl1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl1.BorderWidth = 4
        Me._ShapeControl1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl1.Location = New System.Drawing.Point(573, 182)
        Me._ShapeControl1.Name = "_ShapeControl1"
        Me._ShapeControl1.Shape = MyControls.ShapeControl.ShapeType.Triangle_down
        Me._ShapeControl1.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl1.TabIndex = 292
        Me._ShapeControl1.UseGradient = False
        '
        '_ShapeControl2
        '
        Me._ShapeControl2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl2.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl2.BorderWidth = 3
        Me._ShapeControl2.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl2.Location = New System.Drawing.Point(563, 186)
        Me._ShapeControl2.Name = "_ShapeControl2"
        Me._ShapeControl2.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl2.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl2.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl2.TabIndex = 293
        Me._ShapeControl2.UseGradient = False
        '
        '_ShapeControl12
        '
        Me._ShapeControl12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl12.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl12.BorderWidth = 4
        Me._ShapeControl12.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl12.Location = New System.Drawing.Point(573, 165)
        Me._ShapeControl12.Name = "_ShapeControl12"
        Me._ShapeControl12.Shape = MyControls.ShapeControl.ShapeType.Triangle_down
        Me._ShapeControl12.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl12.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl12.TabIndex = 290
        Me._ShapeControl12.UseGradient = False
        '
        '_ShapeControl11
        '
        Me._ShapeControl11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl11.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl11.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl11.BorderWidth = 3
        Me._ShapeControl11.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl11.Location = New System.Drawing.Point(563, 169)
        Me._ShapeControl11.Name = "_ShapeControl11"
        Me._ShapeControl11.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl11.Size = New System.Drawing.Size(10, 1)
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
        Me.pnlModIn.Controls.Add(Me.lblAswIn3)
        Me.pnlModIn.Controls.Add(Me.lblMpaIn6)
        Me.pnlModIn.Controls.Add(Me.lblAswIn2)
        Me.pnlModIn.Controls.Add(Me.lblMpaIn5)
        Me.pnlModIn.Controls.Add(Me.lblAswIn1)
        Me.pnlModIn.Controls.Add(Me.lblMpaIn4)
        Me.pnlModIn.Controls.Add(Me.Label7)
        Me.pnlModIn.Curvature = 4
        Me.pnlModIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlModIn.Location = New System.Drawing.Point(582, 138)
        Me.pnlModIn.Name = "pnlModIn"
        Me.pnlModIn.PreventMouseWheelScroll = False
        Me.pnlModIn.Size = New System.Drawing.Size(134, 76)
        Me.pnlModIn.TabIndex = 289
        Me.pnlModIn.Text = "Mod In"
        Me.pnlModIn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlModIn.TextMarginHorizontal = 0
        Me.pnlModIn.TextMarginVertical = 6
        '
        'lblAswIn3
        '
        Me.lblAswIn3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAswIn3.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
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
        Me.lblMpaIn6.Location = New System.Drawing.Point(4, 23)
        Me.lblMpaIn6.Name = "lblMpaIn6"
        Me.lblMpaIn6.Size = New System.Drawing.Size(22, 13)
        Me.lblMpaIn6.TabIndex = 148
        Me.lblMpaIn6.Text = "In1"
        '
        'lblAswIn2
        '
        Me.lblAswIn2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAswIn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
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
        Me.lblAswIn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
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
        Me.lblMpaIn4.Location = New System.Drawing.Point(4, 57)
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
        Me.lblSfpTx2State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpTx2State.BlendFactor = 1.0!
        Me.lblSfpTx2State.BlendPosition = 0.5!
        Me.lblSfpTx2State.BorderWidth = 1.0!
        Me.lblSfpTx2State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpTx2State.Location = New System.Drawing.Point(717, 61)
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
        Me.lblBoardTemp.TabIndex = 169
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
        Me.pnlRouter.Curvature = 6
        Me.pnlRouter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRouter.Location = New System.Drawing.Point(338, 38)
        Me.pnlRouter.Name = "pnlRouter"
        Me.pnlRouter.PreventMouseWheelScroll = False
        Me.pnlRouter.Size = New System.Drawing.Size(225, 183)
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
        Me.OutputPort1.Location = New System.Drawing.Point(2, 143)
        Me.OutputPort1.Name = "OutputPort1"
        Me.OutputPort1.PortColor = System.Drawing.Color.DarkSeaGreen
        Me.OutputPort1.PortColored = False
        Me.OutputPort1.PortName = "Mod In"
        Me.OutputPort1.Size = New System.Drawing.Size(20, 10)
        Me.OutputPort1.TabIndex = 298
        '
        'AswIn1Port
        '
        Me.AswIn1Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AswIn1Port.BackColor = System.Drawing.Color.LightYellow
        Me.AswIn1Port.ConnectableInputs = CType(ComponentResourceManager1.GetObject("AswIn1Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.AswIn1Port.ConnectionFrom = "None"
        Me.AswIn1Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.AswIn1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AswIn1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.AswIn1Port.Location = New System.Drawing.Point(203, 126)
        Me.AswIn1Port.Name = "AswIn1Port"
        Me.AswIn1Port.PortColor = System.Drawing.Color.Transparent
        Me.AswIn1Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.AswIn1Port.PortName = "In1"
        Me.AswIn1Port.Size = New System.Drawing.Size(20, 10)
        Me.AswIn1Port.TabIndex = 26
        '
        'IntTx2Port
        '
        Me.IntTx2Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IntTx2Port.BackColor = System.Drawing.Color.LightYellow
        Me.IntTx2Port.ConnectableInputs = CType(ComponentResourceManager1.GetObject("IntTx2Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.IntTx2Port.ConnectionFrom = "None"
        Me.IntTx2Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.IntTx2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntTx2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntTx2Port.Location = New System.Drawing.Point(203, 78)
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
        Me.IntTx1Port.ConnectableInputs = CType(ComponentResourceManager1.GetObject("IntTx1Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.IntTx1Port.ConnectionFrom = "None"
        Me.IntTx1Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.IntTx1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntTx1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntTx1Port.Location = New System.Drawing.Point(203, 59)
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
        Me.IntRx2Port.Location = New System.Drawing.Point(2, 78)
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
        Me.IntRx1Port.Location = New System.Drawing.Point(2, 59)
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
        Me.SfpTx2Port.ConnectableInputs = CType(ComponentResourceManager1.GetObject("SfpTx2Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.SfpTx2Port.ConnectionFrom = "None"
        Me.SfpTx2Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpTx2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpTx2Port.Location = New System.Drawing.Point(203, 33)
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
        Me.SfpRx2Port.Location = New System.Drawing.Point(2, 33)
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
        Me.SfpTx1Port.ConnectableInputs = CType(ComponentResourceManager1.GetObject("SfpTx1Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.SfpTx1Port.ConnectionFrom = "None"
        Me.SfpTx1Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpTx1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpTx1Port.Location = New System.Drawing.Point(203, 14)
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
        Me.SfpRx1Port.Location = New System.Drawing.Point(2, 14)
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
        Me.trPanel.Location = New System.Drawing.Point(23, 3)
        Me.trPanel.Name = "trPanel"
        Me.trPanel.Size = New System.Drawing.Size(178, 177)
        Me.trPanel.TabIndex = 39
        Me.trPanel.Text = "Router"
        Me.trPanel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AswIn2Port
        '
        Me.AswIn2Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AswIn2Port.BackColor = System.Drawing.Color.LightYellow
        Me.AswIn2Port.ConnectableInputs = CType(ComponentResourceManager1.GetObject("AswIn2Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.AswIn2Port.ConnectionFrom = "None"
        Me.AswIn2Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.AswIn2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AswIn2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.AswIn2Port.Location = New System.Drawing.Point(203, 143)
        Me.AswIn2Port.Name = "AswIn2Port"
        Me.AswIn2Port.PortColor = System.Drawing.Color.Transparent
        Me.AswIn2Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.AswIn2Port.PortName = "In2"
        Me.AswIn2Port.Size = New System.Drawing.Size(20, 10)
        Me.AswIn2Port.TabIndex = 27
        '
        'AswIn3Port
        '
        Me.AswIn3Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AswIn3Port.BackColor = System.Drawing.Color.LightYellow
        Me.AswIn3Port.ConnectableInputs = CType(ComponentResourceManager1.GetObject("AswIn3Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.AswIn3Port.ConnectionFrom = "None"
        Me.AswIn3Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.AswIn3Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AswIn3Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.AswIn3Port.Location = New System.Drawing.Point(203, 159)
        Me.AswIn3Port.Name = "AswIn3Port"
        Me.AswIn3Port.PortColor = System.Drawing.Color.Transparent
        Me.AswIn3Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.AswIn3Port.PortName = "In3"
        Me.AswIn3Port.Size = New System.Drawing.Size(20, 10)
        Me.AswIn3Port.TabIndex = 28
        '
        'lblInt2StateTx
        '
        Me.lblInt2StateTx.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblInt2StateTx.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblInt2StateTx.BlendFactor = 1.0!
        Me.lblInt2StateTx.BlendPosition = 0.5!
        Me.lblInt2StateTx.BorderWidth = 1.0!
        Me.lblInt2StateTx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt2StateTx.Location = New System.Drawing.Point(717, 106)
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
        Me.lblInt1StateTx.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblInt1StateTx.BlendFactor = 1.0!
        Me.lblInt1StateTx.BlendPosition = 0.5!
        Me.lblInt1StateTx.BorderWidth = 1.0!
        Me.lblInt1StateTx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt1StateTx.Location = New System.Drawing.Point(717, 86)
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
        Me.lblSfpTx1State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpTx1State.BlendFactor = 1.0!
        Me.lblSfpTx1State.BlendPosition = 0.5!
        Me.lblSfpTx1State.BorderWidth = 1.0!
        Me.lblSfpTx1State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpTx1State.Location = New System.Drawing.Point(717, 42)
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
        Me.lblInt2StateRx.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblInt2StateRx.BlendFactor = 1.0!
        Me.lblInt2StateRx.BlendPosition = 0.5!
        Me.lblInt2StateRx.BorderWidth = 1.0!
        Me.lblInt2StateRx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt2StateRx.Location = New System.Drawing.Point(243, 106)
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
        Me.lblInt1StateRx.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblInt1StateRx.BlendFactor = 1.0!
        Me.lblInt1StateRx.BlendPosition = 0.5!
        Me.lblInt1StateRx.BorderWidth = 1.0!
        Me.lblInt1StateRx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt1StateRx.Location = New System.Drawing.Point(243, 87)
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
        Me.lblSfpRx2State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpRx2State.BlendFactor = 1.0!
        Me.lblSfpRx2State.BlendPosition = 0.5!
        Me.lblSfpRx2State.BorderWidth = 1.0!
        Me.lblSfpRx2State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpRx2State.Location = New System.Drawing.Point(243, 61)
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
        Me.lblSfpRx1State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpRx1State.BlendFactor = 1.0!
        Me.lblSfpRx1State.BlendPosition = 0.5!
        Me.lblSfpRx1State.BorderWidth = 1.0!
        Me.lblSfpRx1State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpRx1State.Location = New System.Drawing.Point(243, 42)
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
        Me._ShapeControl59.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl59.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl59.Location = New System.Drawing.Point(319, 186)
        Me._ShapeControl59.Name = "_ShapeControl59"
        Me._ShapeControl59.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl59.Size = New System.Drawing.Size(1, 50)
        Me._ShapeControl59.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl59.TabIndex = 68
        Me._ShapeControl59.UseGradient = False
        '
        'Sfp1InputPortInterface
        '
        Me.Sfp1InputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp1InputPortInterface.InterfaceName = "Rx1"
        Me.Sfp1InputPortInterface.Location = New System.Drawing.Point(37, 49)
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
        Me.Sfp2InputPortInterface.Location = New System.Drawing.Point(37, 68)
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
        Me.Int1InputPortInterface.Location = New System.Drawing.Point(37, 94)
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
        Me.Int2InputPortInterface.Location = New System.Drawing.Point(37, 113)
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
        Me.Sfp1OutputPortInterface.Location = New System.Drawing.Point(563, 49)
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
        Me.Sfp2OutputPortInterface.Location = New System.Drawing.Point(563, 68)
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
        Me.Int1OutputPortInterface.Location = New System.Drawing.Point(563, 94)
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
        Me.Int2OutputPortInterface.Location = New System.Drawing.Point(563, 113)
        Me.Int2OutputPortInterface.Name = "Int2OutputPortInterface"
        Me.Int2OutputPortInterface.PortName = "Int 2"
        Me.Int2OutputPortInterface.ReadOnly = False
        Me.Int2OutputPortInterface.Size = New System.Drawing.Size(301, 17)
        Me.Int2OutputPortInterface.TabIndex = 288
        Me.Int2OutputPortInterface.VCText = ""
        Me.Int2OutputPortInterface.VCVisible = False
        '
        '_ShapeControl40
        '
        Me._ShapeControl40.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl40.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl40.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl40.BorderWidth = 3
        Me._ShapeControl40.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl40.Location = New System.Drawing.Point(718, 406)
        Me._ShapeControl40.Name = "_ShapeControl40"
        Me._ShapeControl40.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl40.Size = New System.Drawing.Size(1, 58)
        Me._ShapeControl40.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl40.TabIndex = 351
        Me._ShapeControl40.UseGradient = False
        '
        'tmrPaintConnections
        '
        Me.tmrPaintConnections.Interval = 25
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.MyPanel1)
        Me.Panel1.Controls.Add(Me.MyPanel9)
        Me.Panel1.Controls.Add(Me.MyPanel2)
        Me.Panel1.Controls.Add(Me.sbtModIn)
        Me.Panel1.Controls.Add(Me._ShapeControl40)
        Me.Panel1.Controls.Add(Me.MyPanel16)
        Me.Panel1.Controls.Add(Me._ShapeControl5)
        Me.Panel1.Controls.Add(Me._ShapeControl42)
        Me.Panel1.Controls.Add(Me._ShapeControl41)
        Me.Panel1.Controls.Add(Me._ShapeControl4)
        Me.Panel1.Controls.Add(Me._ShapeControl39)
        Me.Panel1.Controls.Add(Me._ShapeControl3)
        Me.Panel1.Controls.Add(Me._ShapeControl38)
        Me.Panel1.Controls.Add(Me._ShapeControl1)
        Me.Panel1.Controls.Add(Me._ShapeControl37)
        Me.Panel1.Controls.Add(Me.pnlModulator)
        Me.Panel1.Controls.Add(Me.pnlGPS)
        Me.Panel1.Controls.Add(Me._ShapeControl2)
        Me.Panel1.Controls.Add(Me._ShapeControl36)
        Me.Panel1.Controls.Add(Me._ShapeControl15)
        Me.Panel1.Controls.Add(Me._ShapeControl59)
        Me.Panel1.Controls.Add(Me._ShapeControl12)
        Me.Panel1.Controls.Add(Me._ShapeControl33)
        Me.Panel1.Controls.Add(Me._ShapeControl16)
        Me.Panel1.Controls.Add(Me.lblSfpRx1State)
        Me.Panel1.Controls.Add(Me._ShapeControl11)
        Me.Panel1.Controls.Add(Me._ShapeControl34)
        Me.Panel1.Controls.Add(Me._ShapeControl18)
        Me.Panel1.Controls.Add(Me.lblSfpRx2State)
        Me.Panel1.Controls.Add(Me.pnlModIn)
        Me.Panel1.Controls.Add(Me._ShapeControl9)
        Me.Panel1.Controls.Add(Me._ShapeControl17)
        Me.Panel1.Controls.Add(Me.lblInt1StateRx)
        Me.Panel1.Controls.Add(Me.lblSfpTx2State)
        Me.Panel1.Controls.Add(Me._ShapeControl10)
        Me.Panel1.Controls.Add(Me._ShapeControl19)
        Me.Panel1.Controls.Add(Me.lblInt2StateRx)
        Me.Panel1.Controls.Add(Me.pnlRouter)
        Me.Panel1.Controls.Add(Me._ShapeControl6)
        Me.Panel1.Controls.Add(Me.pnlRfPart)
        Me.Panel1.Controls.Add(Me.lblSfpTx1State)
        Me.Panel1.Controls.Add(Me.lblInt2StateTx)
        Me.Panel1.Controls.Add(Me.pnlPort)
        Me.Panel1.Controls.Add(Me._ShapeControl28)
        Me.Panel1.Controls.Add(Me.lblInt1StateTx)
        Me.Panel1.Controls.Add(Me.Sfp1InputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp2InputPortInterface)
        Me.Panel1.Controls.Add(Me.Int1InputPortInterface)
        Me.Panel1.Controls.Add(Me.Int2InputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp1OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp2OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Int1OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Int2OutputPortInterface)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 600)
        Me.Panel1.TabIndex = 357
        '
        'DTX2T2Panel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Name = "DTX2T2Panel"
        Me.pnlGPS.ResumeLayout(False)
        Me.pnlGPS.PerformLayout()
        Me.pnlRfPart.ResumeLayout(False)
        Me.pnlRfPart.PerformLayout()
        Me.pnlPrecorrector.ResumeLayout(False)
        Me.pnlPrecorrector.PerformLayout()
        Me.pnlModulator.ResumeLayout(False)
        Me.pnlModulator.PerformLayout()
        Me.pnlL1Post.ResumeLayout(False)
        Me.pnlL1Post.PerformLayout()
        Me.MyPanel4.ResumeLayout(False)
        Me.MyPanel4.PerformLayout()
        Me.pnlL1Pre.ResumeLayout(False)
        Me.pnlL1Pre.PerformLayout()
        Me.pnlSFN.ResumeLayout(False)
        Me.pnlSFN.PerformLayout()
        Me.pnlModIn.ResumeLayout(False)
        Me.pnlModIn.PerformLayout()
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.pnlRouter.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
