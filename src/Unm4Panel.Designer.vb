Partial Class Unm4Panel
    Inherits MiveTro.GraphicPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Unm4Panel))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.shpAsiIp1 = New MiveTro.MyShapeControl()
        Me.AsiPort11Tx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort11Rx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort5Tx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort3Rx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort5Rx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort4Tx = New MiveTro.Unm4PanelAsiPort()
        Me.MyPanel3 = New MyControls.MyPanel()
        Me.sbtAsiIp = New MiveTro.SetButton()
        Me.AsiPort4Rx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort3Tx = New MiveTro.Unm4PanelAsiPort()
        Me.MyPanel6 = New MyControls.MyPanel()
        Me.btnResetStatistics = New System.Windows.Forms.Button()
        Me.sbtSTM1Statistics = New MiveTro.SetButton()
        Me.sbtModulator = New MiveTro.SetButton()
        Me.sbtSTM1 = New MiveTro.SetButton()
        Me.MyShapeControl12 = New MiveTro.MyShapeControl()
        Me.MyShapeControl11 = New MiveTro.MyShapeControl()
        Me.MyShapeControl10 = New MiveTro.MyShapeControl()
        Me.MyShapeControl8 = New MiveTro.MyShapeControl()
        Me.MyShapeControl9 = New MiveTro.MyShapeControl()
        Me._ShapeControl72 = New MiveTro.MyShapeControl()
        Me.Unm4PanelPort8 = New MiveTro.Unm4PanelIpPort()
        Me.sbtDemodulatorD = New MiveTro.SetButton()
        Me.sbtDemodulatorM = New MiveTro.SetButton()
        Me.Unm4PanelPort7 = New MiveTro.Unm4PanelIpPort()
        Me.Unm4PanelPort6 = New MiveTro.Unm4PanelIpPort()
        Me.Unm4PanelPort2 = New MiveTro.Unm4PanelIpPort()
        Me.Unm4PanelPort1 = New MiveTro.Unm4PanelIpPort()
        Me.MyShapeControl7 = New MiveTro.MyShapeControl()
        Me.StateLabel8 = New MiveTro.StateLabel()
        Me.MyShapeControl20 = New MiveTro.MyShapeControl()
        Me.MyShapeControl23 = New MiveTro.MyShapeControl()
        Me.pnlDemodulatorD = New MyControls.MyPanel()
        Me.Unm4ConstControlD = New MiveTro.Unm4ConstControl()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.StateLabel1 = New MiveTro.StateLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.StateLabel2 = New MiveTro.StateLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.StateLabel3 = New MiveTro.StateLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.slblDemodStateD = New MiveTro.StateLabel()
        Me.MyShapeControl34 = New MiveTro.MyShapeControl()
        Me.BkgPanel9 = New MiveTro.BkgPanel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pnlIfRouter = New MyControls.MyPanel()
        Me.VerticalLabel1 = New randz.CustomControls.VerticalLabel()
        Me.MyShapeControl24 = New MiveTro.MyShapeControl()
        Me.MyShapeControl25 = New MiveTro.MyShapeControl()
        Me.pnlIpSwitch = New MyControls.MyPanel()
        Me.sbtIpStatistics = New MiveTro.SetButton()
        Me.sbtIpSwitch = New MiveTro.SetButton()
        Me.MyShapeControl17 = New MiveTro.MyShapeControl()
        Me.pnlSTM1 = New MyControls.MyPanel()
        Me.StateLabel18 = New MiveTro.StateLabel()
        Me.StateLabel17 = New MiveTro.StateLabel()
        Me.BkgPanel8 = New MiveTro.BkgPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.MyShapeControl14 = New MiveTro.MyShapeControl()
        Me.MyShapeControl3 = New MiveTro.MyShapeControl()
        Me.MyShapeControl4 = New MiveTro.MyShapeControl()
        Me.MyShapeControl5 = New MiveTro.MyShapeControl()
        Me.MyShapeControl6 = New MiveTro.MyShapeControl()
        Me.MyShapeControl1 = New MiveTro.MyShapeControl()
        Me._ShapeControl35 = New MiveTro.MyShapeControl()
        Me.MyPanel2 = New MyControls.MyPanel()
        Me.MyShapeControl2 = New MiveTro.MyShapeControl()
        Me.pnlInterface = New MyControls.MyPanel()
        Me._ShapeControl63 = New MiveTro.MyShapeControl()
        Me.slbMod = New MiveTro.StateLabel()
        Me._ShapeControl65 = New MiveTro.MyShapeControl()
        Me.MyPanel8 = New MyControls.MyPanel()
        Me._ShapeControl64 = New MiveTro.MyShapeControl()
        Me.pnlDemodulatorM = New MyControls.MyPanel()
        Me.Unm4ConstControlM = New MiveTro.Unm4ConstControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.slblGI = New MiveTro.StateLabel()
        Me.lblGI = New System.Windows.Forms.Label()
        Me.slblViterbi = New MiveTro.StateLabel()
        Me.lblViterbi = New System.Windows.Forms.Label()
        Me.slblConst = New MiveTro.StateLabel()
        Me.lblConst = New System.Windows.Forms.Label()
        Me.slblDemodStateM = New MiveTro.StateLabel()
        Me.pnlModulator = New MyControls.MyPanel()
        Me.Unm4ConstControlMod = New MiveTro.Unm4ConstControl()
        Me.MyPanel1 = New MiveTro.BkgPanel()
        Me.lblBoardTemp = New System.Windows.Forms.Label()
        Me.lblRamDisk = New MiveTro.StateLabel()
        Me.lblDSP = New MiveTro.StateLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFPGA = New MiveTro.StateLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCPLD = New MiveTro.StateLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Unm4PanelPort9 = New MiveTro.Unm4PanelIpPort()
        Me.MyPanel7 = New MyControls.MyPanel()
        Me.StateLabel4 = New MiveTro.StateLabel()
        Me.StateLabel5 = New MiveTro.StateLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.StateLabel6 = New MiveTro.StateLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.StateLabel7 = New MiveTro.StateLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmsIpStatistics = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MyShapeControl13 = New MiveTro.MyShapeControl()
        Me.Panel1.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
        Me.pnlDemodulatorD.SuspendLayout()
        Me.BkgPanel9.SuspendLayout()
        Me.pnlIfRouter.SuspendLayout()
        Me.pnlIpSwitch.SuspendLayout()
        Me.pnlSTM1.SuspendLayout()
        Me.BkgPanel8.SuspendLayout()
        Me.pnlDemodulatorM.SuspendLayout()
        Me.pnlModulator.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.MyShapeControl13)
        Me.Panel1.Controls.Add(Me.shpAsiIp1)
        Me.Panel1.Controls.Add(Me.AsiPort11Tx)
        Me.Panel1.Controls.Add(Me.AsiPort11Rx)
        Me.Panel1.Controls.Add(Me.AsiPort5Tx)
        Me.Panel1.Controls.Add(Me.AsiPort3Rx)
        Me.Panel1.Controls.Add(Me.AsiPort5Rx)
        Me.Panel1.Controls.Add(Me.AsiPort4Tx)
        Me.Panel1.Controls.Add(Me.MyPanel3)
        Me.Panel1.Controls.Add(Me.AsiPort4Rx)
        Me.Panel1.Controls.Add(Me.AsiPort3Tx)
        Me.Panel1.Controls.Add(Me.MyPanel6)
        Me.Panel1.Controls.Add(Me.btnResetStatistics)
        Me.Panel1.Controls.Add(Me.sbtSTM1Statistics)
        Me.Panel1.Controls.Add(Me.sbtModulator)
        Me.Panel1.Controls.Add(Me.sbtSTM1)
        Me.Panel1.Controls.Add(Me.MyShapeControl12)
        Me.Panel1.Controls.Add(Me.MyShapeControl11)
        Me.Panel1.Controls.Add(Me.MyShapeControl10)
        Me.Panel1.Controls.Add(Me.MyShapeControl8)
        Me.Panel1.Controls.Add(Me.MyShapeControl9)
        Me.Panel1.Controls.Add(Me._ShapeControl72)
        Me.Panel1.Controls.Add(Me.Unm4PanelPort8)
        Me.Panel1.Controls.Add(Me.sbtDemodulatorD)
        Me.Panel1.Controls.Add(Me.sbtDemodulatorM)
        Me.Panel1.Controls.Add(Me.Unm4PanelPort7)
        Me.Panel1.Controls.Add(Me.Unm4PanelPort6)
        Me.Panel1.Controls.Add(Me.Unm4PanelPort2)
        Me.Panel1.Controls.Add(Me.Unm4PanelPort1)
        Me.Panel1.Controls.Add(Me.MyShapeControl7)
        Me.Panel1.Controls.Add(Me.StateLabel8)
        Me.Panel1.Controls.Add(Me.MyShapeControl20)
        Me.Panel1.Controls.Add(Me.MyShapeControl23)
        Me.Panel1.Controls.Add(Me.pnlDemodulatorD)
        Me.Panel1.Controls.Add(Me.MyShapeControl34)
        Me.Panel1.Controls.Add(Me.BkgPanel9)
        Me.Panel1.Controls.Add(Me.pnlIfRouter)
        Me.Panel1.Controls.Add(Me.MyShapeControl24)
        Me.Panel1.Controls.Add(Me.MyShapeControl25)
        Me.Panel1.Controls.Add(Me.pnlIpSwitch)
        Me.Panel1.Controls.Add(Me.MyShapeControl17)
        Me.Panel1.Controls.Add(Me.pnlSTM1)
        Me.Panel1.Controls.Add(Me.BkgPanel8)
        Me.Panel1.Controls.Add(Me.MyShapeControl14)
        Me.Panel1.Controls.Add(Me.MyShapeControl3)
        Me.Panel1.Controls.Add(Me.MyShapeControl4)
        Me.Panel1.Controls.Add(Me.MyShapeControl5)
        Me.Panel1.Controls.Add(Me.MyShapeControl6)
        Me.Panel1.Controls.Add(Me.MyShapeControl1)
        Me.Panel1.Controls.Add(Me._ShapeControl35)
        Me.Panel1.Controls.Add(Me.MyPanel2)
        Me.Panel1.Controls.Add(Me.MyShapeControl2)
        Me.Panel1.Controls.Add(Me.pnlInterface)
        Me.Panel1.Controls.Add(Me._ShapeControl63)
        Me.Panel1.Controls.Add(Me.slbMod)
        Me.Panel1.Controls.Add(Me._ShapeControl65)
        Me.Panel1.Controls.Add(Me.MyPanel8)
        Me.Panel1.Controls.Add(Me._ShapeControl64)
        Me.Panel1.Controls.Add(Me.pnlDemodulatorM)
        Me.Panel1.Controls.Add(Me.pnlModulator)
        Me.Panel1.Controls.Add(Me.MyPanel1)
        Me.Panel1.Controls.Add(Me.Unm4PanelPort9)
        Me.Panel1.Controls.Add(Me.MyPanel7)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 600)
        Me.Panel1.TabIndex = 0
        '
        'shpAsiIp1
        '
        Me.shpAsiIp1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.shpAsiIp1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.shpAsiIp1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.shpAsiIp1.BorderWidth = 3
        Me.shpAsiIp1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.shpAsiIp1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.shpAsiIp1.Location = New System.Drawing.Point(66, 371)
        Me.shpAsiIp1.Name = "shpAsiIp1"
        Me.shpAsiIp1.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.shpAsiIp1.Size = New System.Drawing.Size(11, 1)
        Me.shpAsiIp1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.shpAsiIp1.TabIndex = 912
        Me.shpAsiIp1.UseGradient = False
        Me.shpAsiIp1.Visible = False
        '
        'AsiPort11Tx
        '
        Me.AsiPort11Tx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Tx
        Me.AsiPort11Tx.Location = New System.Drawing.Point(295, 556)
        Me.AsiPort11Tx.Name = "AsiPort11Tx"
        Me.AsiPort11Tx.OutputActive = False
        Me.AsiPort11Tx.PortName = "Int"
        Me.AsiPort11Tx.PortNamePadding = 16
        Me.AsiPort11Tx.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AsiPort11Tx.SfpIndex = 11
        Me.AsiPort11Tx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort11Tx.TabIndex = 911
        '
        'AsiPort11Rx
        '
        Me.AsiPort11Rx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Rx
        Me.AsiPort11Rx.Location = New System.Drawing.Point(295, 512)
        Me.AsiPort11Rx.Name = "AsiPort11Rx"
        Me.AsiPort11Rx.OutputActive = False
        Me.AsiPort11Rx.PortName = "Int"
        Me.AsiPort11Rx.PortNamePadding = 17
        Me.AsiPort11Rx.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AsiPort11Rx.SfpIndex = 11
        Me.AsiPort11Rx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort11Rx.TabIndex = 910
        '
        'AsiPort5Tx
        '
        Me.AsiPort5Tx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Tx
        Me.AsiPort5Tx.Location = New System.Drawing.Point(295, 460)
        Me.AsiPort5Tx.Name = "AsiPort5Tx"
        Me.AsiPort5Tx.OutputActive = False
        Me.AsiPort5Tx.PortName = "SFP 5"
        Me.AsiPort5Tx.PortNamePadding = 7
        Me.AsiPort5Tx.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AsiPort5Tx.SfpIndex = 5
        Me.AsiPort5Tx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort5Tx.TabIndex = 909
        '
        'AsiPort3Rx
        '
        Me.AsiPort3Rx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Rx
        Me.AsiPort3Rx.Location = New System.Drawing.Point(5, 416)
        Me.AsiPort3Rx.Name = "AsiPort3Rx"
        Me.AsiPort3Rx.OutputActive = False
        Me.AsiPort3Rx.PortName = "SFP 3"
        Me.AsiPort3Rx.PortNamePadding = 7
        Me.AsiPort3Rx.SfpIndex = 3
        Me.AsiPort3Rx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort3Rx.TabIndex = 902
        '
        'AsiPort5Rx
        '
        Me.AsiPort5Rx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Rx
        Me.AsiPort5Rx.Location = New System.Drawing.Point(295, 416)
        Me.AsiPort5Rx.Name = "AsiPort5Rx"
        Me.AsiPort5Rx.OutputActive = False
        Me.AsiPort5Rx.PortName = "SFP 5"
        Me.AsiPort5Rx.PortNamePadding = 7
        Me.AsiPort5Rx.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AsiPort5Rx.SfpIndex = 5
        Me.AsiPort5Rx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort5Rx.TabIndex = 908
        '
        'AsiPort4Tx
        '
        Me.AsiPort4Tx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Tx
        Me.AsiPort4Tx.Location = New System.Drawing.Point(5, 556)
        Me.AsiPort4Tx.Name = "AsiPort4Tx"
        Me.AsiPort4Tx.OutputActive = False
        Me.AsiPort4Tx.PortName = "SFP 4"
        Me.AsiPort4Tx.PortNamePadding = 7
        Me.AsiPort4Tx.SfpIndex = 4
        Me.AsiPort4Tx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort4Tx.TabIndex = 907
        '
        'MyPanel3
        '
        Me.MyPanel3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel3.BackColor = System.Drawing.Color.Plum
        Me.MyPanel3.BlendFactor = 1.0!
        Me.MyPanel3.BlendPosition = 0.5!
        Me.MyPanel3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel3.BorderWidth = 1.5!
        Me.MyPanel3.Controls.Add(Me.sbtAsiIp)
        Me.MyPanel3.Curvature = 4
        Me.MyPanel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel3.Location = New System.Drawing.Point(209, 416)
        Me.MyPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.PreventMouseWheelScroll = False
        Me.MyPanel3.Size = New System.Drawing.Size(86, 181)
        Me.MyPanel3.TabIndex = 905
        Me.MyPanel3.Text = "ASI / IP"
        Me.MyPanel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel3.TextMarginHorizontal = 0
        Me.MyPanel3.TextMarginVertical = 0
        '
        'sbtAsiIp
        '
        Me.sbtAsiIp.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.sbtAsiIp.Image = CType(resources.GetObject("sbtAsiIp.Image"), System.Drawing.Image)
        Me.sbtAsiIp.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtAsiIp.Location = New System.Drawing.Point(5, 5)
        Me.sbtAsiIp.Name = "sbtAsiIp"
        Me.sbtAsiIp.Size = New System.Drawing.Size(18, 15)
        Me.sbtAsiIp.TabIndex = 300
        Me.sbtAsiIp.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtAsiIp.TextMarginHorizontal = 0
        Me.sbtAsiIp.TextMarginVertical = 0
        '
        'AsiPort4Rx
        '
        Me.AsiPort4Rx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Rx
        Me.AsiPort4Rx.Location = New System.Drawing.Point(5, 512)
        Me.AsiPort4Rx.Name = "AsiPort4Rx"
        Me.AsiPort4Rx.OutputActive = False
        Me.AsiPort4Rx.PortName = "SFP 4"
        Me.AsiPort4Rx.PortNamePadding = 7
        Me.AsiPort4Rx.SfpIndex = 4
        Me.AsiPort4Rx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort4Rx.TabIndex = 904
        '
        'AsiPort3Tx
        '
        Me.AsiPort3Tx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Tx
        Me.AsiPort3Tx.Location = New System.Drawing.Point(5, 460)
        Me.AsiPort3Tx.Name = "AsiPort3Tx"
        Me.AsiPort3Tx.OutputActive = False
        Me.AsiPort3Tx.PortName = "SFP 3"
        Me.AsiPort3Tx.PortNamePadding = 7
        Me.AsiPort3Tx.SfpIndex = 3
        Me.AsiPort3Tx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort3Tx.TabIndex = 903
        '
        'MyPanel6
        '
        Me.MyPanel6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel6.BackColor = System.Drawing.Color.LightYellow
        Me.MyPanel6.BlendFactor = 1.0!
        Me.MyPanel6.BlendPosition = 0.5!
        Me.MyPanel6.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel6.BorderWidth = 1.5!
        Me.MyPanel6.Curvature = 4
        Me.MyPanel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel6.Location = New System.Drawing.Point(304, 190)
        Me.MyPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.MyPanel6.Name = "MyPanel6"
        Me.MyPanel6.PreventMouseWheelScroll = False
        Me.MyPanel6.Size = New System.Drawing.Size(53, 53)
        Me.MyPanel6.TabIndex = 874
        Me.MyPanel6.Text = "MUX" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DEMUX"
        Me.MyPanel6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel6.TextMarginHorizontal = 0
        Me.MyPanel6.TextMarginVertical = 0
        '
        'btnResetStatistics
        '
        Me.btnResetStatistics.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnResetStatistics.Image = My.Resources.Resources.reset_icon
        Me.btnResetStatistics.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnResetStatistics.Location = New System.Drawing.Point(788, 37)
        Me.btnResetStatistics.Name = "btnResetStatistics"
        Me.btnResetStatistics.Size = New System.Drawing.Size(105, 23)
        Me.btnResetStatistics.TabIndex = 900
        Me.btnResetStatistics.Text = "Reset Statistics"
        Me.btnResetStatistics.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnResetStatistics.UseVisualStyleBackColor = True
        '
        'sbtSTM1Statistics
        '
        Me.sbtSTM1Statistics.BackColor = System.Drawing.Color.Aquamarine
        Me.sbtSTM1Statistics.Image = My.Resources.Resources.statistics
        Me.sbtSTM1Statistics.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtSTM1Statistics.Location = New System.Drawing.Point(382, 346)
        Me.sbtSTM1Statistics.Name = "sbtSTM1Statistics"
        Me.sbtSTM1Statistics.Size = New System.Drawing.Size(18, 15)
        Me.sbtSTM1Statistics.TabIndex = 899
        Me.sbtSTM1Statistics.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtSTM1Statistics.TextMarginHorizontal = 0
        Me.sbtSTM1Statistics.TextMarginVertical = 0
        '
        'sbtModulator
        '
        Me.sbtModulator.BackColor = System.Drawing.Color.SandyBrown
        Me.sbtModulator.Image = CType(resources.GetObject("sbtModulator.Image"), System.Drawing.Image)
        Me.sbtModulator.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtModulator.Location = New System.Drawing.Point(366, 34)
        Me.sbtModulator.Name = "sbtModulator"
        Me.sbtModulator.Size = New System.Drawing.Size(18, 15)
        Me.sbtModulator.TabIndex = 304
        Me.sbtModulator.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtModulator.TextMarginHorizontal = 0
        Me.sbtModulator.TextMarginVertical = 0
        '
        'sbtSTM1
        '
        Me.sbtSTM1.BackColor = System.Drawing.Color.Aquamarine
        Me.sbtSTM1.Image = CType(resources.GetObject("sbtSTM1.Image"), System.Drawing.Image)
        Me.sbtSTM1.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtSTM1.Location = New System.Drawing.Point(361, 346)
        Me.sbtSTM1.Name = "sbtSTM1"
        Me.sbtSTM1.Size = New System.Drawing.Size(18, 15)
        Me.sbtSTM1.TabIndex = 898
        Me.sbtSTM1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtSTM1.TextMarginHorizontal = 0
        Me.sbtSTM1.TextMarginVertical = 0
        '
        'MyShapeControl12
        '
        Me.MyShapeControl12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl12.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl12.BorderWidth = 4
        Me.MyShapeControl12.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl12.Location = New System.Drawing.Point(494, 384)
        Me.MyShapeControl12.Name = "MyShapeControl12"
        Me.MyShapeControl12.Shape = MyControls.ShapeControl.ShapeType.Tri_Pointing_Right
        Me.MyShapeControl12.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl12.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl12.TabIndex = 898
        Me.MyShapeControl12.UseGradient = False
        '
        'MyShapeControl11
        '
        Me.MyShapeControl11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl11.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl11.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl11.BorderWidth = 4
        Me.MyShapeControl11.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl11.Location = New System.Drawing.Point(504, 364)
        Me.MyShapeControl11.Name = "MyShapeControl11"
        Me.MyShapeControl11.Shape = MyControls.ShapeControl.ShapeType.Tri_Backwards_Right
        Me.MyShapeControl11.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl11.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl11.TabIndex = 897
        Me.MyShapeControl11.UseGradient = False
        '
        'MyShapeControl10
        '
        Me.MyShapeControl10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl10.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl10.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl10.BorderWidth = 3
        Me.MyShapeControl10.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl10.Location = New System.Drawing.Point(330, 372)
        Me.MyShapeControl10.Name = "MyShapeControl10"
        Me.MyShapeControl10.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl10.Size = New System.Drawing.Size(27, 1)
        Me.MyShapeControl10.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl10.TabIndex = 896
        Me.MyShapeControl10.UseGradient = False
        '
        'MyShapeControl8
        '
        Me.MyShapeControl8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl8.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl8.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl8.BorderWidth = 3
        Me.MyShapeControl8.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl8.Location = New System.Drawing.Point(330, 243)
        Me.MyShapeControl8.Name = "MyShapeControl8"
        Me.MyShapeControl8.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl8.Size = New System.Drawing.Size(1, 129)
        Me.MyShapeControl8.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl8.TabIndex = 895
        Me.MyShapeControl8.UseGradient = False
        '
        'MyShapeControl9
        '
        Me.MyShapeControl9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl9.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl9.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl9.BorderWidth = 3
        Me.MyShapeControl9.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl9.Location = New System.Drawing.Point(330, 85)
        Me.MyShapeControl9.Name = "MyShapeControl9"
        Me.MyShapeControl9.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl9.Size = New System.Drawing.Size(22, 1)
        Me.MyShapeControl9.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl9.TabIndex = 894
        Me.MyShapeControl9.UseGradient = False
        '
        '_ShapeControl72
        '
        Me._ShapeControl72.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl72.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl72.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl72.BorderWidth = 3
        Me._ShapeControl72.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl72.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl72.Location = New System.Drawing.Point(330, 85)
        Me._ShapeControl72.Name = "_ShapeControl72"
        Me._ShapeControl72.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl72.Size = New System.Drawing.Size(1, 105)
        Me._ShapeControl72.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl72.TabIndex = 893
        Me._ShapeControl72.UseGradient = False
        '
        'Unm4PanelPort8
        '
        Me.Unm4PanelPort8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Unm4PanelPort8.Enabled = False
        Me.Unm4PanelPort8.Location = New System.Drawing.Point(5, 280)
        Me.Unm4PanelPort8.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4PanelPort8.Name = "Unm4PanelPort8"
        Me.Unm4PanelPort8.OutputActive = False
        Me.Unm4PanelPort8.SfpIndex = 8
        Me.Unm4PanelPort8.Size = New System.Drawing.Size(204, 59)
        Me.Unm4PanelPort8.TabIndex = 892
        '
        'sbtDemodulatorD
        '
        Me.sbtDemodulatorD.BackColor = System.Drawing.Color.SandyBrown
        Me.sbtDemodulatorD.Image = CType(resources.GetObject("sbtDemodulatorD.Image"), System.Drawing.Image)
        Me.sbtDemodulatorD.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtDemodulatorD.Location = New System.Drawing.Point(629, 224)
        Me.sbtDemodulatorD.Name = "sbtDemodulatorD"
        Me.sbtDemodulatorD.Size = New System.Drawing.Size(18, 15)
        Me.sbtDemodulatorD.TabIndex = 299
        Me.sbtDemodulatorD.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtDemodulatorD.TextMarginHorizontal = 0
        Me.sbtDemodulatorD.TextMarginVertical = 0
        '
        'sbtDemodulatorM
        '
        Me.sbtDemodulatorM.BackColor = System.Drawing.Color.SandyBrown
        Me.sbtDemodulatorM.Image = CType(resources.GetObject("sbtDemodulatorM.Image"), System.Drawing.Image)
        Me.sbtDemodulatorM.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtDemodulatorM.Location = New System.Drawing.Point(629, 105)
        Me.sbtDemodulatorM.Name = "sbtDemodulatorM"
        Me.sbtDemodulatorM.Size = New System.Drawing.Size(18, 15)
        Me.sbtDemodulatorM.TabIndex = 299
        Me.sbtDemodulatorM.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtDemodulatorM.TextMarginHorizontal = 0
        Me.sbtDemodulatorM.TextMarginVertical = 0
        '
        'Unm4PanelPort7
        '
        Me.Unm4PanelPort7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Unm4PanelPort7.Enabled = False
        Me.Unm4PanelPort7.Location = New System.Drawing.Point(5, 218)
        Me.Unm4PanelPort7.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4PanelPort7.Name = "Unm4PanelPort7"
        Me.Unm4PanelPort7.OutputActive = False
        Me.Unm4PanelPort7.SfpIndex = 7
        Me.Unm4PanelPort7.Size = New System.Drawing.Size(204, 59)
        Me.Unm4PanelPort7.TabIndex = 891
        '
        'Unm4PanelPort6
        '
        Me.Unm4PanelPort6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Unm4PanelPort6.Enabled = False
        Me.Unm4PanelPort6.Location = New System.Drawing.Point(5, 156)
        Me.Unm4PanelPort6.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4PanelPort6.Name = "Unm4PanelPort6"
        Me.Unm4PanelPort6.OutputActive = False
        Me.Unm4PanelPort6.SfpIndex = 6
        Me.Unm4PanelPort6.Size = New System.Drawing.Size(204, 59)
        Me.Unm4PanelPort6.TabIndex = 890
        '
        'Unm4PanelPort2
        '
        Me.Unm4PanelPort2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Unm4PanelPort2.Enabled = False
        Me.Unm4PanelPort2.Location = New System.Drawing.Point(5, 94)
        Me.Unm4PanelPort2.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4PanelPort2.Name = "Unm4PanelPort2"
        Me.Unm4PanelPort2.OutputActive = False
        Me.Unm4PanelPort2.SfpIndex = 2
        Me.Unm4PanelPort2.Size = New System.Drawing.Size(204, 59)
        Me.Unm4PanelPort2.TabIndex = 886
        '
        'Unm4PanelPort1
        '
        Me.Unm4PanelPort1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Unm4PanelPort1.Enabled = False
        Me.Unm4PanelPort1.Location = New System.Drawing.Point(5, 32)
        Me.Unm4PanelPort1.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4PanelPort1.Name = "Unm4PanelPort1"
        Me.Unm4PanelPort1.OutputActive = False
        Me.Unm4PanelPort1.SfpIndex = 1
        Me.Unm4PanelPort1.Size = New System.Drawing.Size(204, 59)
        Me.Unm4PanelPort1.TabIndex = 885
        '
        'MyShapeControl7
        '
        Me.MyShapeControl7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl7.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl7.BorderWidth = 3
        Me.MyShapeControl7.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl7.Location = New System.Drawing.Point(295, 216)
        Me.MyShapeControl7.Name = "MyShapeControl7"
        Me.MyShapeControl7.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl7.Size = New System.Drawing.Size(12, 1)
        Me.MyShapeControl7.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl7.TabIndex = 883
        Me.MyShapeControl7.UseGradient = False
        '
        'StateLabel8
        '
        Me.StateLabel8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.StateLabel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel8.BlendFactor = 1.0!
        Me.StateLabel8.BlendPosition = 0.5!
        Me.StateLabel8.BorderWidth = 1.0!
        Me.StateLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel8.Location = New System.Drawing.Point(370, 201)
        Me.StateLabel8.Name = "StateLabel8"
        Me.StateLabel8.PreventMouseWheelScroll = False
        Me.StateLabel8.ShowAsNormalLabel = False
        Me.StateLabel8.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel8.TabIndex = 821
        Me.StateLabel8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel8.TextMarginHorizontal = 0
        Me.StateLabel8.TextMarginVertical = 0
        Me.StateLabel8.VarName = "Dem BR"
        '
        'MyShapeControl20
        '
        Me.MyShapeControl20.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl20.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl20.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl20.BorderWidth = 4
        Me.MyShapeControl20.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl20.Location = New System.Drawing.Point(357, 212)
        Me.MyShapeControl20.Name = "MyShapeControl20"
        Me.MyShapeControl20.Shape = MyControls.ShapeControl.ShapeType.Tri_Pointing_Right
        Me.MyShapeControl20.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl20.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl20.TabIndex = 820
        Me.MyShapeControl20.UseGradient = False
        '
        'MyShapeControl23
        '
        Me.MyShapeControl23.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl23.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl23.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl23.BorderWidth = 3
        Me.MyShapeControl23.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl23.Location = New System.Drawing.Point(365, 216)
        Me.MyShapeControl23.Name = "MyShapeControl23"
        Me.MyShapeControl23.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl23.Size = New System.Drawing.Size(80, 1)
        Me.MyShapeControl23.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl23.TabIndex = 819
        Me.MyShapeControl23.UseGradient = False
        '
        'pnlDemodulatorD
        '
        Me.pnlDemodulatorD.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlDemodulatorD.BackColor = System.Drawing.Color.SandyBrown
        Me.pnlDemodulatorD.BlendFactor = 1.0!
        Me.pnlDemodulatorD.BlendPosition = 0.5!
        Me.pnlDemodulatorD.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlDemodulatorD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDemodulatorD.BorderWidth = 1.5!
        Me.pnlDemodulatorD.Controls.Add(Me.Unm4ConstControlD)
        Me.pnlDemodulatorD.Controls.Add(Me.Label5)
        Me.pnlDemodulatorD.Controls.Add(Me.StateLabel1)
        Me.pnlDemodulatorD.Controls.Add(Me.Label7)
        Me.pnlDemodulatorD.Controls.Add(Me.StateLabel2)
        Me.pnlDemodulatorD.Controls.Add(Me.Label8)
        Me.pnlDemodulatorD.Controls.Add(Me.StateLabel3)
        Me.pnlDemodulatorD.Controls.Add(Me.Label9)
        Me.pnlDemodulatorD.Controls.Add(Me.slblDemodStateD)
        Me.pnlDemodulatorD.Curvature = 4
        Me.pnlDemodulatorD.Enabled = False
        Me.pnlDemodulatorD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDemodulatorD.Location = New System.Drawing.Point(624, 219)
        Me.pnlDemodulatorD.Name = "pnlDemodulatorD"
        Me.pnlDemodulatorD.PreventMouseWheelScroll = False
        Me.pnlDemodulatorD.Size = New System.Drawing.Size(202, 113)
        Me.pnlDemodulatorD.TabIndex = 817
        Me.pnlDemodulatorD.Text = "DEMODULATOR D"
        Me.pnlDemodulatorD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlDemodulatorD.TextMarginHorizontal = -18
        Me.pnlDemodulatorD.TextMarginVertical = 7
        '
        'Unm4ConstControlD
        '
        Me.Unm4ConstControlD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Unm4ConstControlD.BackColor = System.Drawing.Color.SandyBrown
        Me.Unm4ConstControlD.CurrentConst = Nothing
        Me.Unm4ConstControlD.Location = New System.Drawing.Point(146, 8)
        Me.Unm4ConstControlD.MaxConstOrder = 1024
        Me.Unm4ConstControlD.MinConstOrder = 4
        Me.Unm4ConstControlD.Name = "Unm4ConstControlD"
        Me.Unm4ConstControlD.Size = New System.Drawing.Size(50, 97)
        Me.Unm4ConstControlD.TabIndex = 899
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 311
        Me.Label5.Text = "State"
        '
        'StateLabel1
        '
        Me.StateLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StateLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel1.BlendFactor = 1.0!
        Me.StateLabel1.BlendPosition = 0.5!
        Me.StateLabel1.BorderWidth = 1.0!
        Me.StateLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel1.Location = New System.Drawing.Point(62, 90)
        Me.StateLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.StateLabel1.Name = "StateLabel1"
        Me.StateLabel1.PreventMouseWheelScroll = False
        Me.StateLabel1.ShowAsNormalLabel = False
        Me.StateLabel1.Size = New System.Drawing.Size(76, 14)
        Me.StateLabel1.TabIndex = 309
        Me.StateLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel1.TextMarginHorizontal = 0
        Me.StateLabel1.TextMarginVertical = 0
        Me.StateLabel1.VarName = "MER D 24h"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 310
        Me.Label7.Text = "MER 24h"
        '
        'StateLabel2
        '
        Me.StateLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StateLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel2.BlendFactor = 1.0!
        Me.StateLabel2.BlendPosition = 0.5!
        Me.StateLabel2.BorderWidth = 1.0!
        Me.StateLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel2.Location = New System.Drawing.Point(62, 74)
        Me.StateLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.StateLabel2.Name = "StateLabel2"
        Me.StateLabel2.PreventMouseWheelScroll = False
        Me.StateLabel2.ShowAsNormalLabel = False
        Me.StateLabel2.Size = New System.Drawing.Size(76, 14)
        Me.StateLabel2.TabIndex = 307
        Me.StateLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel2.TextMarginHorizontal = 0
        Me.StateLabel2.TextMarginVertical = 0
        Me.StateLabel2.VarName = "MER D 15m"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 308
        Me.Label8.Text = "MER 15m"
        '
        'StateLabel3
        '
        Me.StateLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StateLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel3.BlendFactor = 1.0!
        Me.StateLabel3.BlendPosition = 0.5!
        Me.StateLabel3.BorderWidth = 1.0!
        Me.StateLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel3.Location = New System.Drawing.Point(62, 58)
        Me.StateLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.StateLabel3.Name = "StateLabel3"
        Me.StateLabel3.PreventMouseWheelScroll = False
        Me.StateLabel3.ShowAsNormalLabel = False
        Me.StateLabel3.Size = New System.Drawing.Size(76, 14)
        Me.StateLabel3.TabIndex = 291
        Me.StateLabel3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel3.TextMarginHorizontal = 0
        Me.StateLabel3.TextMarginVertical = 0
        Me.StateLabel3.VarName = "MER D"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 306
        Me.Label9.Text = "MER"
        '
        'slblDemodStateD
        '
        Me.slblDemodStateD.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblDemodStateD.BlendFactor = 1.0!
        Me.slblDemodStateD.BlendPosition = 0.5!
        Me.slblDemodStateD.BorderWidth = 1.0!
        Me.slblDemodStateD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblDemodStateD.Location = New System.Drawing.Point(62, 26)
        Me.slblDemodStateD.Name = "slblDemodStateD"
        Me.slblDemodStateD.PreventMouseWheelScroll = False
        Me.slblDemodStateD.ShowAsNormalLabel = False
        Me.slblDemodStateD.Size = New System.Drawing.Size(76, 14)
        Me.slblDemodStateD.TabIndex = 290
        Me.slblDemodStateD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblDemodStateD.TextMarginHorizontal = 0
        Me.slblDemodStateD.TextMarginVertical = 0
        Me.slblDemodStateD.VarName = ""
        '
        'MyShapeControl34
        '
        Me.MyShapeControl34.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl34.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl34.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl34.BorderWidth = 3
        Me.MyShapeControl34.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl34.Location = New System.Drawing.Point(503, 388)
        Me.MyShapeControl34.Name = "MyShapeControl34"
        Me.MyShapeControl34.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl34.Size = New System.Drawing.Size(10, 1)
        Me.MyShapeControl34.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl34.TabIndex = 816
        Me.MyShapeControl34.UseGradient = False
        '
        'BkgPanel9
        '
        Me.BkgPanel9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BkgPanel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BkgPanel9.BlendFactor = 1.0!
        Me.BkgPanel9.BlendPosition = 0.5!
        Me.BkgPanel9.BorderColor = System.Drawing.SystemColors.WindowText
        Me.BkgPanel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BkgPanel9.BorderWidth = 1.0!
        Me.BkgPanel9.Controls.Add(Me.Label13)
        Me.BkgPanel9.Curvature = 8
        Me.BkgPanel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BkgPanel9.Location = New System.Drawing.Point(513, 380)
        Me.BkgPanel9.Name = "BkgPanel9"
        Me.BkgPanel9.PreventMouseWheelScroll = False
        Me.BkgPanel9.Size = New System.Drawing.Size(68, 17)
        Me.BkgPanel9.TabIndex = 815
        Me.BkgPanel9.Text = "SFP 10"
        Me.BkgPanel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BkgPanel9.TextMarginHorizontal = 6
        Me.BkgPanel9.TextMarginVertical = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Image = My.Resources.Resources.left7x7
        Me.Label13.Location = New System.Drawing.Point(50, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 13)
        Me.Label13.TabIndex = 903
        Me.Label13.Text = " "
        '
        'pnlIfRouter
        '
        Me.pnlIfRouter.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlIfRouter.BackColor = System.Drawing.Color.LightYellow
        Me.pnlIfRouter.BlendFactor = 1.0!
        Me.pnlIfRouter.BlendPosition = 0.5!
        Me.pnlIfRouter.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlIfRouter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlIfRouter.BorderWidth = 1.5!
        Me.pnlIfRouter.Controls.Add(Me.VerticalLabel1)
        Me.pnlIfRouter.Curvature = 3
        Me.pnlIfRouter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlIfRouter.Location = New System.Drawing.Point(588, 146)
        Me.pnlIfRouter.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlIfRouter.Name = "pnlIfRouter"
        Me.pnlIfRouter.PreventMouseWheelScroll = False
        Me.pnlIfRouter.Size = New System.Drawing.Size(22, 141)
        Me.pnlIfRouter.TabIndex = 307
        Me.pnlIfRouter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlIfRouter.TextMarginHorizontal = 0
        Me.pnlIfRouter.TextMarginVertical = 3
        '
        'VerticalLabel1
        '
        Me.VerticalLabel1.BackColor = System.Drawing.Color.LightYellow
        Me.VerticalLabel1.Location = New System.Drawing.Point(4, 38)
        Me.VerticalLabel1.Name = "VerticalLabel1"
        Me.VerticalLabel1.Size = New System.Drawing.Size(14, 65)
        Me.VerticalLabel1.TabIndex = 0
        Me.VerticalLabel1.Text = "COMBINER"
        Me.VerticalLabel1.TextDrawMode = randz.CustomControls.DrawMode.Antialias
        '
        'MyShapeControl24
        '
        Me.MyShapeControl24.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl24.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl24.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl24.BorderWidth = 4
        Me.MyShapeControl24.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl24.Location = New System.Drawing.Point(573, 212)
        Me.MyShapeControl24.Name = "MyShapeControl24"
        Me.MyShapeControl24.Shape = MyControls.ShapeControl.ShapeType.Tri_Pointing_Right
        Me.MyShapeControl24.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl24.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl24.TabIndex = 806
        Me.MyShapeControl24.UseGradient = False
        '
        'MyShapeControl25
        '
        Me.MyShapeControl25.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl25.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl25.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl25.BorderWidth = 3
        Me.MyShapeControl25.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl25.Location = New System.Drawing.Point(581, 216)
        Me.MyShapeControl25.Name = "MyShapeControl25"
        Me.MyShapeControl25.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl25.Size = New System.Drawing.Size(7, 1)
        Me.MyShapeControl25.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl25.TabIndex = 805
        Me.MyShapeControl25.UseGradient = False
        '
        'pnlIpSwitch
        '
        Me.pnlIpSwitch.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlIpSwitch.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.pnlIpSwitch.BlendFactor = 1.0!
        Me.pnlIpSwitch.BlendPosition = 0.5!
        Me.pnlIpSwitch.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlIpSwitch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlIpSwitch.BorderWidth = 1.5!
        Me.pnlIpSwitch.Controls.Add(Me.sbtIpStatistics)
        Me.pnlIpSwitch.Controls.Add(Me.sbtIpSwitch)
        Me.pnlIpSwitch.Curvature = 4
        Me.pnlIpSwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlIpSwitch.Location = New System.Drawing.Point(209, 32)
        Me.pnlIpSwitch.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlIpSwitch.Name = "pnlIpSwitch"
        Me.pnlIpSwitch.PreventMouseWheelScroll = False
        Me.pnlIpSwitch.Size = New System.Drawing.Size(86, 369)
        Me.pnlIpSwitch.TabIndex = 353
        Me.pnlIpSwitch.Text = "IP Switch"
        Me.pnlIpSwitch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlIpSwitch.TextMarginHorizontal = 0
        Me.pnlIpSwitch.TextMarginVertical = 0
        '
        'sbtIpStatistics
        '
        Me.sbtIpStatistics.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtIpStatistics.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.sbtIpStatistics.Image = My.Resources.Resources.statistics
        Me.sbtIpStatistics.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtIpStatistics.Location = New System.Drawing.Point(63, 5)
        Me.sbtIpStatistics.Name = "sbtIpStatistics"
        Me.sbtIpStatistics.Size = New System.Drawing.Size(18, 15)
        Me.sbtIpStatistics.TabIndex = 301
        Me.sbtIpStatistics.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtIpStatistics.TextMarginHorizontal = 0
        Me.sbtIpStatistics.TextMarginVertical = 0
        '
        'sbtIpSwitch
        '
        Me.sbtIpSwitch.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.sbtIpSwitch.Image = CType(resources.GetObject("sbtIpSwitch.Image"), System.Drawing.Image)
        Me.sbtIpSwitch.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtIpSwitch.Location = New System.Drawing.Point(5, 5)
        Me.sbtIpSwitch.Name = "sbtIpSwitch"
        Me.sbtIpSwitch.Size = New System.Drawing.Size(18, 15)
        Me.sbtIpSwitch.TabIndex = 300
        Me.sbtIpSwitch.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtIpSwitch.TextMarginHorizontal = 0
        Me.sbtIpSwitch.TextMarginVertical = 0
        '
        'MyShapeControl17
        '
        Me.MyShapeControl17.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl17.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl17.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl17.BorderWidth = 4
        Me.MyShapeControl17.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl17.Location = New System.Drawing.Point(352, 81)
        Me.MyShapeControl17.Name = "MyShapeControl17"
        Me.MyShapeControl17.Shape = MyControls.ShapeControl.ShapeType.Tri_Backwards_Right
        Me.MyShapeControl17.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl17.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl17.TabIndex = 724
        Me.MyShapeControl17.UseGradient = False
        '
        'pnlSTM1
        '
        Me.pnlSTM1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlSTM1.BackColor = System.Drawing.Color.Aquamarine
        Me.pnlSTM1.BlendFactor = 1.0!
        Me.pnlSTM1.BlendPosition = 0.5!
        Me.pnlSTM1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlSTM1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSTM1.BorderWidth = 1.0!
        Me.pnlSTM1.Controls.Add(Me.StateLabel18)
        Me.pnlSTM1.Controls.Add(Me.StateLabel17)
        Me.pnlSTM1.Curvature = 4
        Me.pnlSTM1.Enabled = False
        Me.pnlSTM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSTM1.Location = New System.Drawing.Point(357, 342)
        Me.pnlSTM1.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlSTM1.Name = "pnlSTM1"
        Me.pnlSTM1.PreventMouseWheelScroll = False
        Me.pnlSTM1.Size = New System.Drawing.Size(138, 59)
        Me.pnlSTM1.TabIndex = 430
        Me.pnlSTM1.Text = "STM-1"
        Me.pnlSTM1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlSTM1.TextMarginHorizontal = 0
        Me.pnlSTM1.TextMarginVertical = 4
        '
        'StateLabel18
        '
        Me.StateLabel18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel18.BlendFactor = 1.0!
        Me.StateLabel18.BlendPosition = 0.5!
        Me.StateLabel18.BorderWidth = 1.0!
        Me.StateLabel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel18.Location = New System.Drawing.Point(57, 40)
        Me.StateLabel18.Name = "StateLabel18"
        Me.StateLabel18.PreventMouseWheelScroll = False
        Me.StateLabel18.ShowAsNormalLabel = False
        Me.StateLabel18.Size = New System.Drawing.Size(76, 14)
        Me.StateLabel18.TabIndex = 407
        Me.StateLabel18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel18.TextMarginHorizontal = 0
        Me.StateLabel18.TextMarginVertical = 0
        Me.StateLabel18.VarName = "R10 state"
        '
        'StateLabel17
        '
        Me.StateLabel17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel17.BlendFactor = 1.0!
        Me.StateLabel17.BlendPosition = 0.5!
        Me.StateLabel17.BorderWidth = 1.0!
        Me.StateLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel17.Location = New System.Drawing.Point(57, 21)
        Me.StateLabel17.Name = "StateLabel17"
        Me.StateLabel17.PreventMouseWheelScroll = False
        Me.StateLabel17.ShowAsNormalLabel = False
        Me.StateLabel17.Size = New System.Drawing.Size(76, 14)
        Me.StateLabel17.TabIndex = 406
        Me.StateLabel17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel17.TextMarginHorizontal = 0
        Me.StateLabel17.TextMarginVertical = 0
        Me.StateLabel17.VarName = "T10 state"
        '
        'BkgPanel8
        '
        Me.BkgPanel8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BkgPanel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BkgPanel8.BlendFactor = 1.0!
        Me.BkgPanel8.BlendPosition = 0.5!
        Me.BkgPanel8.BorderColor = System.Drawing.SystemColors.WindowText
        Me.BkgPanel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BkgPanel8.BorderWidth = 1.0!
        Me.BkgPanel8.Controls.Add(Me.Label14)
        Me.BkgPanel8.Curvature = 8
        Me.BkgPanel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BkgPanel8.Location = New System.Drawing.Point(513, 360)
        Me.BkgPanel8.Name = "BkgPanel8"
        Me.BkgPanel8.PreventMouseWheelScroll = False
        Me.BkgPanel8.Size = New System.Drawing.Size(68, 17)
        Me.BkgPanel8.TabIndex = 427
        Me.BkgPanel8.Text = "SFP 10"
        Me.BkgPanel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BkgPanel8.TextMarginHorizontal = 6
        Me.BkgPanel8.TextMarginVertical = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Image = My.Resources.Resources.right7x7
        Me.Label14.Location = New System.Drawing.Point(52, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(11, 13)
        Me.Label14.TabIndex = 904
        Me.Label14.Text = " "
        '
        'MyShapeControl14
        '
        Me.MyShapeControl14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl14.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl14.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl14.BorderWidth = 3
        Me.MyShapeControl14.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl14.Location = New System.Drawing.Point(494, 368)
        Me.MyShapeControl14.Name = "MyShapeControl14"
        Me.MyShapeControl14.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl14.Size = New System.Drawing.Size(10, 1)
        Me.MyShapeControl14.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl14.TabIndex = 428
        Me.MyShapeControl14.UseGradient = False
        '
        'MyShapeControl3
        '
        Me.MyShapeControl3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl3.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl3.BorderWidth = 4
        Me.MyShapeControl3.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl3.Location = New System.Drawing.Point(609, 271)
        Me.MyShapeControl3.Name = "MyShapeControl3"
        Me.MyShapeControl3.Shape = MyControls.ShapeControl.ShapeType.Tri_Pointing_Right
        Me.MyShapeControl3.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl3.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl3.TabIndex = 352
        Me.MyShapeControl3.UseGradient = False
        '
        'MyShapeControl4
        '
        Me.MyShapeControl4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl4.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl4.BorderWidth = 4
        Me.MyShapeControl4.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl4.Location = New System.Drawing.Point(609, 152)
        Me.MyShapeControl4.Name = "MyShapeControl4"
        Me.MyShapeControl4.Shape = MyControls.ShapeControl.ShapeType.Tri_Pointing_Right
        Me.MyShapeControl4.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl4.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl4.TabIndex = 351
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
        Me.MyShapeControl5.Location = New System.Drawing.Point(617, 275)
        Me.MyShapeControl5.Name = "MyShapeControl5"
        Me.MyShapeControl5.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl5.Size = New System.Drawing.Size(7, 1)
        Me.MyShapeControl5.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl5.TabIndex = 350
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
        Me.MyShapeControl6.Location = New System.Drawing.Point(618, 156)
        Me.MyShapeControl6.Name = "MyShapeControl6"
        Me.MyShapeControl6.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl6.Size = New System.Drawing.Size(7, 1)
        Me.MyShapeControl6.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl6.TabIndex = 349
        Me.MyShapeControl6.UseGradient = False
        '
        'MyShapeControl1
        '
        Me.MyShapeControl1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl1.BorderWidth = 4
        Me.MyShapeControl1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl1.Location = New System.Drawing.Point(825, 271)
        Me.MyShapeControl1.Name = "MyShapeControl1"
        Me.MyShapeControl1.Shape = MyControls.ShapeControl.ShapeType.Tri_Pointing_Right
        Me.MyShapeControl1.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl1.TabIndex = 348
        Me.MyShapeControl1.UseGradient = False
        '
        '_ShapeControl35
        '
        Me._ShapeControl35.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl35.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl35.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl35.BorderWidth = 4
        Me._ShapeControl35.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl35.Location = New System.Drawing.Point(825, 152)
        Me._ShapeControl35.Name = "_ShapeControl35"
        Me._ShapeControl35.Shape = MyControls.ShapeControl.ShapeType.Tri_Pointing_Right
        Me._ShapeControl35.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl35.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl35.TabIndex = 347
        Me._ShapeControl35.UseGradient = False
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
        Me.MyPanel2.Location = New System.Drawing.Point(840, 267)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.PreventMouseWheelScroll = False
        Me.MyPanel2.Size = New System.Drawing.Size(56, 17)
        Me.MyPanel2.TabIndex = 303
        Me.MyPanel2.Text = "IF IN D"
        Me.MyPanel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel2.TextMarginHorizontal = -1
        Me.MyPanel2.TextMarginVertical = 0
        '
        'MyShapeControl2
        '
        Me.MyShapeControl2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl2.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl2.BorderWidth = 3
        Me.MyShapeControl2.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl2.Location = New System.Drawing.Point(830, 275)
        Me.MyShapeControl2.Name = "MyShapeControl2"
        Me.MyShapeControl2.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl2.Size = New System.Drawing.Size(10, 1)
        Me.MyShapeControl2.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl2.TabIndex = 305
        Me.MyShapeControl2.UseGradient = False
        '
        'pnlInterface
        '
        Me.pnlInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlInterface.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlInterface.BlendFactor = 1.0!
        Me.pnlInterface.BlendPosition = 0.5!
        Me.pnlInterface.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlInterface.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInterface.BorderWidth = 1.0!
        Me.pnlInterface.Curvature = 8
        Me.pnlInterface.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlInterface.Location = New System.Drawing.Point(840, 148)
        Me.pnlInterface.Name = "pnlInterface"
        Me.pnlInterface.PreventMouseWheelScroll = False
        Me.pnlInterface.Size = New System.Drawing.Size(56, 17)
        Me.pnlInterface.TabIndex = 300
        Me.pnlInterface.Text = "IF IN M"
        Me.pnlInterface.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlInterface.TextMarginHorizontal = -1
        Me.pnlInterface.TextMarginVertical = 0
        '
        '_ShapeControl63
        '
        Me._ShapeControl63.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl63.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl63.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl63.BorderWidth = 3
        Me._ShapeControl63.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl63.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl63.Location = New System.Drawing.Point(830, 156)
        Me._ShapeControl63.Name = "_ShapeControl63"
        Me._ShapeControl63.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl63.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl63.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl63.TabIndex = 302
        Me._ShapeControl63.UseGradient = False
        '
        'slbMod
        '
        Me.slbMod.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.slbMod.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slbMod.BlendFactor = 1.0!
        Me.slbMod.BlendPosition = 0.5!
        Me.slbMod.BorderWidth = 1.0!
        Me.slbMod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slbMod.Location = New System.Drawing.Point(568, 70)
        Me.slbMod.Name = "slbMod"
        Me.slbMod.PreventMouseWheelScroll = False
        Me.slbMod.ShowAsNormalLabel = False
        Me.slbMod.Size = New System.Drawing.Size(70, 14)
        Me.slbMod.TabIndex = 299
        Me.slbMod.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slbMod.TextMarginHorizontal = 0
        Me.slbMod.TextMarginVertical = 0
        Me.slbMod.VarName = "Mod BR"
        '
        '_ShapeControl65
        '
        Me._ShapeControl65.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl65.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl65.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl65.BorderWidth = 3
        Me._ShapeControl65.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl65.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl65.Location = New System.Drawing.Point(565, 85)
        Me._ShapeControl65.Name = "_ShapeControl65"
        Me._ShapeControl65.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl65.Size = New System.Drawing.Size(265, 1)
        Me._ShapeControl65.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl65.TabIndex = 298
        Me._ShapeControl65.UseGradient = False
        '
        'MyPanel8
        '
        Me.MyPanel8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel8.BlendFactor = 1.0!
        Me.MyPanel8.BlendPosition = 0.5!
        Me.MyPanel8.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel8.BorderWidth = 1.0!
        Me.MyPanel8.Curvature = 8
        Me.MyPanel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel8.Location = New System.Drawing.Point(840, 77)
        Me.MyPanel8.Name = "MyPanel8"
        Me.MyPanel8.PreventMouseWheelScroll = False
        Me.MyPanel8.Size = New System.Drawing.Size(56, 17)
        Me.MyPanel8.TabIndex = 296
        Me.MyPanel8.Text = "IF OUT"
        Me.MyPanel8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel8.TextMarginHorizontal = -1
        Me.MyPanel8.TextMarginVertical = 0
        '
        '_ShapeControl64
        '
        Me._ShapeControl64.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl64.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl64.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl64.BorderWidth = 4
        Me._ShapeControl64.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl64.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl64.Location = New System.Drawing.Point(831, 81)
        Me._ShapeControl64.Name = "_ShapeControl64"
        Me._ShapeControl64.Shape = MyControls.ShapeControl.ShapeType.Tri_Backwards_Right
        Me._ShapeControl64.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl64.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl64.TabIndex = 297
        Me._ShapeControl64.UseGradient = False
        '
        'pnlDemodulatorM
        '
        Me.pnlDemodulatorM.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlDemodulatorM.BackColor = System.Drawing.Color.SandyBrown
        Me.pnlDemodulatorM.BlendFactor = 1.0!
        Me.pnlDemodulatorM.BlendPosition = 0.5!
        Me.pnlDemodulatorM.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlDemodulatorM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDemodulatorM.BorderWidth = 1.5!
        Me.pnlDemodulatorM.Controls.Add(Me.Unm4ConstControlM)
        Me.pnlDemodulatorM.Controls.Add(Me.Label4)
        Me.pnlDemodulatorM.Controls.Add(Me.slblGI)
        Me.pnlDemodulatorM.Controls.Add(Me.lblGI)
        Me.pnlDemodulatorM.Controls.Add(Me.slblViterbi)
        Me.pnlDemodulatorM.Controls.Add(Me.lblViterbi)
        Me.pnlDemodulatorM.Controls.Add(Me.slblConst)
        Me.pnlDemodulatorM.Controls.Add(Me.lblConst)
        Me.pnlDemodulatorM.Controls.Add(Me.slblDemodStateM)
        Me.pnlDemodulatorM.Curvature = 4
        Me.pnlDemodulatorM.Enabled = False
        Me.pnlDemodulatorM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDemodulatorM.Location = New System.Drawing.Point(624, 100)
        Me.pnlDemodulatorM.Name = "pnlDemodulatorM"
        Me.pnlDemodulatorM.PreventMouseWheelScroll = False
        Me.pnlDemodulatorM.Size = New System.Drawing.Size(202, 113)
        Me.pnlDemodulatorM.TabIndex = 295
        Me.pnlDemodulatorM.Text = "DEMODULATOR M"
        Me.pnlDemodulatorM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlDemodulatorM.TextMarginHorizontal = -18
        Me.pnlDemodulatorM.TextMarginVertical = 7
        '
        'Unm4ConstControlM
        '
        Me.Unm4ConstControlM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Unm4ConstControlM.BackColor = System.Drawing.Color.SandyBrown
        Me.Unm4ConstControlM.CurrentConst = Nothing
        Me.Unm4ConstControlM.Location = New System.Drawing.Point(146, 8)
        Me.Unm4ConstControlM.MaxConstOrder = 1024
        Me.Unm4ConstControlM.MinConstOrder = 4
        Me.Unm4ConstControlM.Name = "Unm4ConstControlM"
        Me.Unm4ConstControlM.Size = New System.Drawing.Size(50, 97)
        Me.Unm4ConstControlM.TabIndex = 900
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 311
        Me.Label4.Text = "State"
        '
        'slblGI
        '
        Me.slblGI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.slblGI.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblGI.BlendFactor = 1.0!
        Me.slblGI.BlendPosition = 0.5!
        Me.slblGI.BorderWidth = 1.0!
        Me.slblGI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblGI.Location = New System.Drawing.Point(61, 91)
        Me.slblGI.Margin = New System.Windows.Forms.Padding(1)
        Me.slblGI.Name = "slblGI"
        Me.slblGI.PreventMouseWheelScroll = False
        Me.slblGI.ShowAsNormalLabel = False
        Me.slblGI.Size = New System.Drawing.Size(76, 14)
        Me.slblGI.TabIndex = 309
        Me.slblGI.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblGI.TextMarginHorizontal = 0
        Me.slblGI.TextMarginVertical = 0
        Me.slblGI.VarName = "MER M 24h"
        '
        'lblGI
        '
        Me.lblGI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGI.AutoSize = True
        Me.lblGI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGI.Location = New System.Drawing.Point(8, 91)
        Me.lblGI.Name = "lblGI"
        Me.lblGI.Size = New System.Drawing.Size(52, 13)
        Me.lblGI.TabIndex = 310
        Me.lblGI.Text = "MER 24h"
        '
        'slblViterbi
        '
        Me.slblViterbi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.slblViterbi.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblViterbi.BlendFactor = 1.0!
        Me.slblViterbi.BlendPosition = 0.5!
        Me.slblViterbi.BorderWidth = 1.0!
        Me.slblViterbi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblViterbi.Location = New System.Drawing.Point(61, 75)
        Me.slblViterbi.Margin = New System.Windows.Forms.Padding(1)
        Me.slblViterbi.Name = "slblViterbi"
        Me.slblViterbi.PreventMouseWheelScroll = False
        Me.slblViterbi.ShowAsNormalLabel = False
        Me.slblViterbi.Size = New System.Drawing.Size(76, 14)
        Me.slblViterbi.TabIndex = 307
        Me.slblViterbi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblViterbi.TextMarginHorizontal = 0
        Me.slblViterbi.TextMarginVertical = 0
        Me.slblViterbi.VarName = "MER M 15m"
        '
        'lblViterbi
        '
        Me.lblViterbi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblViterbi.AutoSize = True
        Me.lblViterbi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViterbi.Location = New System.Drawing.Point(8, 75)
        Me.lblViterbi.Name = "lblViterbi"
        Me.lblViterbi.Size = New System.Drawing.Size(54, 13)
        Me.lblViterbi.TabIndex = 308
        Me.lblViterbi.Text = "MER 15m"
        '
        'slblConst
        '
        Me.slblConst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.slblConst.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblConst.BlendFactor = 1.0!
        Me.slblConst.BlendPosition = 0.5!
        Me.slblConst.BorderWidth = 1.0!
        Me.slblConst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblConst.Location = New System.Drawing.Point(61, 59)
        Me.slblConst.Margin = New System.Windows.Forms.Padding(1)
        Me.slblConst.Name = "slblConst"
        Me.slblConst.PreventMouseWheelScroll = False
        Me.slblConst.ShowAsNormalLabel = False
        Me.slblConst.Size = New System.Drawing.Size(76, 14)
        Me.slblConst.TabIndex = 291
        Me.slblConst.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblConst.TextMarginHorizontal = 0
        Me.slblConst.TextMarginVertical = 0
        Me.slblConst.VarName = "MER M"
        '
        'lblConst
        '
        Me.lblConst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblConst.AutoSize = True
        Me.lblConst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConst.Location = New System.Drawing.Point(8, 59)
        Me.lblConst.Name = "lblConst"
        Me.lblConst.Size = New System.Drawing.Size(31, 13)
        Me.lblConst.TabIndex = 306
        Me.lblConst.Text = "MER"
        '
        'slblDemodStateM
        '
        Me.slblDemodStateM.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblDemodStateM.BlendFactor = 1.0!
        Me.slblDemodStateM.BlendPosition = 0.5!
        Me.slblDemodStateM.BorderWidth = 1.0!
        Me.slblDemodStateM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblDemodStateM.Location = New System.Drawing.Point(61, 26)
        Me.slblDemodStateM.Name = "slblDemodStateM"
        Me.slblDemodStateM.PreventMouseWheelScroll = False
        Me.slblDemodStateM.ShowAsNormalLabel = False
        Me.slblDemodStateM.Size = New System.Drawing.Size(76, 14)
        Me.slblDemodStateM.TabIndex = 290
        Me.slblDemodStateM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblDemodStateM.TextMarginHorizontal = 0
        Me.slblDemodStateM.TextMarginVertical = 0
        Me.slblDemodStateM.VarName = ""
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
        Me.pnlModulator.Controls.Add(Me.Unm4ConstControlMod)
        Me.pnlModulator.Curvature = 4
        Me.pnlModulator.Enabled = False
        Me.pnlModulator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlModulator.Location = New System.Drawing.Point(361, 29)
        Me.pnlModulator.Name = "pnlModulator"
        Me.pnlModulator.PreventMouseWheelScroll = False
        Me.pnlModulator.Size = New System.Drawing.Size(204, 113)
        Me.pnlModulator.TabIndex = 235
        Me.pnlModulator.Text = "MODULATOR"
        Me.pnlModulator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlModulator.TextMarginHorizontal = -1
        Me.pnlModulator.TextMarginVertical = 0
        '
        'Unm4ConstControlMod
        '
        Me.Unm4ConstControlMod.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Unm4ConstControlMod.BackColor = System.Drawing.Color.SandyBrown
        Me.Unm4ConstControlMod.CurrentConst = Nothing
        Me.Unm4ConstControlMod.Location = New System.Drawing.Point(148, 8)
        Me.Unm4ConstControlMod.MaxConstOrder = 1024
        Me.Unm4ConstControlMod.MinConstOrder = 4
        Me.Unm4ConstControlMod.Name = "Unm4ConstControlMod"
        Me.Unm4ConstControlMod.Size = New System.Drawing.Size(50, 97)
        Me.Unm4ConstControlMod.TabIndex = 900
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
        Me.MyPanel1.Location = New System.Drawing.Point(7, 3)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(886, 21)
        Me.MyPanel1.TabIndex = 175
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
        Me.lblBoardTemp.Location = New System.Drawing.Point(3, 4)
        Me.lblBoardTemp.Name = "lblBoardTemp"
        Me.lblBoardTemp.Size = New System.Drawing.Size(57, 13)
        Me.lblBoardTemp.TabIndex = 474
        Me.lblBoardTemp.Text = "     55,4 °C"
        Me.lblBoardTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRamDisk
        '
        Me.lblRamDisk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRamDisk.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblRamDisk.BlendFactor = 1.0!
        Me.lblRamDisk.BlendPosition = 0.5!
        Me.lblRamDisk.BorderWidth = 1.0!
        Me.lblRamDisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRamDisk.Location = New System.Drawing.Point(837, 3)
        Me.lblRamDisk.Name = "lblRamDisk"
        Me.lblRamDisk.PreventMouseWheelScroll = False
        Me.lblRamDisk.ShowAsNormalLabel = False
        Me.lblRamDisk.Size = New System.Drawing.Size(42, 14)
        Me.lblRamDisk.TabIndex = 157
        Me.lblRamDisk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblRamDisk.TextMarginHorizontal = 0
        Me.lblRamDisk.TextMarginVertical = 0
        Me.lblRamDisk.VarName = Nothing
        '
        'lblDSP
        '
        Me.lblDSP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDSP.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblDSP.BlendFactor = 1.0!
        Me.lblDSP.BlendPosition = 0.5!
        Me.lblDSP.BorderWidth = 1.0!
        Me.lblDSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSP.Location = New System.Drawing.Point(570, 3)
        Me.lblDSP.Name = "lblDSP"
        Me.lblDSP.PreventMouseWheelScroll = False
        Me.lblDSP.ShowAsNormalLabel = False
        Me.lblDSP.Size = New System.Drawing.Size(42, 14)
        Me.lblDSP.TabIndex = 160
        Me.lblDSP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDSP.TextMarginHorizontal = 0
        Me.lblDSP.TextMarginVertical = 0
        Me.lblDSP.VarName = Nothing
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(540, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "DSP"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(786, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 156
        Me.Label6.Text = "RamDisk"
        '
        'lblFPGA
        '
        Me.lblFPGA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFPGA.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblFPGA.BlendFactor = 1.0!
        Me.lblFPGA.BlendPosition = 0.5!
        Me.lblFPGA.BorderWidth = 1.0!
        Me.lblFPGA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFPGA.Location = New System.Drawing.Point(654, 3)
        Me.lblFPGA.Name = "lblFPGA"
        Me.lblFPGA.PreventMouseWheelScroll = False
        Me.lblFPGA.ShowAsNormalLabel = False
        Me.lblFPGA.Size = New System.Drawing.Size(42, 14)
        Me.lblFPGA.TabIndex = 159
        Me.lblFPGA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFPGA.TextMarginHorizontal = 0
        Me.lblFPGA.TextMarginVertical = 0
        Me.lblFPGA.VarName = Nothing
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(618, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "FPGA"
        '
        'lblCPLD
        '
        Me.lblCPLD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCPLD.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblCPLD.BlendFactor = 1.0!
        Me.lblCPLD.BlendPosition = 0.5!
        Me.lblCPLD.BorderWidth = 1.0!
        Me.lblCPLD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPLD.Location = New System.Drawing.Point(738, 3)
        Me.lblCPLD.Name = "lblCPLD"
        Me.lblCPLD.PreventMouseWheelScroll = False
        Me.lblCPLD.ShowAsNormalLabel = False
        Me.lblCPLD.Size = New System.Drawing.Size(42, 14)
        Me.lblCPLD.TabIndex = 158
        Me.lblCPLD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblCPLD.TextMarginHorizontal = 0
        Me.lblCPLD.TextMarginVertical = 0
        Me.lblCPLD.VarName = Nothing
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(702, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 155
        Me.Label3.Text = "CPLD"
        '
        'Unm4PanelPort9
        '
        Me.Unm4PanelPort9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Unm4PanelPort9.Enabled = False
        Me.Unm4PanelPort9.Location = New System.Drawing.Point(5, 342)
        Me.Unm4PanelPort9.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4PanelPort9.Name = "Unm4PanelPort9"
        Me.Unm4PanelPort9.OutputActive = False
        Me.Unm4PanelPort9.SfpIndex = 9
        Me.Unm4PanelPort9.Size = New System.Drawing.Size(204, 59)
        Me.Unm4PanelPort9.TabIndex = 901
        '
        'MyPanel7
        '
        Me.MyPanel7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel7.BackColor = System.Drawing.Color.LightSkyBlue
        Me.MyPanel7.BlendFactor = 1.0!
        Me.MyPanel7.BlendPosition = 0.5!
        Me.MyPanel7.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel7.BorderWidth = 1.5!
        Me.MyPanel7.Controls.Add(Me.StateLabel4)
        Me.MyPanel7.Controls.Add(Me.StateLabel5)
        Me.MyPanel7.Controls.Add(Me.Label10)
        Me.MyPanel7.Controls.Add(Me.StateLabel6)
        Me.MyPanel7.Controls.Add(Me.Label11)
        Me.MyPanel7.Controls.Add(Me.StateLabel7)
        Me.MyPanel7.Controls.Add(Me.Label12)
        Me.MyPanel7.Curvature = 4
        Me.MyPanel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel7.Location = New System.Drawing.Point(443, 177)
        Me.MyPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.MyPanel7.Name = "MyPanel7"
        Me.MyPanel7.PreventMouseWheelScroll = False
        Me.MyPanel7.Size = New System.Drawing.Size(131, 79)
        Me.MyPanel7.TabIndex = 818
        Me.MyPanel7.Text = "BCH"
        Me.MyPanel7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel7.TextMarginHorizontal = 0
        Me.MyPanel7.TextMarginVertical = 7
        '
        'StateLabel4
        '
        Me.StateLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel4.BlendFactor = 1.0!
        Me.StateLabel4.BlendPosition = 0.5!
        Me.StateLabel4.BorderWidth = 1.0!
        Me.StateLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel4.Location = New System.Drawing.Point(55, 25)
        Me.StateLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.StateLabel4.Name = "StateLabel4"
        Me.StateLabel4.PreventMouseWheelScroll = False
        Me.StateLabel4.ShowAsNormalLabel = False
        Me.StateLabel4.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel4.TabIndex = 317
        Me.StateLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel4.TextMarginHorizontal = 0
        Me.StateLabel4.TextMarginVertical = 0
        Me.StateLabel4.VarName = "BCH BER"
        '
        'StateLabel5
        '
        Me.StateLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel5.BlendFactor = 1.0!
        Me.StateLabel5.BlendPosition = 0.5!
        Me.StateLabel5.BorderWidth = 1.0!
        Me.StateLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel5.Location = New System.Drawing.Point(55, 57)
        Me.StateLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.StateLabel5.Name = "StateLabel5"
        Me.StateLabel5.PreventMouseWheelScroll = False
        Me.StateLabel5.ShowAsNormalLabel = False
        Me.StateLabel5.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel5.TabIndex = 315
        Me.StateLabel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel5.TextMarginHorizontal = 0
        Me.StateLabel5.TextMarginVertical = 0
        Me.StateLabel5.VarName = "BCH BER 24h"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.TabIndex = 316
        Me.Label10.Text = "BER 24h"
        '
        'StateLabel6
        '
        Me.StateLabel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel6.BlendFactor = 1.0!
        Me.StateLabel6.BlendPosition = 0.5!
        Me.StateLabel6.BorderWidth = 1.0!
        Me.StateLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel6.Location = New System.Drawing.Point(55, 41)
        Me.StateLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.StateLabel6.Name = "StateLabel6"
        Me.StateLabel6.PreventMouseWheelScroll = False
        Me.StateLabel6.ShowAsNormalLabel = False
        Me.StateLabel6.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel6.TabIndex = 313
        Me.StateLabel6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel6.TextMarginHorizontal = 0
        Me.StateLabel6.TextMarginVertical = 0
        Me.StateLabel6.VarName = "BCH BER 15m"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 314
        Me.Label11.Text = "BER 15m"
        '
        'StateLabel7
        '
        Me.StateLabel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel7.BlendFactor = 1.0!
        Me.StateLabel7.BlendPosition = 0.5!
        Me.StateLabel7.BorderWidth = 1.0!
        Me.StateLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel7.Location = New System.Drawing.Point(55, 25)
        Me.StateLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.StateLabel7.Name = "StateLabel7"
        Me.StateLabel7.PreventMouseWheelScroll = False
        Me.StateLabel7.ShowAsNormalLabel = False
        Me.StateLabel7.Size = New System.Drawing.Size(0, 0)
        Me.StateLabel7.TabIndex = 311
        Me.StateLabel7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel7.TextMarginHorizontal = 0
        Me.StateLabel7.TextMarginVertical = 0
        Me.StateLabel7.VarName = "BCH BER"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 312
        Me.Label12.Text = "BER"
        '
        'cmsIpStatistics
        '
        Me.cmsIpStatistics.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.cmsIpStatistics.Name = "ContextMenuStrip"
        Me.cmsIpStatistics.ShowImageMargin = False
        Me.cmsIpStatistics.Size = New System.Drawing.Size(36, 4)
        '
        'MyShapeControl13
        '
        Me.MyShapeControl13.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl13.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl13.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl13.BorderWidth = 3
        Me.MyShapeControl13.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl13.Location = New System.Drawing.Point(252, 401)
        Me.MyShapeControl13.Name = "MyShapeControl13"
        Me.MyShapeControl13.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl13.Size = New System.Drawing.Size(1, 16)
        Me.MyShapeControl13.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl13.TabIndex = 913
        Me.MyShapeControl13.UseGradient = False
        '
        'Unm4Panel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Unm4Panel"
        Me.Panel1.ResumeLayout(False)
        Me.MyPanel3.ResumeLayout(False)
        Me.pnlDemodulatorD.ResumeLayout(False)
        Me.pnlDemodulatorD.PerformLayout()
        Me.BkgPanel9.ResumeLayout(False)
        Me.BkgPanel9.PerformLayout()
        Me.pnlIfRouter.ResumeLayout(False)
        Me.pnlIpSwitch.ResumeLayout(False)
        Me.pnlSTM1.ResumeLayout(False)
        Me.BkgPanel8.ResumeLayout(False)
        Me.BkgPanel8.PerformLayout()
        Me.pnlDemodulatorM.ResumeLayout(False)
        Me.pnlDemodulatorM.PerformLayout()
        Me.pnlModulator.ResumeLayout(False)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.MyPanel7.ResumeLayout(False)
        Me.MyPanel7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
