Imports EGIS.ShapeFileLib
Imports System.Threading
Imports EMP.Ftp
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Net.Sockets
Imports Renci.SshNet
Imports System.Security.Cryptography
Imports System.ServiceProcess
Imports System.Deployment.Application

Partial Public Class SfpPanel
    Inherits GraphicPanel

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SfpPanel))
        Me.pnlLaser4 = New MyControls.MyPanel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.pnlTxGbE4 = New MyControls.MyPanel
        Me.pnlRxGbE4 = New MyControls.MyPanel
        Me.pnlTxGbE2 = New MyControls.MyPanel
        Me.pnlTxGbE3 = New MyControls.MyPanel
        Me.pnlRxGbE2 = New MyControls.MyPanel
        Me.pnlRxGbE3 = New MyControls.MyPanel
        Me.pnlLaser3 = New MyControls.MyPanel
        Me.TransparentPictureBox3 = New System.Windows.Forms.PictureBox
        Me.pnlLaser2 = New MyControls.MyPanel
        Me.TransparentPictureBox2 = New System.Windows.Forms.PictureBox
        Me.pnlLaser1 = New MyControls.MyPanel
        Me.TransparentPictureBox1 = New System.Windows.Forms.PictureBox
        Me.MyShapeControl16 = New MyShapeControl
        Me.MyShapeControl15 = New MyShapeControl
        Me.MyShapeControl14 = New MyShapeControl
        Me.MyShapeControl13 = New MyShapeControl
        Me.Label12 = New System.Windows.Forms.Label
        Me.MyShapeControl11 = New MyShapeControl
        Me.MyShapeControl12 = New MyShapeControl
        Me.sbtPCL = New SetButton
        Me.MyShapeControl9 = New MyShapeControl
        Me.MyShapeControl10 = New MyShapeControl
        Me.pnlPCL = New BkgPanel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.StateLabel5 = New StateLabel
        Me.StateLabel4 = New StateLabel
        Me.Label9 = New System.Windows.Forms.Label
        Me.StateLabel2 = New StateLabel
        Me.Label10 = New System.Windows.Forms.Label
        Me.MyShapeControl7 = New MyShapeControl
        Me.sbtDma = New SetButton
        Me.MyShapeControl8 = New MyShapeControl
        Me.lblDMA = New System.Windows.Forms.Label
        Me.MyShapeControl4 = New MyShapeControl
        Me.MyShapeControl5 = New MyShapeControl
        Me.MyShapeControl6 = New MyShapeControl
        Me.MyShapeControl3 = New MyShapeControl
        Me.MyShapeControl2 = New MyShapeControl
        Me.MyShapeControl1 = New MyShapeControl
        Me.pnlDMA = New BkgPanel
        Me.pnlDmaInVC = New MyControls.MyPanel
        Me.Label11 = New System.Windows.Forms.Label
        Me.StateLabel8 = New StateLabel
        Me.Label15 = New System.Windows.Forms.Label
        Me.pnlEthStatistics = New MyControls.MyPanel
        Me.MyPanel3 = New MyControls.MyPanel
        Me.sbtEth = New SetButton
        Me.sbtMPA = New SetButton
        Me.sbtAsiSwitch = New SetButton
        Me.pnlTxGbE1 = New MyControls.MyPanel
        Me.pnlRxGbE1 = New MyControls.MyPanel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me._ShapeControl42 = New MyShapeControl
        Me._ShapeControl41 = New MyShapeControl
        Me.MyPanel18 = New BkgPanel
        Me.pnlGPS = New BkgPanel
        Me.sbtGPS = New SetButton
        Me.StateLabel24 = New StateLabel
        Me.Label33 = New System.Windows.Forms.Label
        Me.StateLabel25 = New StateLabel
        Me.Label34 = New System.Windows.Forms.Label
        Me.StateLabel26 = New StateLabel
        Me.Label35 = New System.Windows.Forms.Label
        Me._ShapeControl21 = New MyShapeControl
        Me._ShapeControl20 = New MyShapeControl
        Me._ShapeControl19 = New MyShapeControl
        Me._ShapeControl16 = New MyShapeControl
        Me._ShapeControl39 = New MyShapeControl
        Me._ShapeControl40 = New MyShapeControl
        Me._ShapeControl50 = New MyShapeControl
        Me._ShapeControl51 = New MyShapeControl
        Me._ShapeControl52 = New MyShapeControl
        Me._ShapeControl97 = New MyShapeControl
        Me._ShapeControl15 = New MyShapeControl
        Me._ShapeControl31 = New MyShapeControl
        Me._ShapeControl32 = New MyShapeControl
        Me._ShapeControl33 = New MyShapeControl
        Me._ShapeControl34 = New MyShapeControl
        Me._ShapeControl35 = New MyShapeControl
        Me._ShapeControl38 = New MyShapeControl
        Me._ShapeControl37 = New MyShapeControl
        Me._ShapeControl36 = New MyShapeControl
        Me.pnlASW = New BkgPanel
        Me.lblLatencyIn3 = New StateLabel
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblLatencyIn2 = New StateLabel
        Me.lblAswIn3State = New StateLabel
        Me.lblLatencyIn1 = New StateLabel
        Me.lblLatency = New System.Windows.Forms.Label
        Me.lblAswIn1 = New System.Windows.Forms.Label
        Me.lblAswIn2State = New StateLabel
        Me.lblAswIn2 = New System.Windows.Forms.Label
        Me.lblAswIn1State = New StateLabel
        Me.lblAswIn3 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.pnlGbE = New MyControls.MyPanel
        Me.MyPanel4 = New MyControls.MyPanel
        Me.lblInt3StateTx = New StateLabel
        Me.lblInt3StateRx = New StateLabel
        Me._ShapeControl95 = New MyShapeControl
        Me.MyPanel1 = New BkgPanel
        Me.lblBoardTemp = New System.Windows.Forms.Label
        Me.lblRamDisk = New StateLabel
        Me.lblDSP = New StateLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblFPGA = New StateLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCPLD = New StateLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlRouter = New BkgPanel
        Me.PclInPort = New InputPort
        Me.DmaInPort = New InputPort
        Me.MpaIn1Port = New InputPort
        Me.MpaIn2Port = New InputPort
        Me.AswIn1Port = New InputPort
        Me.AswIn2Port = New InputPort
        Me.IntTx3Port = New InputPort
        Me.trPanel = New System.Windows.Forms.Label
        Me.MpaIn3Port = New InputPort
        Me.AswIn3Port = New InputPort
        Me.IntTx2Port = New InputPort
        Me.IntTx1Port = New InputPort
        Me.SfpTx4Port = New InputPort
        Me.SfpTx3Port = New InputPort
        Me.SfpTx2Port = New InputPort
        Me.SfpTx1Port = New InputPort
        Me.MpaIn4Port = New InputPort
        Me.MpaIn5Port = New InputPort
        Me.MpaIn6Port = New InputPort
        Me.lblInt2StateTx = New StateLabel
        Me.lblInt1StateTx = New StateLabel
        Me.lblSfpTx4State = New StateLabel
        Me.lblSfpTx3State = New StateLabel
        Me.lblSfpTx2State = New StateLabel
        Me.pnlMPA = New BkgPanel
        Me.StateLabel1 = New StateLabel
        Me.lblMpaState = New StateLabel
        Me.pnlMpaIn1VC = New MyControls.MyPanel
        Me.pnlMpaIn2VC = New MyControls.MyPanel
        Me.pnlMpaIn3VC = New MyControls.MyPanel
        Me.pnlMpaIn4VC = New MyControls.MyPanel
        Me.pnlMpaIn5VC = New MyControls.MyPanel
        Me.pnlMpaIn6VC = New MyControls.MyPanel
        Me.lblMpaIn6 = New System.Windows.Forms.Label
        Me.lblMpaIn5 = New System.Windows.Forms.Label
        Me.lblMpaIn4 = New System.Windows.Forms.Label
        Me.lblMpaIn3 = New System.Windows.Forms.Label
        Me.lblMpaIn2 = New System.Windows.Forms.Label
        Me.lblMpaIn1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblSfpTx1State = New StateLabel
        Me.lblInt2StateRx = New StateLabel
        Me.lblInt1StateRx = New StateLabel
        Me.lblSfpRx4State = New StateLabel
        Me.lblSfpRx3State = New StateLabel
        Me.lblSfpRx2State = New StateLabel
        Me.lblSfpRx1State = New StateLabel
        Me.MyPanel16 = New BkgPanel
        Me._ShapeControl96 = New MyShapeControl
        Me._ShapeControl94 = New MyShapeControl
        Me._ShapeControl93 = New MyShapeControl
        Me._ShapeControl47 = New MyShapeControl
        Me._ShapeControl48 = New MyShapeControl
        Me._ShapeControl49 = New MyShapeControl
        Me._ShapeControl54 = New MyShapeControl
        Me._ShapeControl53 = New MyShapeControl
        Me._ShapeControl55 = New MyShapeControl
        Me._ShapeControl56 = New MyShapeControl
        Me._ShapeControl58 = New MyShapeControl
        Me._ShapeControl57 = New MyShapeControl
        Me._ShapeControl59 = New MyShapeControl
        Me._ShapeControl60 = New MyShapeControl
        Me.Label7 = New System.Windows.Forms.Label
        Me.SfpRx1Interface = New InputPortInterface
        Me.SfpRx2Interface = New InputPortInterface
        Me.SfpRx3Interface = New InputPortInterface
        Me.SfpRx4Interface = New InputPortInterface
        Me.IntRx1Interface = New InputPortInterface
        Me.IntRx2Interface = New InputPortInterface
        Me.IntRx3Interface = New InputPortInterface
        Me.SfpTx1Interface = New OutputPortInterface
        Me.SfpTx2Interface = New OutputPortInterface
        Me.SfpTx3Interface = New OutputPortInterface
        Me.SfpTx4Interface = New OutputPortInterface
        Me.IntTx1Interface = New OutputPortInterface
        Me.IntTx2Interface = New OutputPortInterface
        Me.IntTx3Interface = New OutputPortInterface
        Me.StateLabel3 = New StateLabel
        Me.tmrPaintConnections = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.SfpRx1Port = New OutputPort
        Me.SfpRx2Port = New OutputPort
        Me.SfpRx3Port = New OutputPort
        Me.SfpRx4Port = New OutputPort
        Me.IntRx1Port = New OutputPort
        Me.IntRx2Port = New OutputPort
        Me.AswOutPort = New OutputPort
        Me.MpaOutPort = New OutputPort
        Me.IntTx2InPort = New OutputPort
        Me.IntRx3Port = New OutputPort
        Me.DmaOutPort = New OutputPort
        Me.PclOutPort = New OutputPort
        Me.pnlLaser4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLaser3.SuspendLayout()
        CType(Me.TransparentPictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLaser2.SuspendLayout()
        CType(Me.TransparentPictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLaser1.SuspendLayout()
        CType(Me.TransparentPictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPCL.SuspendLayout()
        Me.pnlDMA.SuspendLayout()
        Me.pnlEthStatistics.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
        Me.pnlGPS.SuspendLayout()
        Me.pnlASW.SuspendLayout()
        Me.pnlGbE.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.pnlRouter.SuspendLayout()
        Me.pnlMPA.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLaser4
        '
        Me.pnlLaser4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlLaser4.BackColor = System.Drawing.Color.GreenYellow
        Me.pnlLaser4.BlendFactor = 1.0!
        Me.pnlLaser4.BlendPosition = 0.5!
        Me.pnlLaser4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLaser4.BorderWidth = 1.0!
        Me.pnlLaser4.Controls.Add(Me.PictureBox2)
        Me.pnlLaser4.Curvature = 3
        Me.pnlLaser4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLaser4.ForeColor = System.Drawing.Color.Indigo
        Me.pnlLaser4.Location = New System.Drawing.Point(677, 103)
        Me.pnlLaser4.Name = "pnlLaser4"
        Me.pnlLaser4.PreventMouseWheelScroll = False
        Me.pnlLaser4.Size = New System.Drawing.Size(24, 13)
        Me.pnlLaser4.TabIndex = 440
        Me.pnlLaser4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlLaser4.TextMarginHorizontal = 1
        Me.pnlLaser4.TextMarginVertical = -1
        Me.pnlLaser4.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.laser
        Me.PictureBox2.Location = New System.Drawing.Point(5, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(15, 9)
        Me.PictureBox2.TabIndex = 438
        Me.PictureBox2.TabStop = False
        '
        'pnlTxGbE4
        '
        Me.pnlTxGbE4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlTxGbE4.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlTxGbE4.BlendFactor = 1.0!
        Me.pnlTxGbE4.BlendPosition = 0.5!
        Me.pnlTxGbE4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTxGbE4.BorderWidth = 1.0!
        Me.pnlTxGbE4.Curvature = 3
        Me.pnlTxGbE4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTxGbE4.ForeColor = System.Drawing.Color.Khaki
        Me.pnlTxGbE4.Location = New System.Drawing.Point(574, 103)
        Me.pnlTxGbE4.Name = "pnlTxGbE4"
        Me.pnlTxGbE4.PreventMouseWheelScroll = False
        Me.pnlTxGbE4.Size = New System.Drawing.Size(26, 13)
        Me.pnlTxGbE4.TabIndex = 420
        Me.pnlTxGbE4.Text = "GbE"
        Me.pnlTxGbE4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlTxGbE4.TextMarginHorizontal = 1
        Me.pnlTxGbE4.TextMarginVertical = -1
        Me.pnlTxGbE4.Visible = False
        '
        'pnlRxGbE4
        '
        Me.pnlRxGbE4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlRxGbE4.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlRxGbE4.BlendFactor = 1.0!
        Me.pnlRxGbE4.BlendPosition = 0.5!
        Me.pnlRxGbE4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRxGbE4.BorderWidth = 1.0!
        Me.pnlRxGbE4.Curvature = 3
        Me.pnlRxGbE4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRxGbE4.ForeColor = System.Drawing.Color.Khaki
        Me.pnlRxGbE4.Location = New System.Drawing.Point(110, 103)
        Me.pnlRxGbE4.Name = "pnlRxGbE4"
        Me.pnlRxGbE4.PreventMouseWheelScroll = False
        Me.pnlRxGbE4.Size = New System.Drawing.Size(26, 13)
        Me.pnlRxGbE4.TabIndex = 417
        Me.pnlRxGbE4.Text = "GbE"
        Me.pnlRxGbE4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlRxGbE4.TextMarginHorizontal = 1
        Me.pnlRxGbE4.TextMarginVertical = -1
        Me.pnlRxGbE4.Visible = False
        '
        'pnlTxGbE2
        '
        Me.pnlTxGbE2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlTxGbE2.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlTxGbE2.BlendFactor = 1.0!
        Me.pnlTxGbE2.BlendPosition = 0.5!
        Me.pnlTxGbE2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTxGbE2.BorderWidth = 1.0!
        Me.pnlTxGbE2.Curvature = 3
        Me.pnlTxGbE2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTxGbE2.ForeColor = System.Drawing.Color.Khaki
        Me.pnlTxGbE2.Location = New System.Drawing.Point(574, 65)
        Me.pnlTxGbE2.Name = "pnlTxGbE2"
        Me.pnlTxGbE2.PreventMouseWheelScroll = False
        Me.pnlTxGbE2.Size = New System.Drawing.Size(26, 13)
        Me.pnlTxGbE2.TabIndex = 418
        Me.pnlTxGbE2.Text = "GbE"
        Me.pnlTxGbE2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlTxGbE2.TextMarginHorizontal = 1
        Me.pnlTxGbE2.TextMarginVertical = -1
        Me.pnlTxGbE2.Visible = False
        '
        'pnlTxGbE3
        '
        Me.pnlTxGbE3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlTxGbE3.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlTxGbE3.BlendFactor = 1.0!
        Me.pnlTxGbE3.BlendPosition = 0.5!
        Me.pnlTxGbE3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTxGbE3.BorderWidth = 1.0!
        Me.pnlTxGbE3.Curvature = 3
        Me.pnlTxGbE3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTxGbE3.ForeColor = System.Drawing.Color.Khaki
        Me.pnlTxGbE3.Location = New System.Drawing.Point(574, 84)
        Me.pnlTxGbE3.Name = "pnlTxGbE3"
        Me.pnlTxGbE3.PreventMouseWheelScroll = False
        Me.pnlTxGbE3.Size = New System.Drawing.Size(26, 13)
        Me.pnlTxGbE3.TabIndex = 419
        Me.pnlTxGbE3.Text = "GbE"
        Me.pnlTxGbE3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlTxGbE3.TextMarginHorizontal = 1
        Me.pnlTxGbE3.TextMarginVertical = -1
        Me.pnlTxGbE3.Visible = False
        '
        'pnlRxGbE2
        '
        Me.pnlRxGbE2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlRxGbE2.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlRxGbE2.BlendFactor = 1.0!
        Me.pnlRxGbE2.BlendPosition = 0.5!
        Me.pnlRxGbE2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRxGbE2.BorderWidth = 1.0!
        Me.pnlRxGbE2.Curvature = 3
        Me.pnlRxGbE2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRxGbE2.ForeColor = System.Drawing.Color.Khaki
        Me.pnlRxGbE2.Location = New System.Drawing.Point(110, 65)
        Me.pnlRxGbE2.Name = "pnlRxGbE2"
        Me.pnlRxGbE2.PreventMouseWheelScroll = False
        Me.pnlRxGbE2.Size = New System.Drawing.Size(26, 13)
        Me.pnlRxGbE2.TabIndex = 415
        Me.pnlRxGbE2.Text = "GbE"
        Me.pnlRxGbE2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlRxGbE2.TextMarginHorizontal = 1
        Me.pnlRxGbE2.TextMarginVertical = -1
        Me.pnlRxGbE2.Visible = False
        '
        'pnlRxGbE3
        '
        Me.pnlRxGbE3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlRxGbE3.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlRxGbE3.BlendFactor = 1.0!
        Me.pnlRxGbE3.BlendPosition = 0.5!
        Me.pnlRxGbE3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRxGbE3.BorderWidth = 1.0!
        Me.pnlRxGbE3.Curvature = 3
        Me.pnlRxGbE3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRxGbE3.ForeColor = System.Drawing.Color.Khaki
        Me.pnlRxGbE3.Location = New System.Drawing.Point(110, 84)
        Me.pnlRxGbE3.Name = "pnlRxGbE3"
        Me.pnlRxGbE3.PreventMouseWheelScroll = False
        Me.pnlRxGbE3.Size = New System.Drawing.Size(26, 13)
        Me.pnlRxGbE3.TabIndex = 416
        Me.pnlRxGbE3.Text = "GbE"
        Me.pnlRxGbE3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlRxGbE3.TextMarginHorizontal = 1
        Me.pnlRxGbE3.TextMarginVertical = -1
        Me.pnlRxGbE3.Visible = False
        '
        'pnlLaser3
        '
        Me.pnlLaser3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlLaser3.BackColor = System.Drawing.Color.GreenYellow
        Me.pnlLaser3.BlendFactor = 1.0!
        Me.pnlLaser3.BlendPosition = 0.5!
        Me.pnlLaser3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLaser3.BorderWidth = 1.0!
        Me.pnlLaser3.Controls.Add(Me.TransparentPictureBox3)
        Me.pnlLaser3.Curvature = 3
        Me.pnlLaser3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLaser3.ForeColor = System.Drawing.Color.Indigo
        Me.pnlLaser3.Location = New System.Drawing.Point(677, 84)
        Me.pnlLaser3.Name = "pnlLaser3"
        Me.pnlLaser3.PreventMouseWheelScroll = False
        Me.pnlLaser3.Size = New System.Drawing.Size(24, 13)
        Me.pnlLaser3.TabIndex = 439
        Me.pnlLaser3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlLaser3.TextMarginHorizontal = 1
        Me.pnlLaser3.TextMarginVertical = -1
        Me.pnlLaser3.Visible = False
        '
        'TransparentPictureBox3
        '
        Me.TransparentPictureBox3.Image = My.Resources.Resources.laser
        Me.TransparentPictureBox3.Location = New System.Drawing.Point(5, 2)
        Me.TransparentPictureBox3.Name = "TransparentPictureBox3"
        Me.TransparentPictureBox3.Size = New System.Drawing.Size(15, 9)
        Me.TransparentPictureBox3.TabIndex = 438
        Me.TransparentPictureBox3.TabStop = False
        '
        'pnlLaser2
        '
        Me.pnlLaser2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlLaser2.BackColor = System.Drawing.Color.GreenYellow
        Me.pnlLaser2.BlendFactor = 1.0!
        Me.pnlLaser2.BlendPosition = 0.5!
        Me.pnlLaser2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLaser2.BorderWidth = 1.0!
        Me.pnlLaser2.Controls.Add(Me.TransparentPictureBox2)
        Me.pnlLaser2.Curvature = 3
        Me.pnlLaser2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLaser2.ForeColor = System.Drawing.Color.Indigo
        Me.pnlLaser2.Location = New System.Drawing.Point(677, 65)
        Me.pnlLaser2.Name = "pnlLaser2"
        Me.pnlLaser2.PreventMouseWheelScroll = False
        Me.pnlLaser2.Size = New System.Drawing.Size(24, 13)
        Me.pnlLaser2.TabIndex = 438
        Me.pnlLaser2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlLaser2.TextMarginHorizontal = 1
        Me.pnlLaser2.TextMarginVertical = -1
        Me.pnlLaser2.Visible = False
        '
        'TransparentPictureBox2
        '
        Me.TransparentPictureBox2.Image = My.Resources.Resources.laser
        Me.TransparentPictureBox2.Location = New System.Drawing.Point(5, 2)
        Me.TransparentPictureBox2.Name = "TransparentPictureBox2"
        Me.TransparentPictureBox2.Size = New System.Drawing.Size(15, 9)
        Me.TransparentPictureBox2.TabIndex = 438
        Me.TransparentPictureBox2.TabStop = False
        '
        'pnlLaser1
        '
        Me.pnlLaser1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlLaser1.BackColor = System.Drawing.Color.GreenYellow
        Me.pnlLaser1.BlendFactor = 1.0!
        Me.pnlLaser1.BlendPosition = 0.5!
        Me.pnlLaser1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLaser1.BorderWidth = 1.0!
        Me.pnlLaser1.Controls.Add(Me.TransparentPictureBox1)
        Me.pnlLaser1.Curvature = 3
        Me.pnlLaser1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLaser1.ForeColor = System.Drawing.Color.Indigo
        Me.pnlLaser1.Location = New System.Drawing.Point(677, 46)
        Me.pnlLaser1.Name = "pnlLaser1"
        Me.pnlLaser1.PreventMouseWheelScroll = False
        Me.pnlLaser1.Size = New System.Drawing.Size(24, 13)
        Me.pnlLaser1.TabIndex = 437
        Me.pnlLaser1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlLaser1.TextMarginHorizontal = 1
        Me.pnlLaser1.TextMarginVertical = -1
        Me.pnlLaser1.Visible = False
        '
        'TransparentPictureBox1
        '
        Me.TransparentPictureBox1.Image = My.Resources.Resources.laser
        Me.TransparentPictureBox1.Location = New System.Drawing.Point(5, 2)
        Me.TransparentPictureBox1.Name = "TransparentPictureBox1"
        Me.TransparentPictureBox1.Size = New System.Drawing.Size(15, 9)
        Me.TransparentPictureBox1.TabIndex = 438
        Me.TransparentPictureBox1.TabStop = False
        '
        'MyShapeControl16
        '
        Me.MyShapeControl16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl16.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl16.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl16.BorderWidth = 3
        Me.MyShapeControl16.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl16.Location = New System.Drawing.Point(756, 523)
        Me.MyShapeControl16.Name = "MyShapeControl16"
        Me.MyShapeControl16.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl16.Size = New System.Drawing.Size(1, 52)
        Me.MyShapeControl16.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl16.TabIndex = 436
        Me.MyShapeControl16.UseGradient = False
        '
        'MyShapeControl15
        '
        Me.MyShapeControl15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl15.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl15.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl15.BorderWidth = 3
        Me.MyShapeControl15.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl15.Location = New System.Drawing.Point(741, 523)
        Me.MyShapeControl15.Name = "MyShapeControl15"
        Me.MyShapeControl15.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl15.Size = New System.Drawing.Size(16, 1)
        Me.MyShapeControl15.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl15.TabIndex = 435
        Me.MyShapeControl15.UseGradient = False
        '
        'MyShapeControl14
        '
        Me.MyShapeControl14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl14.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl14.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl14.BorderWidth = 3
        Me.MyShapeControl14.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl14.Location = New System.Drawing.Point(318, 501)
        Me.MyShapeControl14.Name = "MyShapeControl14"
        Me.MyShapeControl14.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl14.Size = New System.Drawing.Size(1, 75)
        Me.MyShapeControl14.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl14.TabIndex = 434
        Me.MyShapeControl14.UseGradient = False
        '
        'MyShapeControl13
        '
        Me.MyShapeControl13.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl13.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl13.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl13.BorderWidth = 3
        Me.MyShapeControl13.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl13.Location = New System.Drawing.Point(319, 575)
        Me.MyShapeControl13.Name = "MyShapeControl13"
        Me.MyShapeControl13.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl13.Size = New System.Drawing.Size(438, 1)
        Me.MyShapeControl13.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl13.TabIndex = 433
        Me.MyShapeControl13.UseGradient = False
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(315, 488)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 13)
        Me.Label12.TabIndex = 432
        Me.Label12.Text = "PCL"
        '
        'MyShapeControl11
        '
        Me.MyShapeControl11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl11.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl11.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl11.BorderWidth = 4
        Me.MyShapeControl11.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl11.Location = New System.Drawing.Point(346, 497)
        Me.MyShapeControl11.Name = "MyShapeControl11"
        Me.MyShapeControl11.Shape = MyControls.ShapeControl.ShapeType.Triangle_Right
        Me.MyShapeControl11.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl11.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl11.TabIndex = 430
        Me.MyShapeControl11.UseGradient = False
        '
        'MyShapeControl12
        '
        Me.MyShapeControl12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl12.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl12.BorderWidth = 3
        Me.MyShapeControl12.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl12.Location = New System.Drawing.Point(318, 501)
        Me.MyShapeControl12.Name = "MyShapeControl12"
        Me.MyShapeControl12.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl12.Size = New System.Drawing.Size(28, 1)
        Me.MyShapeControl12.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl12.TabIndex = 431
        Me.MyShapeControl12.UseGradient = False
        '
        'sbtPCL
        '
        Me.sbtPCL.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sbtPCL.Image = CType(resources.GetObject("sbtPCL.Image"), System.Drawing.Image)
        Me.sbtPCL.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtPCL.Location = New System.Drawing.Point(558, 488)
        Me.sbtPCL.Name = "sbtPCL"
        Me.sbtPCL.Size = New System.Drawing.Size(18, 15)
        Me.sbtPCL.TabIndex = 309
        Me.sbtPCL.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtPCL.TextMarginHorizontal = 0
        Me.sbtPCL.TextMarginVertical = 0
        '
        'MyShapeControl9
        '
        Me.MyShapeControl9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl9.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl9.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl9.BorderWidth = 4
        Me.MyShapeControl9.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl9.Location = New System.Drawing.Point(545, 519)
        Me.MyShapeControl9.Name = "MyShapeControl9"
        Me.MyShapeControl9.Shape = MyControls.ShapeControl.ShapeType.Triangle_Right
        Me.MyShapeControl9.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl9.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl9.TabIndex = 429
        Me.MyShapeControl9.UseGradient = False
        '
        'MyShapeControl10
        '
        Me.MyShapeControl10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl10.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl10.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl10.BorderWidth = 3
        Me.MyShapeControl10.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl10.Location = New System.Drawing.Point(535, 523)
        Me.MyShapeControl10.Name = "MyShapeControl10"
        Me.MyShapeControl10.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl10.Size = New System.Drawing.Size(10, 1)
        Me.MyShapeControl10.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl10.TabIndex = 428
        Me.MyShapeControl10.UseGradient = False
        '
        'pnlPCL
        '
        Me.pnlPCL.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlPCL.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlPCL.BlendFactor = 1.0!
        Me.pnlPCL.BlendPosition = 0.5!
        Me.pnlPCL.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlPCL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPCL.BorderWidth = 1.5!
        Me.pnlPCL.Controls.Add(Me.Label13)
        Me.pnlPCL.Controls.Add(Me.Label16)
        Me.pnlPCL.Controls.Add(Me.Label17)
        Me.pnlPCL.Controls.Add(Me.StateLabel5)
        Me.pnlPCL.Controls.Add(Me.StateLabel4)
        Me.pnlPCL.Controls.Add(Me.Label9)
        Me.pnlPCL.Controls.Add(Me.StateLabel2)
        Me.pnlPCL.Controls.Add(Me.Label10)
        Me.pnlPCL.Curvature = 4
        Me.pnlPCL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPCL.Location = New System.Drawing.Point(553, 483)
        Me.pnlPCL.Name = "pnlPCL"
        Me.pnlPCL.PreventMouseWheelScroll = False
        Me.pnlPCL.Size = New System.Drawing.Size(188, 81)
        Me.pnlPCL.TabIndex = 427
        Me.pnlPCL.Text = "PCL"
        Me.pnlPCL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlPCL.TextMarginHorizontal = 0
        Me.pnlPCL.TextMarginVertical = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(44, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 13)
        Me.Label13.TabIndex = 309
        Me.Label13.Text = "1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(44, 42)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 308
        Me.Label16.Text = "2"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(44, 59)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 307
        Me.Label17.Text = "3"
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
        Me.StateLabel5.Location = New System.Drawing.Point(59, 24)
        Me.StateLabel5.Name = "StateLabel5"
        Me.StateLabel5.PreventMouseWheelScroll = False
        Me.StateLabel5.ShowAsNormalLabel = False
        Me.StateLabel5.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel5.TabIndex = 306
        Me.StateLabel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel5.TextMarginHorizontal = 0
        Me.StateLabel5.TextMarginVertical = 0
        Me.StateLabel5.VarName = "PCL State 1"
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
        Me.StateLabel4.Location = New System.Drawing.Point(59, 42)
        Me.StateLabel4.Name = "StateLabel4"
        Me.StateLabel4.PreventMouseWheelScroll = False
        Me.StateLabel4.ShowAsNormalLabel = False
        Me.StateLabel4.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel4.TabIndex = 305
        Me.StateLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel4.TextMarginHorizontal = 0
        Me.StateLabel4.TextMarginVertical = 0
        Me.StateLabel4.VarName = "PCL State 2"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 13)
        Me.Label9.TabIndex = 148
        Me.Label9.Text = "In"
        '
        'StateLabel2
        '
        Me.StateLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel2.BlendFactor = 1.0!
        Me.StateLabel2.BlendPosition = 0.5!
        Me.StateLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel2.BorderWidth = 1.0!
        Me.StateLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel2.Location = New System.Drawing.Point(59, 59)
        Me.StateLabel2.Name = "StateLabel2"
        Me.StateLabel2.PreventMouseWheelScroll = False
        Me.StateLabel2.ShowAsNormalLabel = False
        Me.StateLabel2.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel2.TabIndex = 304
        Me.StateLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel2.TextMarginHorizontal = 0
        Me.StateLabel2.TextMarginVertical = 0
        Me.StateLabel2.VarName = "PCL State 3"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(162, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Out"
        '
        'MyShapeControl7
        '
        Me.MyShapeControl7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl7.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl7.BorderWidth = 4
        Me.MyShapeControl7.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl7.Location = New System.Drawing.Point(545, 458)
        Me.MyShapeControl7.Name = "MyShapeControl7"
        Me.MyShapeControl7.Shape = MyControls.ShapeControl.ShapeType.Triangle_Right
        Me.MyShapeControl7.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl7.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl7.TabIndex = 426
        Me.MyShapeControl7.UseGradient = False
        '
        'sbtDma
        '
        Me.sbtDma.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sbtDma.Image = CType(resources.GetObject("sbtDma.Image"), System.Drawing.Image)
        Me.sbtDma.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtDma.Location = New System.Drawing.Point(558, 434)
        Me.sbtDma.Name = "sbtDma"
        Me.sbtDma.Size = New System.Drawing.Size(18, 15)
        Me.sbtDma.TabIndex = 308
        Me.sbtDma.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtDma.TextMarginHorizontal = 0
        Me.sbtDma.TextMarginVertical = 0
        '
        'MyShapeControl8
        '
        Me.MyShapeControl8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl8.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl8.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl8.BorderWidth = 3
        Me.MyShapeControl8.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl8.Location = New System.Drawing.Point(535, 462)
        Me.MyShapeControl8.Name = "MyShapeControl8"
        Me.MyShapeControl8.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl8.Size = New System.Drawing.Size(10, 1)
        Me.MyShapeControl8.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl8.TabIndex = 425
        Me.MyShapeControl8.UseGradient = False
        '
        'lblDMA
        '
        Me.lblDMA.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblDMA.AutoSize = True
        Me.lblDMA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDMA.Location = New System.Drawing.Point(315, 449)
        Me.lblDMA.Name = "lblDMA"
        Me.lblDMA.Size = New System.Drawing.Size(31, 13)
        Me.lblDMA.TabIndex = 424
        Me.lblDMA.Text = "DMA"
        '
        'MyShapeControl4
        '
        Me.MyShapeControl4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl4.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl4.BorderWidth = 4
        Me.MyShapeControl4.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl4.Location = New System.Drawing.Point(346, 458)
        Me.MyShapeControl4.Name = "MyShapeControl4"
        Me.MyShapeControl4.Shape = MyControls.ShapeControl.ShapeType.Triangle_Right
        Me.MyShapeControl4.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl4.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl4.TabIndex = 421
        Me.MyShapeControl4.UseGradient = False
        '
        'MyShapeControl5
        '
        Me.MyShapeControl5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl5.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl5.BorderWidth = 3
        Me.MyShapeControl5.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl5.Location = New System.Drawing.Point(306, 462)
        Me.MyShapeControl5.Name = "MyShapeControl5"
        Me.MyShapeControl5.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl5.Size = New System.Drawing.Size(40, 1)
        Me.MyShapeControl5.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl5.TabIndex = 422
        Me.MyShapeControl5.UseGradient = False
        '
        'MyShapeControl6
        '
        Me.MyShapeControl6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl6.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl6.BorderWidth = 3
        Me.MyShapeControl6.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl6.Location = New System.Drawing.Point(306, 462)
        Me.MyShapeControl6.Name = "MyShapeControl6"
        Me.MyShapeControl6.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl6.Size = New System.Drawing.Size(1, 125)
        Me.MyShapeControl6.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl6.TabIndex = 423
        Me.MyShapeControl6.UseGradient = False
        '
        'MyShapeControl3
        '
        Me.MyShapeControl3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl3.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl3.BorderWidth = 3
        Me.MyShapeControl3.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl3.Location = New System.Drawing.Point(306, 587)
        Me.MyShapeControl3.Name = "MyShapeControl3"
        Me.MyShapeControl3.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl3.Size = New System.Drawing.Size(463, 1)
        Me.MyShapeControl3.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl3.TabIndex = 420
        Me.MyShapeControl3.UseGradient = False
        '
        'MyShapeControl2
        '
        Me.MyShapeControl2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl2.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl2.BorderWidth = 3
        Me.MyShapeControl2.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl2.Location = New System.Drawing.Point(741, 461)
        Me.MyShapeControl2.Name = "MyShapeControl2"
        Me.MyShapeControl2.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl2.Size = New System.Drawing.Size(28, 1)
        Me.MyShapeControl2.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl2.TabIndex = 419
        Me.MyShapeControl2.UseGradient = False
        '
        'MyShapeControl1
        '
        Me.MyShapeControl1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl1.BorderWidth = 3
        Me.MyShapeControl1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl1.Location = New System.Drawing.Point(769, 461)
        Me.MyShapeControl1.Name = "MyShapeControl1"
        Me.MyShapeControl1.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl1.Size = New System.Drawing.Size(1, 127)
        Me.MyShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl1.TabIndex = 418
        Me.MyShapeControl1.UseGradient = False
        '
        'pnlDMA
        '
        Me.pnlDMA.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlDMA.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlDMA.BlendFactor = 1.0!
        Me.pnlDMA.BlendPosition = 0.5!
        Me.pnlDMA.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlDMA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDMA.BorderWidth = 1.5!
        Me.pnlDMA.Controls.Add(Me.pnlDmaInVC)
        Me.pnlDMA.Controls.Add(Me.Label11)
        Me.pnlDMA.Controls.Add(Me.StateLabel8)
        Me.pnlDMA.Controls.Add(Me.Label15)
        Me.pnlDMA.Curvature = 4
        Me.pnlDMA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDMA.Location = New System.Drawing.Point(553, 429)
        Me.pnlDMA.Name = "pnlDMA"
        Me.pnlDMA.PreventMouseWheelScroll = False
        Me.pnlDMA.Size = New System.Drawing.Size(188, 48)
        Me.pnlDMA.TabIndex = 417
        Me.pnlDMA.Text = "DMA"
        Me.pnlDMA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlDMA.TextMarginHorizontal = 0
        Me.pnlDMA.TextMarginVertical = 6
        '
        'pnlDmaInVC
        '
        Me.pnlDmaInVC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlDmaInVC.BackColor = System.Drawing.Color.Khaki
        Me.pnlDmaInVC.BlendFactor = 1.0!
        Me.pnlDmaInVC.BlendPosition = 0.5!
        Me.pnlDmaInVC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDmaInVC.BorderWidth = 1.0!
        Me.pnlDmaInVC.Curvature = 4
        Me.pnlDmaInVC.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDmaInVC.Location = New System.Drawing.Point(27, 27)
        Me.pnlDmaInVC.Name = "pnlDmaInVC"
        Me.pnlDmaInVC.PreventMouseWheelScroll = False
        Me.pnlDmaInVC.Size = New System.Drawing.Size(26, 13)
        Me.pnlDmaInVC.TabIndex = 309
        Me.pnlDmaInVC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlDmaInVC.TextMarginHorizontal = 0
        Me.pnlDmaInVC.TextMarginVertical = -1
        Me.pnlDmaInVC.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

#End Region

End Class
