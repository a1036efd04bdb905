Partial Class GTW2Panel
    Inherits MiveTro.GraphicPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GTW2Panel))
        Me.MyShapeControl27 = New MiveTro.MyShapeControl()
        Me.MyShapeControl26 = New MiveTro.MyShapeControl()
        Me.MyShapeControl14 = New MiveTro.MyShapeControl()
        Me.MyShapeControl15 = New MiveTro.MyShapeControl()
        Me.MyShapeControl16 = New MiveTro.MyShapeControl()
        Me.MyShapeControl17 = New MiveTro.MyShapeControl()
        Me.MyShapeControl18 = New MiveTro.MyShapeControl()
        Me.MyShapeControl19 = New MiveTro.MyShapeControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me._ShapeControl51 = New MiveTro.MyShapeControl()
        Me._ShapeControl52 = New MiveTro.MyShapeControl()
        Me._ShapeControl97 = New MiveTro.MyShapeControl()
        Me._ShapeControl33 = New MiveTro.MyShapeControl()
        Me._ShapeControl34 = New MiveTro.MyShapeControl()
        Me._ShapeControl35 = New MiveTro.MyShapeControl()
        Me.pnlTsEncapsulator = New MyControls.MyPanel()
        Me.MyShapeControl54 = New MiveTro.MyShapeControl()
        Me.MyShapeControl53 = New MiveTro.MyShapeControl()
        Me.StateLabel20 = New MiveTro.StateLabel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.MyShapeControl52 = New MiveTro.MyShapeControl()
        Me.StateLabel19 = New MiveTro.StateLabel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.StateLabel18 = New MiveTro.StateLabel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.StateLabel17 = New MiveTro.StateLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.sbtTsEncapsulator = New MiveTro.SetButton()
        Me.StateLabel4 = New MiveTro.StateLabel()
        Me.StateLabel1 = New MiveTro.StateLabel()
        Me.pnlPCR = New MyControls.MyPanel()
        Me.StateLabel3 = New MiveTro.StateLabel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.pnlPMT = New MyControls.MyPanel()
        Me.StateLabel2 = New MiveTro.StateLabel()
        Me.pnlPAT = New MyControls.MyPanel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me._ShapeControl43 = New MiveTro.MyShapeControl()
        Me.pnlGateway = New MyControls.MyPanel()
        Me.pnlLitePlp6Vc = New MyControls.MyPanel()
        Me.pnlLitePlp5Vc = New MyControls.MyPanel()
        Me.pnlLitePlp4Vc = New MyControls.MyPanel()
        Me.pnlLitePlp3Vc = New MyControls.MyPanel()
        Me.pnlLitePlp2Vc = New MyControls.MyPanel()
        Me.pnlLitePlp1Vc = New MyControls.MyPanel()
        Me.MyShapeControl20 = New MiveTro.MyShapeControl()
        Me.pnlLitePlp = New MyControls.MyPanel()
        Me.pnlLiteIndicator = New MyControls.MyPanel()
        Me.sbtLitePlp = New MiveTro.SetButton()
        Me.MyShapeControl1 = New MiveTro.MyShapeControl()
        Me.MyShapeControl2 = New MiveTro.MyShapeControl()
        Me.StateLabel5 = New MiveTro.StateLabel()
        Me.StateLabel6 = New MiveTro.ValueStateLabel()
        Me.MyShapeControl3 = New MiveTro.MyShapeControl()
        Me.StateLabel7 = New MiveTro.StateLabel()
        Me.StateLabel8 = New MiveTro.ValueStateLabel()
        Me.MyShapeControl4 = New MiveTro.MyShapeControl()
        Me.StateLabel9 = New MiveTro.StateLabel()
        Me.StateLabel10 = New MiveTro.ValueStateLabel()
        Me.MyShapeControl5 = New MiveTro.MyShapeControl()
        Me.StateLabel11 = New MiveTro.StateLabel()
        Me.StateLabel12 = New MiveTro.ValueStateLabel()
        Me.MyShapeControl6 = New MiveTro.MyShapeControl()
        Me.StateLabel13 = New MiveTro.StateLabel()
        Me.StateLabel14 = New MiveTro.ValueStateLabel()
        Me.MyShapeControl7 = New MiveTro.MyShapeControl()
        Me.StateLabel15 = New MiveTro.StateLabel()
        Me.StateLabel16 = New MiveTro.ValueStateLabel()
        Me.MyShapeControl21 = New MiveTro.MyShapeControl()
        Me.pnlBasePlp6Vc = New MyControls.MyPanel()
        Me.MyShapeControl22 = New MiveTro.MyShapeControl()
        Me.pnlBasePlp5Vc = New MyControls.MyPanel()
        Me.MyShapeControl23 = New MiveTro.MyShapeControl()
        Me.pnlBasePlp4Vc = New MyControls.MyPanel()
        Me.MyShapeControl24 = New MiveTro.MyShapeControl()
        Me.pnlBasePlp3Vc = New MyControls.MyPanel()
        Me.MyShapeControl25 = New MiveTro.MyShapeControl()
        Me.pnlBasePlp2Vc = New MyControls.MyPanel()
        Me.MyShapeControl13 = New MiveTro.MyShapeControl()
        Me.MyShapeControl12 = New MiveTro.MyShapeControl()
        Me._ShapeControl41 = New MiveTro.MyShapeControl()
        Me.MyShapeControl11 = New MiveTro.MyShapeControl()
        Me.pnlBasePlp1Vc = New MyControls.MyPanel()
        Me.MyShapeControl10 = New MiveTro.MyShapeControl()
        Me.MyShapeControl9 = New MiveTro.MyShapeControl()
        Me.MyShapeControl8 = New MiveTro.MyShapeControl()
        Me.sbtGateway = New MiveTro.SetButton()
        Me.StateLabel44 = New MiveTro.StateLabel()
        Me.pnlBasePlp = New MyControls.MyPanel()
        Me.pnlBaseIndicator = New MyControls.MyPanel()
        Me.sbtBasePlp = New MiveTro.SetButton()
        Me._ShapeControl27 = New MiveTro.MyShapeControl()
        Me._ShapeControl29 = New MiveTro.MyShapeControl()
        Me.StateLabel34 = New MiveTro.StateLabel()
        Me.StateLabel35 = New MiveTro.ValueStateLabel()
        Me._ShapeControl30 = New MiveTro.MyShapeControl()
        Me.StateLabel37 = New MiveTro.StateLabel()
        Me.StateLabel38 = New MiveTro.ValueStateLabel()
        Me._ShapeControl31 = New MiveTro.MyShapeControl()
        Me.StateLabel39 = New MiveTro.StateLabel()
        Me.StateLabel40 = New MiveTro.ValueStateLabel()
        Me._ShapeControl32 = New MiveTro.MyShapeControl()
        Me.StateLabel32 = New MiveTro.StateLabel()
        Me.StateLabel33 = New MiveTro.ValueStateLabel()
        Me._ShapeControl39 = New MiveTro.MyShapeControl()
        Me.StateLabel30 = New MiveTro.StateLabel()
        Me.StateLabel31 = New MiveTro.ValueStateLabel()
        Me._ShapeControl40 = New MiveTro.MyShapeControl()
        Me.StateLabel36 = New MiveTro.StateLabel()
        Me.StateLabel43 = New MiveTro.ValueStateLabel()
        Me.pnlSFN = New MyControls.MyPanel()
        Me.sbtSFN = New MiveTro.SetButton()
        Me.pnlSfnMode = New MyControls.MyPanel()
        Me.lblDynDly = New MiveTro.StateLabel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.StateLabel45 = New MiveTro.StateLabel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me._ShapeControl26 = New MiveTro.MyShapeControl()
        Me._ShapeControl6 = New MiveTro.MyShapeControl()
        Me._ShapeControl42 = New MiveTro.MyShapeControl()
        Me.MyPanel18 = New MyControls.MyPanel()
        Me.MyPanel19 = New MyControls.MyPanel()
        Me.sbtGPS = New MiveTro.SetButton()
        Me.StateLabel24 = New MiveTro.StateLabel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.StateLabel25 = New MiveTro.StateLabel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.StateLabel26 = New MiveTro.StateLabel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblInt3StateTx = New MiveTro.StateLabel()
        Me.lblInt3StateRx = New MiveTro.StateLabel()
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.lblBoardTemp = New System.Windows.Forms.Label()
        Me.lblHW = New MiveTro.StateLabel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblT2 = New MiveTro.StateLabel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblRamDisk = New MiveTro.StateLabel()
        Me.lblDSP = New MiveTro.StateLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFPGA = New MiveTro.StateLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCPLD = New MiveTro.StateLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlRouter = New MyControls.MyPanel()
        Me.GtwIn1Port = New MiveTro.InputPort()
        Me.GtwIn2Port = New MiveTro.InputPort()
        Me.IntTx3Port = New MiveTro.InputPort()
        Me.IntRx3Port = New MiveTro.OutputPort()
        Me.trPanel = New System.Windows.Forms.Label()
        Me.GtwOutPort = New MiveTro.OutputPort()
        Me.GtwIn3Port = New MiveTro.InputPort()
        Me.IntTx2Port = New MiveTro.InputPort()
        Me.IntTx1Port = New MiveTro.InputPort()
        Me.IntRx2Port = New MiveTro.OutputPort()
        Me.IntRx1Port = New MiveTro.OutputPort()
        Me.SfpTx4Port = New MiveTro.InputPort()
        Me.SfpTx3Port = New MiveTro.InputPort()
        Me.SfpTx2Port = New MiveTro.InputPort()
        Me.SfpRx4Port = New MiveTro.OutputPort()
        Me.SfpRx3Port = New MiveTro.OutputPort()
        Me.SfpRx2Port = New MiveTro.OutputPort()
        Me.SfpTx1Port = New MiveTro.InputPort()
        Me.SfpRx1Port = New MiveTro.OutputPort()
        Me.GtwIn4Port = New MiveTro.InputPort()
        Me.GtwIn5Port = New MiveTro.InputPort()
        Me.GtwIn6Port = New MiveTro.InputPort()
        Me.InputPort1 = New MiveTro.InputPort()
        Me.InputPort2 = New MiveTro.InputPort()
        Me.InputPort3 = New MiveTro.InputPort()
        Me.InputPort4 = New MiveTro.InputPort()
        Me.InputPort5 = New MiveTro.InputPort()
        Me.InputPort6 = New MiveTro.InputPort()
        Me.lblInt2StateTx = New MiveTro.StateLabel()
        Me.lblInt1StateTx = New MiveTro.StateLabel()
        Me.lblSfpTx4State = New MiveTro.StateLabel()
        Me.lblSfpTx3State = New MiveTro.StateLabel()
        Me.lblSfpTx2State = New MiveTro.StateLabel()
        Me.lblSfpTx1State = New MiveTro.StateLabel()
        Me.lblInt2StateRx = New MiveTro.StateLabel()
        Me.lblInt1StateRx = New MiveTro.StateLabel()
        Me.lblSfpRx4State = New MiveTro.StateLabel()
        Me.lblSfpRx3State = New MiveTro.StateLabel()
        Me.lblSfpRx2State = New MiveTro.StateLabel()
        Me.lblSfpRx1State = New MiveTro.StateLabel()
        Me._ShapeControl58 = New MiveTro.MyShapeControl()
        Me._ShapeControl57 = New MiveTro.MyShapeControl()
        Me.Sfp1InputPortInterface = New MiveTro.InputPortInterface()
        Me.Sfp2InputPortInterface = New MiveTro.InputPortInterface()
        Me.Int1InputPortInterface = New MiveTro.InputPortInterface()
        Me.Int2InputPortInterface = New MiveTro.InputPortInterface()
        Me.Int3InputPortInterface = New MiveTro.InputPortInterface()
        Me.Sfp3InputPortInterface = New MiveTro.InputPortInterface()
        Me.Sfp4InputPortInterface = New MiveTro.InputPortInterface()
        Me.Sfp1OutputPortInterface = New MiveTro.OutputPortInterface()
        Me.Sfp2OutputPortInterface = New MiveTro.OutputPortInterface()
        Me.Sfp3OutputPortInterface = New MiveTro.OutputPortInterface()
        Me.Sfp4OutputPortInterface = New MiveTro.OutputPortInterface()
        Me.Int1OutputPortInterface = New MiveTro.OutputPortInterface()
        Me.Int2OutputPortInterface = New MiveTro.OutputPortInterface()
        Me.Int3OutputPortInterface = New MiveTro.OutputPortInterface()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tmrPaintConnections = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlTsEncapsulator.SuspendLayout()
        Me.pnlGateway.SuspendLayout()
        Me.pnlLitePlp.SuspendLayout()
        Me.pnlBasePlp.SuspendLayout()
        Me.pnlSFN.SuspendLayout()
        Me.MyPanel19.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.pnlRouter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyShapeControl27
        '
        Me.MyShapeControl27.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl27.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl27.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl27.BorderWidth = 4
        Me.MyShapeControl27.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl27.Location = New System.Drawing.Point(191, 452)
        Me.MyShapeControl27.Name = "MyShapeControl27"
        Me.MyShapeControl27.Shape = MyControls.ShapeControl.ShapeType.ArrowDownFilled
        Me.MyShapeControl27.Size = New System.Drawing.Size(8, 9)
        Me.MyShapeControl27.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl27.TabIndex = 472
        Me.MyShapeControl27.UseGradient = False
        '
        'MyShapeControl26
        '
        Me.MyShapeControl26.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl26.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl26.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl26.BorderWidth = 3
        Me.MyShapeControl26.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl26.Location = New System.Drawing.Point(195, 461)
        Me.MyShapeControl26.Name = "MyShapeControl26"
        Me.MyShapeControl26.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me.MyShapeControl26.Size = New System.Drawing.Size(1, 45)
        Me.MyShapeControl26.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl26.TabIndex = 471
        Me.MyShapeControl26.UseGradient = False
        '
        'MyShapeControl14
        '
        Me.MyShapeControl14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl14.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl14.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl14.BorderWidth = 3
        Me.MyShapeControl14.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl14.Location = New System.Drawing.Point(524, 471)
        Me.MyShapeControl14.Name = "MyShapeControl14"
        Me.MyShapeControl14.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me.MyShapeControl14.Size = New System.Drawing.Size(100, 1)
        Me.MyShapeControl14.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl14.TabIndex = 462
        Me.MyShapeControl14.UseGradient = False
        '
        'MyShapeControl15
        '
        Me.MyShapeControl15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl15.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl15.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl15.BorderWidth = 3
        Me.MyShapeControl15.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl15.Location = New System.Drawing.Point(524, 453)
        Me.MyShapeControl15.Name = "MyShapeControl15"
        Me.MyShapeControl15.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me.MyShapeControl15.Size = New System.Drawing.Size(100, 1)
        Me.MyShapeControl15.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl15.TabIndex = 463
        Me.MyShapeControl15.UseGradient = False
        '
        'MyShapeControl16
        '
        Me.MyShapeControl16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl16.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl16.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl16.BorderWidth = 3
        Me.MyShapeControl16.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl16.Location = New System.Drawing.Point(524, 435)
        Me.MyShapeControl16.Name = "MyShapeControl16"
        Me.MyShapeControl16.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me.MyShapeControl16.Size = New System.Drawing.Size(100, 1)
        Me.MyShapeControl16.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl16.TabIndex = 464
        Me.MyShapeControl16.UseGradient = False
        '
        'MyShapeControl17
        '
        Me.MyShapeControl17.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl17.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl17.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl17.BorderWidth = 3
        Me.MyShapeControl17.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl17.Location = New System.Drawing.Point(524, 417)
        Me.MyShapeControl17.Name = "MyShapeControl17"
        Me.MyShapeControl17.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me.MyShapeControl17.Size = New System.Drawing.Size(100, 1)
        Me.MyShapeControl17.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl17.TabIndex = 459
        Me.MyShapeControl17.UseGradient = False
        '
        'MyShapeControl18
        '
        Me.MyShapeControl18.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl18.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl18.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl18.BorderWidth = 3
        Me.MyShapeControl18.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl18.Location = New System.Drawing.Point(524, 399)
        Me.MyShapeControl18.Name = "MyShapeControl18"
        Me.MyShapeControl18.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me.MyShapeControl18.Size = New System.Drawing.Size(100, 1)
        Me.MyShapeControl18.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl18.TabIndex = 460
        Me.MyShapeControl18.UseGradient = False
        '
        'MyShapeControl19
        '
        Me.MyShapeControl19.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl19.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl19.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl19.BorderWidth = 3
        Me.MyShapeControl19.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl19.Location = New System.Drawing.Point(524, 381)
        Me.MyShapeControl19.Name = "MyShapeControl19"
        Me.MyShapeControl19.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me.MyShapeControl19.Size = New System.Drawing.Size(100, 1)
        Me.MyShapeControl19.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl19.TabIndex = 461
        Me.MyShapeControl19.UseGradient = False
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(524, 369)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 465
        Me.Label4.Text = "LITE PLP1"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(524, 387)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 466
        Me.Label8.Text = "LITE PLP2"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(524, 405)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 13)
        Me.Label9.TabIndex = 467
        Me.Label9.Text = "LITE PLP3"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(524, 423)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 13)
        Me.Label10.TabIndex = 468
        Me.Label10.Text = "LITE PLP4"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(524, 441)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 469
        Me.Label11.Text = "LITE PLP5"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(524, 459)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 13)
        Me.Label12.TabIndex = 470
        Me.Label12.Text = "LITE PLP6"
        '
        '_ShapeControl51
        '
        Me._ShapeControl51.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl51.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl51.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl51.BorderWidth = 3
        Me._ShapeControl51.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl51.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl51.Location = New System.Drawing.Point(524, 329)
        Me._ShapeControl51.Name = "_ShapeControl51"
        Me._ShapeControl51.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me._ShapeControl51.Size = New System.Drawing.Size(100, 1)
        Me._ShapeControl51.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl51.TabIndex = 383
        Me._ShapeControl51.UseGradient = False
        '
        '_ShapeControl52
        '
        Me._ShapeControl52.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl52.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl52.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl52.BorderWidth = 3
        Me._ShapeControl52.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl52.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl52.Location = New System.Drawing.Point(524, 311)
        Me._ShapeControl52.Name = "_ShapeControl52"
        Me._ShapeControl52.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me._ShapeControl52.Size = New System.Drawing.Size(100, 1)
        Me._ShapeControl52.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl52.TabIndex = 384
        Me._ShapeControl52.UseGradient = False
        '
        '_ShapeControl97
        '
        Me._ShapeControl97.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl97.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl97.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl97.BorderWidth = 3
        Me._ShapeControl97.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl97.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl97.Location = New System.Drawing.Point(524, 293)
        Me._ShapeControl97.Name = "_ShapeControl97"
        Me._ShapeControl97.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me._ShapeControl97.Size = New System.Drawing.Size(100, 1)
        Me._ShapeControl97.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl97.TabIndex = 385
        Me._ShapeControl97.UseGradient = False
        '
        '_ShapeControl33
        '
        Me._ShapeControl33.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl33.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl33.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl33.BorderWidth = 3
        Me._ShapeControl33.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl33.Location = New System.Drawing.Point(524, 275)
        Me._ShapeControl33.Name = "_ShapeControl33"
        Me._ShapeControl33.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me._ShapeControl33.Size = New System.Drawing.Size(100, 1)
        Me._ShapeControl33.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl33.TabIndex = 377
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
        Me._ShapeControl34.Location = New System.Drawing.Point(524, 257)
        Me._ShapeControl34.Name = "_ShapeControl34"
        Me._ShapeControl34.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me._ShapeControl34.Size = New System.Drawing.Size(100, 1)
        Me._ShapeControl34.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl34.TabIndex = 378
        Me._ShapeControl34.UseGradient = False
        '
        '_ShapeControl35
        '
        Me._ShapeControl35.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl35.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl35.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl35.BorderWidth = 3
        Me._ShapeControl35.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl35.Location = New System.Drawing.Point(524, 239)
        Me._ShapeControl35.Name = "_ShapeControl35"
        Me._ShapeControl35.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me._ShapeControl35.Size = New System.Drawing.Size(100, 1)
        Me._ShapeControl35.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl35.TabIndex = 379
        Me._ShapeControl35.UseGradient = False
        '
        'pnlTsEncapsulator
        '
        Me.pnlTsEncapsulator.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlTsEncapsulator.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlTsEncapsulator.BlendFactor = 1.0!
        Me.pnlTsEncapsulator.BlendPosition = 0.5!
        Me.pnlTsEncapsulator.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlTsEncapsulator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTsEncapsulator.BorderWidth = 1.5!
        Me.pnlTsEncapsulator.Controls.Add(Me.MyShapeControl54)
        Me.pnlTsEncapsulator.Controls.Add(Me.MyShapeControl53)
        Me.pnlTsEncapsulator.Controls.Add(Me.StateLabel20)
        Me.pnlTsEncapsulator.Controls.Add(Me.Label24)
        Me.pnlTsEncapsulator.Controls.Add(Me.MyShapeControl52)
        Me.pnlTsEncapsulator.Controls.Add(Me.StateLabel19)
        Me.pnlTsEncapsulator.Controls.Add(Me.Label23)
        Me.pnlTsEncapsulator.Controls.Add(Me.StateLabel18)
        Me.pnlTsEncapsulator.Controls.Add(Me.Label19)
        Me.pnlTsEncapsulator.Controls.Add(Me.StateLabel17)
        Me.pnlTsEncapsulator.Controls.Add(Me.Label13)
        Me.pnlTsEncapsulator.Controls.Add(Me.Label5)
        Me.pnlTsEncapsulator.Controls.Add(Me.sbtTsEncapsulator)
        Me.pnlTsEncapsulator.Controls.Add(Me.StateLabel4)
        Me.pnlTsEncapsulator.Controls.Add(Me.StateLabel1)
        Me.pnlTsEncapsulator.Controls.Add(Me.pnlPCR)
        Me.pnlTsEncapsulator.Controls.Add(Me.StateLabel3)
        Me.pnlTsEncapsulator.Controls.Add(Me.Label38)
        Me.pnlTsEncapsulator.Controls.Add(Me.pnlPMT)
        Me.pnlTsEncapsulator.Controls.Add(Me.StateLabel2)
        Me.pnlTsEncapsulator.Controls.Add(Me.pnlPAT)
        Me.pnlTsEncapsulator.Controls.Add(Me.Label37)
        Me.pnlTsEncapsulator.Controls.Add(Me.Label14)
        Me.pnlTsEncapsulator.Controls.Add(Me.Label42)
        Me.pnlTsEncapsulator.Controls.Add(Me.Label41)
        Me.pnlTsEncapsulator.Controls.Add(Me.Label39)
        Me.pnlTsEncapsulator.Curvature = 4
        Me.pnlTsEncapsulator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTsEncapsulator.Location = New System.Drawing.Point(84, 265)
        Me.pnlTsEncapsulator.Name = "pnlTsEncapsulator"
        Me.pnlTsEncapsulator.PreventMouseWheelScroll = False
        Me.pnlTsEncapsulator.Size = New System.Drawing.Size(223, 188)
        Me.pnlTsEncapsulator.TabIndex = 458
        Me.pnlTsEncapsulator.Text = "TS Encapsulator"
        Me.pnlTsEncapsulator.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlTsEncapsulator.TextMarginHorizontal = 0
        Me.pnlTsEncapsulator.TextMarginVertical = 7
        '
        'MyShapeControl54
        '
        Me.MyShapeControl54.BorderColor = System.Drawing.Color.DimGray
        Me.MyShapeControl54.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl54.BorderWidth = 3
        Me.MyShapeControl54.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl54.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl54.Location = New System.Drawing.Point(50, 77)
        Me.MyShapeControl54.Name = "MyShapeControl54"
        Me.MyShapeControl54.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me.MyShapeControl54.Size = New System.Drawing.Size(164, 1)
        Me.MyShapeControl54.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl54.TabIndex = 343
        Me.MyShapeControl54.UseGradient = False
        '
        'MyShapeControl53
        '
        Me.MyShapeControl53.BorderColor = System.Drawing.Color.DimGray
        Me.MyShapeControl53.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl53.BorderWidth = 3
        Me.MyShapeControl53.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl53.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl53.Location = New System.Drawing.Point(39, 37)
        Me.MyShapeControl53.Name = "MyShapeControl53"
        Me.MyShapeControl53.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me.MyShapeControl53.Size = New System.Drawing.Size(175, 1)
        Me.MyShapeControl53.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl53.TabIndex = 342
        Me.MyShapeControl53.UseGradient = False
        '
        'StateLabel20
        '
        Me.StateLabel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel20.BlendFactor = 1.0!
        Me.StateLabel20.BlendPosition = 0.5!
        Me.StateLabel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel20.BorderWidth = 1.0!
        Me.StateLabel20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel20.Location = New System.Drawing.Point(178, 136)
        Me.StateLabel20.Name = "StateLabel20"
        Me.StateLabel20.PreventMouseWheelScroll = False
        Me.StateLabel20.ShowAsNormalLabel = False
        Me.StateLabel20.Size = New System.Drawing.Size(36, 14)
        Me.StateLabel20.TabIndex = 340
        Me.StateLabel20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel20.TextMarginHorizontal = 0
        Me.StateLabel20.TextMarginVertical = 0
        Me.StateLabel20.VarName = "LITE Prog Nr"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(121, 137)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(54, 13)
        Me.Label24.TabIndex = 341
        Me.Label24.Text = "LITE P.N."
        '
        'MyShapeControl52
        '
        Me.MyShapeControl52.BorderColor = System.Drawing.Color.DimGray
        Me.MyShapeControl52.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl52.BorderWidth = 3
        Me.MyShapeControl52.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl52.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl52.Location = New System.Drawing.Point(53, 113)
        Me.MyShapeControl52.Name = "MyShapeControl52"
        Me.MyShapeControl52.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me.MyShapeControl52.Size = New System.Drawing.Size(161, 1)
        Me.MyShapeControl52.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl52.TabIndex = 339
        Me.MyShapeControl52.UseGradient = False
        '
        'StateLabel19
        '
        Me.StateLabel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel19.BlendFactor = 1.0!
        Me.StateLabel19.BlendPosition = 0.5!
        Me.StateLabel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel19.BorderWidth = 1.0!
        Me.StateLabel19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel19.Location = New System.Drawing.Point(178, 119)
        Me.StateLabel19.Name = "StateLabel19"
        Me.StateLabel19.PreventMouseWheelScroll = False
        Me.StateLabel19.ShowAsNormalLabel = False
        Me.StateLabel19.Size = New System.Drawing.Size(36, 14)
        Me.StateLabel19.TabIndex = 338
        Me.StateLabel19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel19.TextMarginHorizontal = 0
        Me.StateLabel19.TextMarginVertical = 0
        Me.StateLabel19.VarName = "BASE Prog Nr"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(21, 137)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(51, 13)
        Me.Label23.TabIndex = 337
        Me.Label23.Text = "LITE PID"
        '
        'StateLabel18
        '
        Me.StateLabel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel18.BlendFactor = 1.0!
        Me.StateLabel18.BlendPosition = 0.5!
        Me.StateLabel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel18.BorderWidth = 1.0!
        Me.StateLabel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel18.Location = New System.Drawing.Point(178, 43)
        Me.StateLabel18.Name = "StateLabel18"
        Me.StateLabel18.PreventMouseWheelScroll = False
        Me.StateLabel18.ShowAsNormalLabel = False
        Me.StateLabel18.Size = New System.Drawing.Size(36, 14)
        Me.StateLabel18.TabIndex = 336
        Me.StateLabel18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel18.TextMarginHorizontal = 0
        Me.StateLabel18.TextMarginVertical = 0
        Me.StateLabel18.VarName = "LITE T2MI Pid"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(122, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(51, 13)
        Me.Label19.TabIndex = 335
        Me.Label19.Text = "LITE PID"
        '
        'StateLabel17
        '
        Me.StateLabel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel17.BlendFactor = 1.0!
        Me.StateLabel17.BlendPosition = 0.5!
        Me.StateLabel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel17.BorderWidth = 1.0!
        Me.StateLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel17.Location = New System.Drawing.Point(79, 43)
        Me.StateLabel17.Name = "StateLabel17"
        Me.StateLabel17.PreventMouseWheelScroll = False
        Me.StateLabel17.ShowAsNormalLabel = False
        Me.StateLabel17.Size = New System.Drawing.Size(36, 14)
        Me.StateLabel17.TabIndex = 334
        Me.StateLabel17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel17.TextMarginHorizontal = 0
        Me.StateLabel17.TextMarginVertical = 0
        Me.StateLabel17.VarName = "BASE T2MI Pid"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(21, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 13)
        Me.Label13.TabIndex = 333
        Me.Label13.Text = "BASE PID"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 332
        Me.Label5.Text = "T2MI"
        '
        'sbtTsEncapsulator
        '
        Me.sbtTsEncapsulator.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbtTsEncapsulator.Image = CType(resources.GetObject("sbtTsEncapsulator.Image"), System.Drawing.Image)
        Me.sbtTsEncapsulator.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtTsEncapsulator.Location = New System.Drawing.Point(6, 5)
        Me.sbtTsEncapsulator.Name = "sbtTsEncapsulator"
        Me.sbtTsEncapsulator.Size = New System.Drawing.Size(18, 15)
        Me.sbtTsEncapsulator.TabIndex = 331
        Me.sbtTsEncapsulator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtTsEncapsulator.TextMarginHorizontal = 0
        Me.sbtTsEncapsulator.TextMarginVertical = 0
        '
        'StateLabel4
        '
        Me.StateLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel4.BlendFactor = 1.0!
        Me.StateLabel4.BlendPosition = 0.5!
        Me.StateLabel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel4.BorderWidth = 1.0!
        Me.StateLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel4.Location = New System.Drawing.Point(79, 119)
        Me.StateLabel4.Name = "StateLabel4"
        Me.StateLabel4.PreventMouseWheelScroll = False
        Me.StateLabel4.ShowAsNormalLabel = False
        Me.StateLabel4.Size = New System.Drawing.Size(36, 14)
        Me.StateLabel4.TabIndex = 329
        Me.StateLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel4.TextMarginHorizontal = 0
        Me.StateLabel4.TextMarginVertical = 0
        Me.StateLabel4.VarName = "BASE PMT Pid"
        '
        'StateLabel1
        '
        Me.StateLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel1.BlendFactor = 1.0!
        Me.StateLabel1.BlendPosition = 0.5!
        Me.StateLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel1.BorderWidth = 1.0!
        Me.StateLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel1.Location = New System.Drawing.Point(124, 82)
        Me.StateLabel1.Name = "StateLabel1"
        Me.StateLabel1.PreventMouseWheelScroll = False
        Me.StateLabel1.ShowAsNormalLabel = False
        Me.StateLabel1.Size = New System.Drawing.Size(36, 14)
        Me.StateLabel1.TabIndex = 321
        Me.StateLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel1.TextMarginHorizontal = 0
        Me.StateLabel1.TextMarginVertical = 0
        Me.StateLabel1.VarName = "TS Id"
        '
        'pnlPCR
        '
        Me.pnlPCR.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlPCR.BackColor2 = System.Drawing.Color.DarkGray
        Me.pnlPCR.BlendFactor = 1.0!
        Me.pnlPCR.BlendPosition = 0.5!
        Me.pnlPCR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPCR.BorderWidth = 1.0!
        Me.pnlPCR.Curvature = 5
        Me.pnlPCR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPCR.GradientMode = MyControls.LinearGradientMode.Horizontal
        Me.pnlPCR.Location = New System.Drawing.Point(8, 164)
        Me.pnlPCR.Name = "pnlPCR"
        Me.pnlPCR.PreventMouseWheelScroll = False
        Me.pnlPCR.Size = New System.Drawing.Size(11, 11)
        Me.pnlPCR.TabIndex = 324
        Me.pnlPCR.Text = "SFN"
        Me.pnlPCR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlPCR.TextMarginHorizontal = 1
        Me.pnlPCR.TextMarginVertical = -1
        '
        'StateLabel3
        '
        Me.StateLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel3.BlendFactor = 1.0!
        Me.StateLabel3.BlendPosition = 0.5!
        Me.StateLabel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel3.BorderWidth = 1.0!
        Me.StateLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel3.Location = New System.Drawing.Point(79, 136)
        Me.StateLabel3.Name = "StateLabel3"
        Me.StateLabel3.PreventMouseWheelScroll = False
        Me.StateLabel3.ShowAsNormalLabel = False
        Me.StateLabel3.Size = New System.Drawing.Size(36, 14)
        Me.StateLabel3.TabIndex = 323
        Me.StateLabel3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel3.TextMarginHorizontal = 0
        Me.StateLabel3.TextMarginVertical = 0
        Me.StateLabel3.VarName = "LITE PMT Pid"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(21, 163)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(50, 13)
        Me.Label38.TabIndex = 322
        Me.Label38.Text = "PCR PID"
        '
        'pnlPMT
        '
        Me.pnlPMT.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlPMT.BackColor2 = System.Drawing.Color.DarkGray
        Me.pnlPMT.BlendFactor = 1.0!
        Me.pnlPMT.BlendPosition = 0.5!
        Me.pnlPMT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPMT.BorderWidth = 1.0!
        Me.pnlPMT.Curvature = 5
        Me.pnlPMT.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPMT.GradientMode = MyControls.LinearGradientMode.Horizontal
        Me.pnlPMT.Location = New System.Drawing.Point(8, 104)
        Me.pnlPMT.Name = "pnlPMT"
        Me.pnlPMT.PreventMouseWheelScroll = False
        Me.pnlPMT.Size = New System.Drawing.Size(11, 11)
        Me.pnlPMT.TabIndex = 321
        Me.pnlPMT.Text = "SFN"
        Me.pnlPMT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlPMT.TextMarginHorizontal = 1
        Me.pnlPMT.TextMarginVertical = -1
        '
        'StateLabel2
        '
        Me.StateLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel2.BlendFactor = 1.0!
        Me.StateLabel2.BlendPosition = 0.5!
        Me.StateLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel2.BorderWidth = 1.0!
        Me.StateLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel2.Location = New System.Drawing.Point(79, 162)
        Me.StateLabel2.Name = "StateLabel2"
        Me.StateLabel2.PreventMouseWheelScroll = False
        Me.StateLabel2.ShowAsNormalLabel = False
        Me.StateLabel2.Size = New System.Drawing.Size(36, 14)
        Me.StateLabel2.TabIndex = 320
        Me.StateLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel2.TextMarginHorizontal = 0
        Me.StateLabel2.TextMarginVertical = 0
        Me.StateLabel2.VarName = "PCR Pid"
        '
        'pnlPAT
        '
        Me.pnlPAT.BackColor = System.Drawing.Color.Yellow
        Me.pnlPAT.BackColor2 = System.Drawing.Color.YellowGreen
        Me.pnlPAT.BlendFactor = 1.0!
        Me.pnlPAT.BlendPosition = 0.5!
        Me.pnlPAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPAT.BorderWidth = 1.0!
        Me.pnlPAT.Curvature = 5
        Me.pnlPAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPAT.GradientMode = MyControls.LinearGradientMode.Horizontal
        Me.pnlPAT.Location = New System.Drawing.Point(8, 67)
        Me.pnlPAT.Name = "pnlPAT"
        Me.pnlPAT.PreventMouseWheelScroll = False
        Me.pnlPAT.Size = New System.Drawing.Size(11, 11)
        Me.pnlPAT.TabIndex = 318
        Me.pnlPAT.Text = "SFN"
        Me.pnlPAT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlPAT.TextMarginHorizontal = 1
        Me.pnlPAT.TextMarginVertical = -1
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(21, 103)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(30, 13)
        Me.Label37.TabIndex = 319
        Me.Label37.Text = "PMT"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(21, 66)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 13)
        Me.Label14.TabIndex = 307
        Me.Label14.Text = "PAT"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(21, 120)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 13)
        Me.Label42.TabIndex = 330
        Me.Label42.Text = "BASE PID"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(121, 119)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(59, 13)
        Me.Label41.TabIndex = 327
        Me.Label41.Text = "BASE P.N."
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(21, 83)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(102, 13)
        Me.Label39.TabIndex = 328
        Me.Label39.Text = "Transport Stream ID"
        '
        '_ShapeControl43
        '
        Me._ShapeControl43.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl43.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl43.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl43.BorderWidth = 3
        Me._ShapeControl43.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl43.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl43.Location = New System.Drawing.Point(260, 555)
        Me._ShapeControl43.Name = "_ShapeControl43"
        Me._ShapeControl43.Shape = MyControls.ShapeControl.ShapeType.StraightLine
        Me._ShapeControl43.Size = New System.Drawing.Size(410, 1)
        Me._ShapeControl43.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl43.TabIndex = 455
        Me._ShapeControl43.UseGradient = False
        '
        'pnlGateway
        '
        Me.pnlGateway.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlGateway.BackColor = System.Drawing.Color.SandyBrown
        Me.pnlGateway.BlendFactor = 1.0!
        Me.pnlGateway.BlendPosition = 0.5!
        Me.pnlGateway.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlGateway.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGateway.BorderWidth = 1.5!
        Me.pnlGateway.Controls.Add(Me.pnlLitePlp6Vc)
        Me.pnlGateway.Controls.Add(Me.pnlLitePlp5Vc)
        Me.pnlGateway.Controls.Add(Me.pnlLitePlp4Vc)
        Me.pnlGateway.Controls.Add(Me.pnlLitePlp3Vc)
        Me.pnlGateway.Controls.Add(Me.pnlLitePlp2Vc)
        Me.pnlGateway.Controls.Add(Me.pnlLitePlp1Vc)
        Me.pnlGateway.Controls.Add(Me.MyShapeControl20)
        Me.pnlGateway.Controls.Add(Me.pnlLitePlp)
        Me.pnlGateway.Controls.Add(Me.MyShapeControl21)
        Me.pnlGateway.Controls.Add(Me.pnlBasePlp6Vc)
        Me.pnlGateway.Controls.Add(Me.MyShapeControl22)
        Me.pnlGateway.Controls.Add(Me.pnlBasePlp5Vc)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()

    End Sub

End Class
