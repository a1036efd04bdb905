Partial Class DTX2TPanel
    Inherits MiveTro.GraphicPanel

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DTX2TPanel))
        Me._ShapeControl17 = New MiveTro.MyShapeControl()
        Me._ShapeControl16 = New MiveTro.MyShapeControl()
        Me.Label15 = New System.Windows.Forms.Label()
        Me._ShapeControl14 = New MiveTro.MyShapeControl()
        Me._ShapeControl15 = New MiveTro.MyShapeControl()
        Me._ShapeControl13 = New MiveTro.MyShapeControl()
        Me._ShapeControl12 = New MiveTro.MyShapeControl()
        Me._ShapeControl8 = New MiveTro.MyShapeControl()
        Me._ShapeControl25 = New MiveTro.MyShapeControl()
        Me._ShapeControl24 = New MiveTro.MyShapeControl()
        Me._ShapeControl5 = New MiveTro.MyShapeControl()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me._ShapeControl42 = New MiveTro.MyShapeControl()
        Me._ShapeControl41 = New MiveTro.MyShapeControl()
        Me.MyPanel2 = New MyControls.MyPanel()
        Me._ShapeControl40 = New MiveTro.MyShapeControl()
        Me._ShapeControl39 = New MiveTro.MyShapeControl()
        Me._ShapeControl38 = New MiveTro.MyShapeControl()
        Me._ShapeControl37 = New MiveTro.MyShapeControl()
        Me.pnlGPS = New MyControls.MyPanel()
        Me.sbtGPS = New MiveTro.SetButton()
        Me.StateLabel24 = New MiveTro.StateLabel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.StateLabel25 = New MiveTro.StateLabel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.StateLabel26 = New MiveTro.StateLabel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me._ShapeControl36 = New MiveTro.MyShapeControl()
        Me.MyPanel9 = New MyControls.MyPanel()
        Me._ShapeControl33 = New MiveTro.MyShapeControl()
        Me._ShapeControl34 = New MiveTro.MyShapeControl()
        Me._ShapeControl9 = New MiveTro.MyShapeControl()
        Me._ShapeControl10 = New MiveTro.MyShapeControl()
        Me._ShapeControl6 = New MiveTro.MyShapeControl()
        Me.pnlPort = New MyControls.MyPanel()
        Me.pnlRfPart = New MyControls.MyPanel()
        Me.sbtRfPart = New MiveTro.SetButton()
        Me._ShapeControl35 = New MiveTro.MyShapeControl()
        Me.pnlPrecorrector = New MyControls.MyPanel()
        Me.sbtPrecorrector = New MiveTro.SetButton()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.StateLabel21 = New MiveTro.StateLabel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.StateLabel22 = New MiveTro.StateLabel()
        Me.StateLabel18 = New MiveTro.StateLabel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.StateLabel19 = New MiveTro.StateLabel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.StateLabel20 = New MiveTro.StateLabel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.pnlModulator = New MyControls.MyPanel()
        Me.sbtModulator = New MiveTro.SetButton()
        Me._ShapeControl4 = New MiveTro.MyShapeControl()
        Me._ShapeControl7 = New MiveTro.MyShapeControl()
        Me._ShapeControl3 = New MiveTro.MyShapeControl()
        Me._ShapeControl1 = New MiveTro.MyShapeControl()
        Me.StateLabel14 = New MiveTro.StateLabel()
        Me.MyPanel5 = New MyControls.MyPanel()
        Me.sbtPacketFilter = New MiveTro.SetButton()
        Me.pnlSL2 = New MyControls.MyPanel()
        Me.pnlSL1 = New MyControls.MyPanel()
        Me.StateLabel13 = New MiveTro.StateLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlSFN = New MyControls.MyPanel()
        Me.pnlSfnMode = New MyControls.MyPanel()
        Me.sbtSFN = New MiveTro.SetButton()
        Me.StateLabel16 = New MiveTro.StateLabel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.StateLabel17 = New MiveTro.StateLabel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.StateLabel12 = New MiveTro.StateLabel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblDynDly = New MiveTro.StateLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.StateLabel15 = New MiveTro.StateLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblModulatorState = New MiveTro.StateLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblEmergency = New MiveTro.StateLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.StateLabel2 = New MiveTro.StateLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.StateLabel1 = New MiveTro.StateLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblConst = New MiveTro.StateLabel()
        Me.StateLabel4 = New MiveTro.StateLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.StateLabel5 = New MiveTro.StateLabel()
        Me.StateLabel7 = New MiveTro.StateLabel()
        Me.StateLabel6 = New MiveTro.StateLabel()
        Me._ShapeControl2 = New MiveTro.MyShapeControl()
        Me._ShapeControl11 = New MiveTro.MyShapeControl()
        Me.lblSfpTx2State = New MiveTro.StateLabel()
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
        Me.pnlRouter = New MyControls.MyPanel()
        Me.AswIn1Port = New MiveTro.InputPort()
        Me.IntTx2Port = New MiveTro.InputPort()
        Me.IntTx1Port = New MiveTro.InputPort()
        Me.IntRx2Port = New MiveTro.OutputPort()
        Me.IntRx1Port = New MiveTro.OutputPort()
        Me.SfpTx2Port = New MiveTro.InputPort()
        Me.SfpRx2Port = New MiveTro.OutputPort()
        Me.SfpTx1Port = New MiveTro.InputPort()
        Me.SfpRx1Port = New MiveTro.OutputPort()
        Me.trPanel = New System.Windows.Forms.Label()
        Me.AswIn2Port = New MiveTro.InputPort()
        Me.lblInt2StateTx = New MiveTro.StateLabel()
        Me.lblInt1StateTx = New MiveTro.StateLabel()
        Me.lblSfpTx1State = New MiveTro.StateLabel()
        Me.lblInt2StateRx = New MiveTro.StateLabel()
        Me.lblInt1StateRx = New MiveTro.StateLabel()
        Me.lblSfpRx2State = New MiveTro.StateLabel()
        Me.lblSfpRx1State = New MiveTro.StateLabel()
        Me.Sfp1InputPortInterface = New MiveTro.InputPortInterface()
        Me.Sfp2InputPortInterface = New MiveTro.InputPortInterface()
        Me.Int1InputPortInterface = New MiveTro.InputPortInterface()
        Me.Int2InputPortInterface = New MiveTro.InputPortInterface()
        Me.Sfp1OutputPortInterface = New MiveTro.OutputPortInterface()
        Me.Sfp2OutputPortInterface = New MiveTro.OutputPortInterface()
        Me.Int1OutputPortInterface = New MiveTro.OutputPortInterface()
        Me.Int2OutputPortInterface = New MiveTro.OutputPortInterface()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tmrPaintConnections = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlGPS.SuspendLayout()
        Me.pnlRfPart.SuspendLayout()
        Me.pnlPrecorrector.SuspendLayout()
        Me.pnlModulator.SuspendLayout()
        Me.MyPanel5.SuspendLayout()
        Me.pnlSFN.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.pnlRouter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_ShapeControl17
        '
        Me._ShapeControl17.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl17.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl17.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl17.BorderWidth = 3
        Me._ShapeControl17.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl17.Location = New System.Drawing.Point(149, 304)
        Me._ShapeControl17.Name = "_ShapeControl17"
        Me._ShapeControl17.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl17.Size = New System.Drawing.Size(10, 4)
        Me._ShapeControl17.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl17.TabIndex = 365
        Me._ShapeControl17.UseGradient = False
        '
        '_ShapeControl16
        '
        Me._ShapeControl16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl16.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl16.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl16.BorderWidth = 4
        Me._ShapeControl16.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl16.Location = New System.Drawing.Point(189, 311)
        Me._ShapeControl16.Name = "_ShapeControl16"
        Me._ShapeControl16.Shape = MyControls.ShapeControl.ShapeType.Triangle2
        Me._ShapeControl16.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl16.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl16.TabIndex = 364
        Me._ShapeControl16.UseGradient = False
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(164, 302)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(26, 13)
        Me.Label15.TabIndex = 360
        Me.Label15.Text = "SL2"
        '
        '_ShapeControl14
        '
        Me._ShapeControl14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl14.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl14.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl14.BorderWidth = 3
        Me._ShapeControl14.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl14.Location = New System.Drawing.Point(164, 315)
        Me._ShapeControl14.Name = "_ShapeControl14"
        Me._ShapeControl14.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl14.Size = New System.Drawing.Size(25, 1)
        Me._ShapeControl14.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl14.TabIndex = 363
        Me._ShapeControl14.UseGradient = False
        '
        '_ShapeControl15
        '
        Me._ShapeControl15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl15.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl15.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl15.BorderWidth = 3
        Me._ShapeControl15.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl15.Location = New System.Drawing.Point(164, 296)
        Me._ShapeControl15.Name = "_ShapeControl15"
        Me._ShapeControl15.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl15.Size = New System.Drawing.Size(25, 1)
        Me._ShapeControl15.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl15.TabIndex = 362
        Me._ShapeControl15.UseGradient = False
        '
        '_ShapeControl13
        '
        Me._ShapeControl13.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl13.BackColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl13.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl13.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl13.BorderWidth = 4
        Me._ShapeControl13.CenterColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl13.Location = New System.Drawing.Point(157, 295)
        Me._ShapeControl13.Name = "_ShapeControl13"
        Me._ShapeControl13.Shape = MyControls.ShapeControl.ShapeType.HSineWave
        Me._ShapeControl13.Size = New System.Drawing.Size(7, 21)
        Me._ShapeControl13.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl13.TabIndex = 359
        Me._ShapeControl13.UseGradient = False
        '
        '_ShapeControl12
        '
        Me._ShapeControl12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl12.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl12.BorderWidth = 3
        Me._ShapeControl12.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl12.Location = New System.Drawing.Point(146, 199)
        Me._ShapeControl12.Name = "_ShapeControl12"
        Me._ShapeControl12.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl12.Size = New System.Drawing.Size(4, 109)
        Me._ShapeControl12.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl12.TabIndex = 358
        Me._ShapeControl12.UseGradient = False
        '
        '_ShapeControl8
        '
        Me._ShapeControl8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl8.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl8.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl8.BorderWidth = 3
        Me._ShapeControl8.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl8.Location = New System.Drawing.Point(146, 199)
        Me._ShapeControl8.Name = "_ShapeControl8"
        Me._ShapeControl8.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl8.Size = New System.Drawing.Size(478, 4)
        Me._ShapeControl8.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl8.TabIndex = 357
        Me._ShapeControl8.UseGradient = False
        '
        '_ShapeControl25
        '
        Me._ShapeControl25.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl25.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl25.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl25.BorderWidth = 3
        Me._ShapeControl25.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl25.Location = New System.Drawing.Point(592, 155)
        Me._ShapeControl25.Name = "_ShapeControl25"
        Me._ShapeControl25.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl25.Size = New System.Drawing.Size(30, 4)
        Me._ShapeControl25.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl25.TabIndex = 356
        Me._ShapeControl25.UseGradient = False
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
        Me._ShapeControl24.Location = New System.Drawing.Point(588, 147)
        Me._ShapeControl24.Name = "_ShapeControl24"
        Me._ShapeControl24.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me._ShapeControl24.Size = New System.Drawing.Size(7, 19)
        Me._ShapeControl24.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl24.TabIndex = 355
        Me._ShapeControl24.UseGradient = False
        '
        '_ShapeControl5
        '
        Me._ShapeControl5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl5.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl5.BorderWidth = 3
        Me._ShapeControl5.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl5.Location = New System.Drawing.Point(620, 155)
        Me._ShapeControl5.Name = "_ShapeControl5"
        Me._ShapeControl5.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl5.Size = New System.Drawing.Size(4, 48)
        Me._ShapeControl5.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl5.TabIndex = 354
        Me._ShapeControl5.UseGradient = False
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(563, 135)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(26, 13)
        Me.Label24.TabIndex = 148
        Me.Label24.Text = "SL1"
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(563, 152)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(26, 13)
        Me.Label25.TabIndex = 146
        Me.Label25.Text = "SL2"
        '
        '_ShapeControl42
        '
        Me._ShapeControl42.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl42.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl42.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl42.BorderWidth = 3
        Me._ShapeControl42.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl42.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl42.Location = New System.Drawing.Point(536, 417)
        Me._ShapeControl42.Name = "_ShapeControl42"
        Me._ShapeControl42.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl42.Size = New System.Drawing.Size(11, 1)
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
        Me._ShapeControl41.Location = New System.Drawing.Point(527, 413)
        Me._ShapeControl41.Name = "_ShapeControl41"
        Me._ShapeControl41.Shape = MyControls.ShapeControl.ShapeType.Triangle4
        Me._ShapeControl41.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl41.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl41.TabIndex = 352
        Me._ShapeControl41.UseGradient = False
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
        Me.MyPanel2.Location = New System.Drawing.Point(812, 410)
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
        Me._ShapeControl40.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl40.Location = New System.Drawing.Point(624, 371)
        Me._ShapeControl40.Name = "_ShapeControl40"
        Me._ShapeControl40.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl40.Size = New System.Drawing.Size(1, 9)
        Me._ShapeControl40.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl40.TabIndex = 351
        Me._ShapeControl40.UseGradient = False
        '
        '_ShapeControl39
        '
        Me._ShapeControl39.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl39.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl39.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl39.BorderWidth = 4
        Me._ShapeControl39.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl39.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl39.Location = New System.Drawing.Point(620, 362)
        Me._ShapeControl39.Name = "_ShapeControl39"
        Me._ShapeControl39.Shape = MyControls.ShapeControl.ShapeType.Triangle5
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
        Me._ShapeControl38.Location = New System.Drawing.Point(710, 417)
        Me._ShapeControl38.Name = "_ShapeControl38"
        Me._ShapeControl38.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl38.Size = New System.Drawing.Size(105, 1)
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
        Me._ShapeControl37.Location = New System.Drawing.Point(701, 413)
        Me._ShapeControl37.Name = "_ShapeControl37"
        Me._ShapeControl37.Shape = MyControls.ShapeControl.ShapeType.Triangle4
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
        Me.pnlGPS.Location = New System.Drawing.Point(547, 379)
        Me.pnlGPS.Name = "pnlGPS"
        Me.pnlGPS.PreventMouseWheelScroll = False
        Me.pnlGPS.Size = New System.Drawing.Size(155, 75)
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
        Me.sbtGPS.Image = CType(resources.GetObject("sbtGPS.Image"), System.Drawing.Image)
        Me.sbtGPS.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtGPS.Location = New System.Drawing.Point(5, 5)
        Me.sbtGPS.Name = "sbtGPS"
        Me.sbtGPS.Size = New System.Drawing.Size(18, 15)
        Me.sbtGPS.TabIndex = 363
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
        Me.StateLabel24.Location = New System.Drawing.Point(67, 54)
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
        Me.Label33.Location = New System.Drawing.Point(15, 22)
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
        Me.StateLabel25.Location = New System.Drawing.Point(67, 38)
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
        Me.Label34.Location = New System.Drawing.Point(15, 38)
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
        Me.StateLabel26.Location = New System.Drawing.Point(67, 22)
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
        Me.Label35.Location = New System.Drawing.Point(15, 54)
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
        Me._ShapeControl36.Location = New System.Drawing.Point(693, 334)
        Me._ShapeControl36.Name = "_ShapeControl36"
        Me._ShapeControl36.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl36.Size = New System.Drawing.Size(120, 1)
        Me._ShapeControl36.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl36.TabIndex = 346
        Me._ShapeControl36.UseGradient = False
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
        Me.MyPanel9.Location = New System.Drawing.Point(812, 327)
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
        Me._ShapeControl33.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl33.Location = New System.Drawing.Point(803, 287)
        Me._ShapeControl33.Name = "_ShapeControl33"
        Me._ShapeControl33.Shape = MyControls.ShapeControl.ShapeType.Triangle2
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
        Me._ShapeControl34.Location = New System.Drawing.Point(702, 291)
        Me._ShapeControl34.Name = "_ShapeControl34"
        Me._ShapeControl34.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl34.Size = New System.Drawing.Size(106, 1)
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
        Me._ShapeControl9.Location = New System.Drawing.Point(538, 287)
        Me._ShapeControl9.Name = "_ShapeControl9"
        Me._ShapeControl9.Shape = MyControls.ShapeControl.ShapeType.Triangle2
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
        Me._ShapeControl10.Location = New System.Drawing.Point(528, 291)
        Me._ShapeControl10.Name = "_ShapeControl10"
        Me._ShapeControl10.Shape = MyControls.ShapeControl.ShapeType.Line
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
        Me._ShapeControl6.Location = New System.Drawing.Point(189, 292)
        Me._ShapeControl6.Name = "_ShapeControl6"
        Me._ShapeControl6.Shape = MyControls.ShapeControl.ShapeType.Triangle2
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
        Me.pnlPort.Location = New System.Drawing.Point(812, 284)
        Me.pnlPort.Name = "pnlPort"
        Me.pnlPort.PreventMouseWheelScroll = False
        Me.pnlPort.Size = New System.Drawing.Size(52, 15)
        Me.pnlPort.TabIndex = 336
        Me.pnlPort.Text = "RF OUT"
        Me.pnlPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlPort.TextMarginHorizontal = 0
        Me.pnlPort.TextMarginVertical = 1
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
        Me.pnlRfPart.Location = New System.Drawing.Point(547, 218)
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
        Me.sbtRfPart.Image = CType(resources.GetObject("sbtRfPart.Image"), System.Drawing.Image)
        Me.sbtRfPart.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtRfPart.Location = New System.Drawing.Point(5, 5)
        Me.sbtRfPart.Name = "sbtRfPart"
        Me.sbtRfPart.Size = New System.Drawing.Size(18, 15)
        Me.sbtRfPart.TabIndex = 364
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
        Me._ShapeControl35.Shape = MyControls.ShapeControl.ShapeType.Triangle4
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
        Me.sbtPrecorrector.Image = CType(resources.GetObject("sbtPrecorrector.Image"), System.Drawing.Image)
        Me.sbtPrecorrector.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtPrecorrector.Location = New System.Drawing.Point(5, 5)
        Me.sbtPrecorrector.Name = "sbtPrecorrector"
        Me.sbtPrecorrector.Size = New System.Drawing.Size(18, 15)
        Me.sbtPrecorrector.TabIndex = 364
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
        Me.pnlModulator.Controls.Add(Me._ShapeControl4)
        Me.pnlModulator.Controls.Add(Me._ShapeControl7)
        Me.pnlModulator.Controls.Add(Me._ShapeControl3)
        Me.pnlModulator.Controls.Add(Me._ShapeControl1)
        Me.pnlModulator.Controls.Add(Me.StateLabel14)
        Me.pnlModulator.Controls.Add(Me.MyPanel5)
        Me.pnlModulator.Controls.Add(Me.Label4)
        Me.pnlModulator.Controls.Add(Me.pnlSFN)
        Me.pnlModulator.Controls.Add(Me.StateLabel15)
        Me.pnlModulator.Controls.Add(Me.Label12)
        Me.pnlModulator.Controls.Add(Me.lblModulatorState)
        Me.pnlModulator.Controls.Add(Me.Label11)
        Me.pnlModulator.Controls.Add(Me.lblEmergency)
        Me.pnlModulator.Controls.Add(Me.Label10)
        Me.pnlModulator.Controls.Add(Me.StateLabel2)
        Me.pnlModulator.Controls.Add(Me.Label9)
        Me.pnlModulator.Controls.Add(Me.Label23)
        Me.pnlModulator.Controls.Add(Me.Label19)
        Me.pnlModulator.Controls.Add(Me.StateLabel1)
        Me.pnlModulator.Controls.Add(Me.Label5)
        Me.pnlModulator.Controls.Add(Me.lblConst)
        Me.pnlModulator.Controls.Add(Me.StateLabel4)
        Me.pnlModulator.Controls.Add(Me.Label8)
        Me.pnlModulator.Controls.Add(Me.StateLabel5)
        Me.pnlModulator.Controls.Add(Me.StateLabel7)
        Me.pnlModulator.Controls.Add(Me.StateLabel6)
        Me.pnlModulator.Curvature = 4
        Me.pnlModulator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlModulator.Location = New System.Drawing.Point(198, 218)
        Me.pnlModulator.Name = "pnlModulator"
        Me.pnlModulator.PreventMouseWheelScroll = False
        Me.pnlModulator.Size = New System.Drawing.Size(330, 236)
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
        Me.sbtModulator.Image = CType(resources.GetObject("sbtModulator.Image"), System.Drawing.Image)
        Me.sbtModulator.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtModulator.Location = New System.Drawing.Point(6, 5)
        Me.sbtModulator.Name = "sbtModulator"
        Me.sbtModulator.Size = New System.Drawing.Size(18, 15)
        Me.sbtModulator.TabIndex = 361
        Me.sbtModulator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtModulator.TextMarginHorizontal = 0
        Me.sbtModulator.TextMarginVertical = 0
        '
        '_ShapeControl4
        '
        Me._ShapeControl4.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl4.BorderWidth = 4
        Me._ShapeControl4.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl4.Location = New System.Drawing.Point(79, 93)
        Me._ShapeControl4.Name = "_ShapeControl4"
        Me._ShapeControl4.Shape = MyControls.ShapeControl.ShapeType.Triangle2
        Me._ShapeControl4.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl4.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl4.TabIndex = 360
        Me._ShapeControl4.UseGradient = False
        '
        '_ShapeControl7
        '
        Me._ShapeControl7.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl7.BorderWidth = 3
        Me._ShapeControl7.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl7.Location = New System.Drawing.Point(3, 97)
        Me._ShapeControl7.Name = "_ShapeControl7"
        Me._ShapeControl7.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl7.Size = New System.Drawing.Size(78, 1)
        Me._ShapeControl7.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl7.TabIndex = 359
        Me._ShapeControl7.UseGradient = False
        '
        '_ShapeControl3
        '
        Me._ShapeControl3.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl3.BorderWidth = 4
        Me._ShapeControl3.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl3.Location = New System.Drawing.Point(79, 74)
        Me._ShapeControl3.Name = "_ShapeControl3"
        Me._ShapeControl3.Shape = MyControls.ShapeControl.ShapeType.Triangle2
        Me._ShapeControl3.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl3.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl3.TabIndex = 358
        Me._ShapeControl3.UseGradient = False
        '
        '_ShapeControl1
        '
        Me._ShapeControl1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl1.BorderWidth = 3
        Me._ShapeControl1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl1.Location = New System.Drawing.Point(3, 78)
        Me._ShapeControl1.Name = "_ShapeControl1"
        Me._ShapeControl1.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl1.Size = New System.Drawing.Size(78, 1)
        Me._ShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl1.TabIndex = 357
        Me._ShapeControl1.UseGradient = False
        '
        'StateLabel14
        '
        Me.StateLabel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel14.BlendFactor = 1.0!
        Me.StateLabel14.BlendPosition = 0.5!
        Me.StateLabel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel14.BorderWidth = 1.0!
        Me.StateLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel14.Location = New System.Drawing.Point(6, 82)
        Me.StateLabel14.Name = "StateLabel14"
        Me.StateLabel14.PreventMouseWheelScroll = False
        Me.StateLabel14.ShowAsNormalLabel = False
        Me.StateLabel14.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel14.TabIndex = 305
        Me.StateLabel14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel14.TextMarginHorizontal = 0
        Me.StateLabel14.TextMarginVertical = 0
        Me.StateLabel14.VarName = "State SL2"
        '
        'MyPanel5
        '
        Me.MyPanel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel5.BackColor = System.Drawing.Color.NavajoWhite
        Me.MyPanel5.BlendFactor = 1.0!
        Me.MyPanel5.BlendPosition = 0.5!
        Me.MyPanel5.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel5.BorderWidth = 1.5!
        Me.MyPanel5.Controls.Add(Me.sbtPacketFilter)
        Me.MyPanel5.Controls.Add(Me.pnlSL2)
        Me.MyPanel5.Controls.Add(Me.pnlSL1)
        Me.MyPanel5.Controls.Add(Me.StateLabel13)
        Me.MyPanel5.Controls.Add(Me.Label7)
        Me.MyPanel5.Curvature = 4
        Me.MyPanel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel5.Location = New System.Drawing.Point(88, 25)
        Me.MyPanel5.Name = "MyPanel5"
        Me.MyPanel5.PreventMouseWheelScroll = False
        Me.MyPanel5.Size = New System.Drawing.Size(82, 88)
        Me.MyPanel5.TabIndex = 307
        Me.MyPanel5.Text = "Pkt Filter"
        Me.MyPanel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel5.TextMarginHorizontal = 8
        Me.MyPanel5.TextMarginVertical = 7
        '
        'sbtPacketFilter
        '
        Me.sbtPacketFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtPacketFilter.Image = My.Resources.Resources.Properties
        Me.sbtPacketFilter.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtPacketFilter.Location = New System.Drawing.Point(5, 5)
        Me.sbtPacketFilter.Name = "sbtPacketFilter"
        Me.sbtPacketFilter.Size = New System.Drawing.Size(18, 15)
        Me.sbtPacketFilter.TabIndex = 362
        Me.sbtPacketFilter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtPacketFilter.TextMarginHorizontal = 0
        Me.sbtPacketFilter.TextMarginVertical = 0
        '
        'pnlSL2
        '
        Me.pnlSL2.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlSL2.BackColor2 = System.Drawing.Color.DarkGray
        Me.pnlSL2.BlendFactor = 1.0!
        Me.pnlSL2.BlendPosition = 0.5!
        Me.pnlSL2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSL2.BorderWidth = 1.0!
        Me.pnlSL2.Curvature = 4
        Me.pnlSL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSL2.GradientMode = MyControls.LinearGradientMode.Horizontal
        Me.pnlSL2.Location = New System.Drawing.Point(13, 67)
        Me.pnlSL2.Name = "pnlSL2"
        Me.pnlSL2.PreventMouseWheelScroll = False
        Me.pnlSL2.Size = New System.Drawing.Size(57, 11)
        Me.pnlSL2.TabIndex = 314
        Me.pnlSL2.Text = "SL2"
        Me.pnlSL2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlSL2.TextMarginHorizontal = 1
        Me.pnlSL2.TextMarginVertical = -1
        '
        'pnlSL1
        '
        Me.pnlSL1.BackColor = System.Drawing.Color.Yellow
        Me.pnlSL1.BackColor2 = System.Drawing.Color.YellowGreen
        Me.pnlSL1.BlendFactor = 1.0!
        Me.pnlSL1.BlendPosition = 0.5!
        Me.pnlSL1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSL1.BorderWidth = 1.0!
        Me.pnlSL1.Curvature = 4
        Me.pnlSL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSL1.GradientMode = MyControls.LinearGradientMode.Horizontal
        Me.pnlSL1.Location = New System.Drawing.Point(13, 48)
        Me.pnlSL1.Name = "pnlSL1"
        Me.pnlSL1.PreventMouseWheelScroll = False
        Me.pnlSL1.Size = New System.Drawing.Size(57, 11)
        Me.pnlSL1.TabIndex = 313
        Me.pnlSL1.Text = "SL1"
        Me.pnlSL1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlSL1.TextMarginHorizontal = 1
        Me.pnlSL1.TextMarginVertical = -1
        '
        'StateLabel13
        '
        Me.StateLabel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel13.BlendFactor = 1.0!
        Me.StateLabel13.BlendPosition = 0.5!
        Me.StateLabel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel13.BorderWidth = 1.0!
        Me.StateLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel13.Location = New System.Drawing.Point(36, 24)
        Me.StateLabel13.Name = "StateLabel13"
        Me.StateLabel13.PreventMouseWheelScroll = False
        Me.StateLabel13.ShowAsNormalLabel = False
        Me.StateLabel13.Size = New System.Drawing.Size(36, 14)
        Me.StateLabel13.TabIndex = 312
        Me.StateLabel13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel13.TextMarginHorizontal = 0
        Me.StateLabel13.TextMarginVertical = 0
        Me.StateLabel13.VarName = "PF Pid"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 13)
        Me.Label7.TabIndex = 311
        Me.Label7.Text = "PID"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(182, 24)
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
        Me.pnlSFN.Controls.Add(Me.StateLabel16)
        Me.pnlSFN.Controls.Add(Me.Label26)
        Me.pnlSFN.Controls.Add(Me.StateLabel17)
        Me.pnlSFN.Controls.Add(Me.Label29)
        Me.pnlSFN.Controls.Add(Me.StateLabel12)
        Me.pnlSFN.Controls.Add(Me.Label18)
        Me.pnlSFN.Controls.Add(Me.lblDynDly)
        Me.pnlSFN.Controls.Add(Me.Label13)
        Me.pnlSFN.Curvature = 4
        Me.pnlSFN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSFN.Location = New System.Drawing.Point(177, 127)
        Me.pnlSFN.Name = "pnlSFN"
        Me.pnlSFN.PreventMouseWheelScroll = False
        Me.pnlSFN.Size = New System.Drawing.Size(144, 100)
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
        Me.pnlSfnMode.GradientMode = MyControls.LinearGradientMode.Horizontal
        Me.pnlSfnMode.Location = New System.Drawing.Point(107, 8)
        Me.pnlSfnMode.Name = "pnlSfnMode"
        Me.pnlSfnMode.PreventMouseWheelScroll = False
        Me.pnlSfnMode.Size = New System.Drawing.Size(28, 11)
        Me.pnlSfnMode.TabIndex = 363
        Me.pnlSfnMode.Text = "SFN"
        Me.pnlSfnMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlSfnMode.TextMarginHorizontal = 1
        Me.pnlSfnMode.TextMarginVertical = -1
        '
        'sbtSFN
        '
        Me.sbtSFN.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbtSFN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtSFN.Image = CType(resources.GetObject("sbtSFN.Image"), System.Drawing.Image)
        Me.sbtSFN.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtSFN.Location = New System.Drawing.Point(6, 6)
        Me.sbtSFN.Name = "sbtSFN"
        Me.sbtSFN.Size = New System.Drawing.Size(18, 15)
        Me.sbtSFN.TabIndex = 362
        Me.sbtSFN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtSFN.TextMarginHorizontal = 0
        Me.sbtSFN.TextMarginVertical = 0
        '
        'StateLabel16
        '
        Me.StateLabel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel16.BlendFactor = 1.0!
        Me.StateLabel16.BlendPosition = 0.5!
        Me.StateLabel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel16.BorderWidth = 1.0!
        Me.StateLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel16.Location = New System.Drawing.Point(65, 59)
        Me.StateLabel16.Name = "StateLabel16"
        Me.StateLabel16.PreventMouseWheelScroll = False
        Me.StateLabel16.ShowAsNormalLabel = False
        Me.StateLabel16.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel16.TabIndex = 316
        Me.StateLabel16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel16.TextMarginHorizontal = 0
        Me.StateLabel16.TextMarginVertical = 0
        Me.StateLabel16.VarName = "Dyn SL1"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(7, 59)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 13)
        Me.Label26.TabIndex = 315
        Me.Label26.Text = "Dyn SL1"
        '
        'StateLabel17
        '
        Me.StateLabel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel17.BlendFactor = 1.0!
        Me.StateLabel17.BlendPosition = 0.5!
        Me.StateLabel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel17.BorderWidth = 1.0!
        Me.StateLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel17.Location = New System.Drawing.Point(65, 76)
        Me.StateLabel17.Name = "StateLabel17"
        Me.StateLabel17.PreventMouseWheelScroll = False
        Me.StateLabel17.ShowAsNormalLabel = False
        Me.StateLabel17.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel17.TabIndex = 314
        Me.StateLabel17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel17.TextMarginHorizontal = 0
        Me.StateLabel17.TextMarginVertical = 0
        Me.StateLabel17.VarName = "Dyn SL2"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(7, 76)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(48, 13)
        Me.Label29.TabIndex = 313
        Me.Label29.Text = "Dyn SL2"
        '
        'StateLabel12
        '
        Me.StateLabel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel12.BlendFactor = 1.0!
        Me.StateLabel12.BlendPosition = 0.5!
        Me.StateLabel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel12.BorderWidth = 1.0!
        Me.StateLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel12.Location = New System.Drawing.Point(65, 25)
        Me.StateLabel12.Name = "StateLabel12"
        Me.StateLabel12.PreventMouseWheelScroll = False
        Me.StateLabel12.ShowAsNormalLabel = False
        Me.StateLabel12.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel12.TabIndex = 312
        Me.StateLabel12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel12.TextMarginHorizontal = 0
        Me.StateLabel12.TextMarginVertical = 0
        Me.StateLabel12.VarName = "Max"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 311
        Me.Label18.Text = "Max Delay"
        '
        'lblDynDly
        '
        Me.lblDynDly.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblDynDly.BlendFactor = 1.0!
        Me.lblDynDly.BlendPosition = 0.5!
        Me.lblDynDly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDynDly.BorderWidth = 1.0!
        Me.lblDynDly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDynDly.Location = New System.Drawing.Point(65, 42)
        Me.lblDynDly.Name = "lblDynDly"
        Me.lblDynDly.PreventMouseWheelScroll = False
        Me.lblDynDly.ShowAsNormalLabel = False
        Me.lblDynDly.Size = New System.Drawing.Size(70, 14)
        Me.lblDynDly.TabIndex = 310
        Me.lblDynDly.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDynDly.TextMarginHorizontal = 0
        Me.lblDynDly.TextMarginVertical = 0
        Me.lblDynDly.VarName = "Ofs"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 13)
        Me.Label13.TabIndex = 307
        Me.Label13.Text = "Ofs Delay"
        '
        'StateLabel15
        '
        Me.StateLabel15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel15.BlendFactor = 1.0!
        Me.StateLabel15.BlendPosition = 0.5!
        Me.StateLabel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel15.BorderWidth = 1.0!
        Me.StateLabel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel15.Location = New System.Drawing.Point(6, 63)
        Me.StateLabel15.Name = "StateLabel15"
        Me.StateLabel15.PreventMouseWheelScroll = False
        Me.StateLabel15.ShowAsNormalLabel = False
        Me.StateLabel15.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel15.TabIndex = 304
        Me.StateLabel15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel15.TextMarginHorizontal = 0
        Me.StateLabel15.TextMarginVertical = 0
        Me.StateLabel15.VarName = "State SL1"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 212)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 13)
        Me.Label12.TabIndex = 343
        Me.Label12.Text = "Interleaver"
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
        Me.lblModulatorState.Location = New System.Drawing.Point(233, 24)
        Me.lblModulatorState.Name = "lblModulatorState"
        Me.lblModulatorState.PreventMouseWheelScroll = False
        Me.lblModulatorState.ShowAsNormalLabel = False
        Me.lblModulatorState.Size = New System.Drawing.Size(79, 14)
        Me.lblModulatorState.TabIndex = 308
        Me.lblModulatorState.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblModulatorState.TextMarginHorizontal = 0
        Me.lblModulatorState.TextMarginVertical = 0
        Me.lblModulatorState.VarName = "State"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 195)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 342
        Me.Label11.Text = "Hierarchy"
        '
        'lblEmergency
        '
        Me.lblEmergency.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEmergency.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblEmergency.BlendFactor = 1.0!
        Me.lblEmergency.BlendPosition = 0.5!
        Me.lblEmergency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEmergency.BorderWidth = 1.0!
        Me.lblEmergency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmergency.Location = New System.Drawing.Point(233, 65)
        Me.lblEmergency.Name = "lblEmergency"
        Me.lblEmergency.PreventMouseWheelScroll = False
        Me.lblEmergency.ShowAsNormalLabel = False
        Me.lblEmergency.Size = New System.Drawing.Size(79, 14)
        Me.lblEmergency.TabIndex = 324
        Me.lblEmergency.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblEmergency.TextMarginHorizontal = 0
        Me.lblEmergency.TextMarginVertical = 0
        Me.lblEmergency.VarName = "Bitrate"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 178)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 341
        Me.Label10.Text = "Viterbi Rate"
        '
        'StateLabel2
        '
        Me.StateLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel2.BlendFactor = 1.0!
        Me.StateLabel2.BlendPosition = 0.5!
        Me.StateLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel2.BorderWidth = 1.0!
        Me.StateLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel2.Location = New System.Drawing.Point(233, 81)
        Me.StateLabel2.Name = "StateLabel2"
        Me.StateLabel2.PreventMouseWheelScroll = False
        Me.StateLabel2.ShowAsNormalLabel = False
        Me.StateLabel2.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel2.TabIndex = 326
        Me.StateLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel2.TextMarginHorizontal = 0
        Me.StateLabel2.TextMarginVertical = 0
        Me.StateLabel2.VarName = "SL on Air"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 161)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 13)
        Me.Label9.TabIndex = 340
        Me.Label9.Text = "Carriers"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(182, 81)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 13)
        Me.Label23.TabIndex = 327
        Me.Label23.Text = "SL on Air"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(182, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 13)
        Me.Label19.TabIndex = 325
        Me.Label19.Text = "Bitrate"
        '
        'StateLabel1
        '
        Me.StateLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel1.BlendFactor = 1.0!
        Me.StateLabel1.BlendPosition = 0.5!
        Me.StateLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel1.BorderWidth = 1.0!
        Me.StateLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel1.Location = New System.Drawing.Point(83, 144)
        Me.StateLabel1.Name = "StateLabel1"
        Me.StateLabel1.PreventMouseWheelScroll = False
        Me.StateLabel1.ShowAsNormalLabel = False
        Me.StateLabel1.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel1.TabIndex = 328
        Me.StateLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel1.TextMarginHorizontal = 0
        Me.StateLabel1.TextMarginVertical = 0
        Me.StateLabel1.VarName = "G Int"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 329
        Me.Label5.Text = "G Int"
        '
        'lblConst
        '
        Me.lblConst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConst.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblConst.BlendFactor = 1.0!
        Me.lblConst.BlendPosition = 0.5!
        Me.lblConst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblConst.BorderWidth = 1.0!
        Me.lblConst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConst.Location = New System.Drawing.Point(83, 127)
        Me.lblConst.Name = "lblConst"
        Me.lblConst.PreventMouseWheelScroll = False
        Me.lblConst.ShowAsNormalLabel = False
        Me.lblConst.Size = New System.Drawing.Size(79, 14)
        Me.lblConst.TabIndex = 330
        Me.lblConst.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblConst.TextMarginHorizontal = 0
        Me.lblConst.TextMarginVertical = 0
        Me.lblConst.VarName = "Const"
        '
        'StateLabel4
        '
        Me.StateLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel4.BlendFactor = 1.0!
        Me.StateLabel4.BlendPosition = 0.5!
        Me.StateLabel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel4.BorderWidth = 1.0!
        Me.StateLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel4.Location = New System.Drawing.Point(83, 195)
        Me.StateLabel4.Name = "StateLabel4"
        Me.StateLabel4.PreventMouseWheelScroll = False
        Me.StateLabel4.ShowAsNormalLabel = False
        Me.StateLabel4.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel4.TabIndex = 335
        Me.StateLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel4.TextMarginHorizontal = 0
        Me.StateLabel4.TextMarginVertical = 0
        Me.StateLabel4.VarName = "Hier"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 127)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 331
        Me.Label8.Text = "Constellation"
        '
        'StateLabel5
        '
        Me.StateLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel5.BlendFactor = 1.0!
        Me.StateLabel5.BlendPosition = 0.5!
        Me.StateLabel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel5.BorderWidth = 1.0!
        Me.StateLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel5.Location = New System.Drawing.Point(83, 161)
        Me.StateLabel5.Name = "StateLabel5"
        Me.StateLabel5.PreventMouseWheelScroll = False
        Me.StateLabel5.ShowAsNormalLabel = False
        Me.StateLabel5.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel5.TabIndex = 332
        Me.StateLabel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel5.TextMarginHorizontal = 0
        Me.StateLabel5.TextMarginVertical = 0
        Me.StateLabel5.VarName = "Carr"
        '
        'StateLabel7
        '
        Me.StateLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel7.BlendFactor = 1.0!
        Me.StateLabel7.BlendPosition = 0.5!
        Me.StateLabel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel7.BorderWidth = 1.0!
        Me.StateLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel7.Location = New System.Drawing.Point(83, 178)
        Me.StateLabel7.Name = "StateLabel7"
        Me.StateLabel7.PreventMouseWheelScroll = False
        Me.StateLabel7.ShowAsNormalLabel = False
        Me.StateLabel7.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel7.TabIndex = 333
        Me.StateLabel7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel7.TextMarginHorizontal = 0
        Me.StateLabel7.TextMarginVertical = 0
        Me.StateLabel7.VarName = "VR"
        '
        'StateLabel6
        '
        Me.StateLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel6.BlendFactor = 1.0!
        Me.StateLabel6.BlendPosition = 0.5!
        Me.StateLabel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel6.BorderWidth = 1.0!
        Me.StateLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel6.Location = New System.Drawing.Point(83, 212)
        Me.StateLabel6.Name = "StateLabel6"
        Me.StateLabel6.PreventMouseWheelScroll = False
        Me.StateLabel6.ShowAsNormalLabel = False
        Me.StateLabel6.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel6.TabIndex = 334
        Me.StateLabel6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel6.TextMarginHorizontal = 0
        Me.StateLabel6.TextMarginVertical = 0
        Me.StateLabel6.VarName = "Intlvr"
        '
        '_ShapeControl2
        '
        Me._ShapeControl2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl2.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl2.BorderWidth = 3
        Me._ShapeControl2.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl2.Location = New System.Drawing.Point(563, 165)
        Me._ShapeControl2.Name = "_ShapeControl2"
        Me._ShapeControl2.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl2.Size = New System.Drawing.Size(25, 1)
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
        Me._ShapeControl11.Location = New System.Drawing.Point(563, 148)
        Me._ShapeControl11.Name = "_ShapeControl11"
        Me._ShapeControl11.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl11.Size = New System.Drawing.Size(25, 1)
        Me._ShapeControl11.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl11.TabIndex = 291
        Me._ShapeControl11.UseGradient = False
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
        Me.pnlRouter.Curvature = 6
        Me.pnlRouter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRouter.Location = New System.Drawing.Point(338, 38)
        Me.pnlRouter.Name = "pnlRouter"
        Me.pnlRouter.PreventMouseWheelScroll = False
        Me.pnlRouter.Size = New System.Drawing.Size(225, 146)
        Me.pnlRouter.TabIndex = 0
        Me.pnlRouter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlRouter.TextMarginHorizontal = 0
        Me.pnlRouter.TextMarginVertical = 3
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
        Me.AswIn1Port.Location = New System.Drawing.Point(203, 105)
        Me.AswIn1Port.Name = "AswIn1Port"
        Me.AswIn1Port.PortColor = System.Drawing.Color.Transparent
        Me.AswIn1Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.AswIn1Port.PortName = "SL1 In"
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
        Me.IntTx1Port.ConnectableInputs = CType(resources.GetObject("IntTx1Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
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
        Me.SfpTx2Port.ConnectableInputs = CType(resources.GetObject("SfpTx2Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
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
        Me.SfpTx1Port.ConnectableInputs = CType(resources.GetObject("SfpTx1Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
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
        Me.trPanel.Size = New System.Drawing.Size(178, 140)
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
        Me.AswIn2Port.Location = New System.Drawing.Point(203, 122)
        Me.AswIn2Port.Name = "AswIn2Port"
        Me.AswIn2Port.PortColor = System.Drawing.Color.Transparent
        Me.AswIn2Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.AswIn2Port.PortName = "SL2 In"
        Me.AswIn2Port.Size = New System.Drawing.Size(20, 10)
        Me.AswIn2Port.TabIndex = 27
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
        Me.lblInt1StateTx.Location = New System.Drawing.Point(717, 87)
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
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(164, 283)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(26, 13)
        Me.Label14.TabIndex = 361
        Me.Label14.Text = "SL1"
        '
        'tmrPaintConnections
        '
        Me.tmrPaintConnections.Interval = 25
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.MyPanel1)
        Me.Panel1.Controls.Add(Me.lblInt1StateRx)
        Me.Panel1.Controls.Add(Me.lblSfpRx2State)
        Me.Panel1.Controls.Add(Me.lblSfpRx1State)
        Me.Panel1.Controls.Add(Me._ShapeControl17)
        Me.Panel1.Controls.Add(Me._ShapeControl16)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me._ShapeControl10)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me._ShapeControl6)
        Me.Panel1.Controls.Add(Me._ShapeControl14)
        Me.Panel1.Controls.Add(Me._ShapeControl9)
        Me.Panel1.Controls.Add(Me._ShapeControl15)
        Me.Panel1.Controls.Add(Me.pnlPort)
        Me.Panel1.Controls.Add(Me._ShapeControl13)
        Me.Panel1.Controls.Add(Me._ShapeControl34)
        Me.Panel1.Controls.Add(Me._ShapeControl12)
        Me.Panel1.Controls.Add(Me.pnlRfPart)
        Me.Panel1.Controls.Add(Me._ShapeControl8)
        Me.Panel1.Controls.Add(Me._ShapeControl33)
        Me.Panel1.Controls.Add(Me._ShapeControl25)
        Me.Panel1.Controls.Add(Me.pnlModulator)
        Me.Panel1.Controls.Add(Me._ShapeControl24)
        Me.Panel1.Controls.Add(Me.MyPanel9)
        Me.Panel1.Controls.Add(Me._ShapeControl2)
        Me.Panel1.Controls.Add(Me._ShapeControl5)
        Me.Panel1.Controls.Add(Me._ShapeControl36)
        Me.Panel1.Controls.Add(Me._ShapeControl11)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.pnlGPS)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.lblSfpTx2State)
        Me.Panel1.Controls.Add(Me._ShapeControl42)
        Me.Panel1.Controls.Add(Me._ShapeControl37)
        Me.Panel1.Controls.Add(Me._ShapeControl41)
        Me.Panel1.Controls.Add(Me.pnlRouter)
        Me.Panel1.Controls.Add(Me.lblInt2StateRx)
        Me.Panel1.Controls.Add(Me._ShapeControl38)
        Me.Panel1.Controls.Add(Me.MyPanel2)
        Me.Panel1.Controls.Add(Me.lblInt2StateTx)
        Me.Panel1.Controls.Add(Me.lblSfpTx1State)
        Me.Panel1.Controls.Add(Me._ShapeControl39)
        Me.Panel1.Controls.Add(Me._ShapeControl40)
        Me.Panel1.Controls.Add(Me.lblInt1StateTx)
        Me.Panel1.Controls.Add(Me.Int2InputPortInterface)
        Me.Panel1.Controls.Add(Me.Int1InputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp2InputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp1InputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp1OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp2OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Int1OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Int2OutputPortInterface)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 600)
        Me.Panel1.TabIndex = 366
        '
        'DTX2TPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Name = "DTX2TPanel"
        Me.pnlGPS.ResumeLayout(False)
        Me.pnlGPS.PerformLayout()
        Me.pnlRfPart.ResumeLayout(False)
        Me.pnlRfPart.PerformLayout()
        Me.pnlPrecorrector.ResumeLayout(False)
        Me.pnlPrecorrector.PerformLayout()
        Me.pnlModulator.ResumeLayout(False)
        Me.pnlModulator.PerformLayout()
        Me.MyPanel5.ResumeLayout(False)
        Me.MyPanel5.PerformLayout()
        Me.pnlSFN.ResumeLayout(False)
        Me.pnlSFN.PerformLayout()
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.pnlRouter.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
