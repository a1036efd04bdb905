Partial Class GPS8Panel
    Inherits GraphicPanel

    Friend WithEvents MyShapeControl43 As MyShapeControl
    Friend WithEvents MyShapeControl42 As MyShapeControl
    Friend WithEvents MyShapeControl41 As MyShapeControl
    Friend WithEvents MyShapeControl25 As MyShapeControl
    Friend WithEvents MyPanel20 As MyControls.MyPanel
    Friend WithEvents MyShapeControl26 As MyShapeControl
    Friend WithEvents MyShapeControl27 As MyShapeControl
    Friend WithEvents MyPanel21 As MyControls.MyPanel
    Friend WithEvents MyShapeControl28 As MyShapeControl
    Friend WithEvents MyShapeControl29 As MyShapeControl
    Friend WithEvents MyPanel22 As MyControls.MyPanel
    Friend WithEvents MyShapeControl30 As MyShapeControl
    Friend WithEvents MyShapeControl31 As MyShapeControl
    Friend WithEvents MyPanel23 As MyControls.MyPanel
    Friend WithEvents MyShapeControl32 As MyShapeControl
    Friend WithEvents MyShapeControl33 As MyShapeControl
    Friend WithEvents MyPanel24 As MyControls.MyPanel
    Friend WithEvents MyShapeControl34 As MyShapeControl
    Friend WithEvents MyShapeControl35 As MyShapeControl
    Friend WithEvents MyPanel25 As MyControls.MyPanel
    Friend WithEvents MyShapeControl36 As MyShapeControl
    Friend WithEvents MyShapeControl37 As MyShapeControl
    Friend WithEvents MyPanel26 As MyControls.MyPanel
    Friend WithEvents MyShapeControl38 As MyShapeControl
    Friend WithEvents MyShapeControl39 As MyShapeControl
    Friend WithEvents MyPanel27 As MyControls.MyPanel
    Friend WithEvents MyShapeControl40 As MyShapeControl
    Friend WithEvents MyPanel28 As MyControls.MyPanel
    Friend WithEvents MyShapeControl24 As MyShapeControl
    Friend WithEvents MyShapeControl23 As MyShapeControl
    Friend WithEvents MyShapeControl15 As MyShapeControl
    Friend WithEvents MyPanel10 As MyControls.MyPanel
    Friend WithEvents MyShapeControl16 As MyShapeControl
    Friend WithEvents MyShapeControl17 As MyShapeControl
    Friend WithEvents MyPanel11 As MyControls.MyPanel
    Friend WithEvents MyShapeControl18 As MyShapeControl
    Friend WithEvents MyShapeControl19 As MyShapeControl
    Friend WithEvents MyPanel12 As MyControls.MyPanel
    Friend WithEvents MyShapeControl20 As MyShapeControl
    Friend WithEvents MyShapeControl21 As MyShapeControl
    Friend WithEvents MyPanel13 As MyControls.MyPanel
    Friend WithEvents MyShapeControl22 As MyShapeControl
    Friend WithEvents MyShapeControl11 As MyShapeControl
    Friend WithEvents MyPanel8 As MyControls.MyPanel
    Friend WithEvents MyShapeControl12 As MyShapeControl
    Friend WithEvents MyShapeControl13 As MyShapeControl
    Friend WithEvents MyPanel9 As MyControls.MyPanel
    Friend WithEvents MyShapeControl14 As MyShapeControl
    Friend WithEvents MyShapeControl9 As MyShapeControl
    Friend WithEvents MyPanel7 As MyControls.MyPanel
    Friend WithEvents MyShapeControl10 As MyShapeControl
    Friend WithEvents MyShapeControl8 As MyShapeControl
    Friend WithEvents MyPanel6 As MyControls.MyPanel
    Friend WithEvents MyShapeControl7 As MyShapeControl
    Friend WithEvents MyPanel4 As MyControls.MyPanel
    Friend WithEvents pnlModIn As MyControls.MyPanel
    Friend WithEvents sbtAuto As SetButton
    Friend WithEvents slblRefState As StateLabel
    Friend WithEvents MyShapeControl5 As MyShapeControl
    Friend WithEvents StateLabel8 As StateLabel
    Friend WithEvents MyShapeControl3 As MyShapeControl
    Friend WithEvents MyShapeControl4 As MyShapeControl
    Friend WithEvents pnlRouter As MyControls.MyPanel
    Friend WithEvents trPanel As System.Windows.Forms.Label
    Friend WithEvents ExtOutputPort As OutputPort
    Friend WithEvents RefInputPort As InputPort
    Friend WithEvents GpsOutputPort As OutputPort
    Friend WithEvents MyShapeControl1 As MyShapeControl
    Friend WithEvents MyShapeControl2 As MyShapeControl
    Friend WithEvents MyPanel3 As MyControls.MyPanel
    Friend WithEvents StateLabel7 As StateLabel
    Friend WithEvents _ShapeControl9 As MyShapeControl
    Friend WithEvents _ShapeControl10 As MyShapeControl
    Friend WithEvents StateLabel6 As StateLabel
    Friend WithEvents pnlGPS As MyControls.MyPanel
    'The layout of the panel: reference router, settings, VCXO gauge, 10 MHz and 1PPS outputs,
    'satellites with their polar chart, and the board's versions.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tmrPaintConnections = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPaintConnections.Interval = 10
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Size = New System.Drawing.Size(900, 560)
        Me.Panel1.Name = "Panel1"
        Me.Controls.Add(Me.Panel1)
        Me.pnlRouter = New MyControls.MyPanel()
        Me.pnlRouter.Location = New System.Drawing.Point(10, 10)
        Me.pnlRouter.Size = New System.Drawing.Size(300, 190)
        Me.pnlRouter.Name = "pnlRouter"
        Me.pnlRouter.Text = "Reference"
        Me.pnlRouter.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlRouter.BorderColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.pnlRouter)
        Me.trPanel = New System.Windows.Forms.Label()
        Me.trPanel.Location = New System.Drawing.Point(32, 25)
        Me.trPanel.Size = New System.Drawing.Size(236, 125)
        Me.trPanel.Name = "trPanel"
        Me.trPanel.BackColor = System.Drawing.Color.LightYellow
        Me.trPanel.Text = "Router"
        Me.trPanel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlRouter.Controls.Add(Me.trPanel)
        Me.GpsOutputPort = New OutputPort()
        Me.GpsOutputPort.Location = New System.Drawing.Point(10, 50)
        Me.GpsOutputPort.Size = New System.Drawing.Size(20, 10)
        Me.GpsOutputPort.Name = "GpsOutputPort"
        Me.GpsOutputPort.PortName = "GPS"
        Me.GpsOutputPort.PortColor = System.Drawing.Color.DodgerBlue
        Me.GpsOutputPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.pnlRouter.Controls.Add(Me.GpsOutputPort)
        Me.ExtOutputPort = New OutputPort()
        Me.ExtOutputPort.Location = New System.Drawing.Point(10, 110)
        Me.ExtOutputPort.Size = New System.Drawing.Size(20, 10)
        Me.ExtOutputPort.Name = "ExtOutputPort"
        Me.ExtOutputPort.PortName = "Ext"
        Me.ExtOutputPort.PortColor = System.Drawing.Color.Orange
        Me.ExtOutputPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.pnlRouter.Controls.Add(Me.ExtOutputPort)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label7.Location = New System.Drawing.Point(10, 35)
        Me.Label7.Size = New System.Drawing.Size(40, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "GPS"
        Me.pnlRouter.Controls.Add(Me.Label7)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label8.Location = New System.Drawing.Point(10, 95)
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Ext"
        Me.pnlRouter.Controls.Add(Me.Label8)
        Me.RefInputPort = New InputPort()
        Me.RefInputPort.Location = New System.Drawing.Point(270, 80)
        Me.RefInputPort.Size = New System.Drawing.Size(20, 10)
        Me.RefInputPort.Name = "RefInputPort"
        Me.RefInputPort.PortName = "Ref"
        Me.RefInputPort.ConnectionFrom = "None"
        Me.RefInputPort.PortColor = System.Drawing.Color.Transparent
        Me.RefInputPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.pnlRouter.Controls.Add(Me.RefInputPort)
        Me.sbtAuto = New SetButton()
        Me.sbtAuto.Location = New System.Drawing.Point(10, 160)
        Me.sbtAuto.Size = New System.Drawing.Size(60, 20)
        Me.sbtAuto.Name = "sbtAuto"
        Me.sbtAuto.Text = "Auto"
        Me.pnlRouter.Controls.Add(Me.sbtAuto)
        Me.pctAutoIndicator = New System.Windows.Forms.PictureBox()
        Me.pctAutoIndicator.Location = New System.Drawing.Point(76, 165)
        Me.pctAutoIndicator.Size = New System.Drawing.Size(11, 11)
        Me.pctAutoIndicator.Name = "pctAutoIndicator"
        Me.pctAutoIndicator.Image = My.Resources.black11
        Me.pnlRouter.Controls.Add(Me.pctAutoIndicator)
        Me.slblRefState = New StateLabel()
        Me.slblRefState.Location = New System.Drawing.Point(100, 161)
        Me.slblRefState.Size = New System.Drawing.Size(190, 18)
        Me.slblRefState.Name = "slblRefState"
        Me.slblRefState.VarName = "Ref State"
        Me.pnlRouter.Controls.Add(Me.slblRefState)
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.MyPanel1.Location = New System.Drawing.Point(10, 210)
        Me.MyPanel1.Size = New System.Drawing.Size(300, 110)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Text = "Settings"
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel1.BorderColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.MyPanel1)
        Me.slblOutMode = New StateLabel()
        Me.slblOutMode.Location = New System.Drawing.Point(10, 28)
        Me.slblOutMode.Size = New System.Drawing.Size(170, 18)
        Me.slblOutMode.Name = "slblOutMode"
        Me.slblOutMode.VarName = "Out Mode"
        Me.MyPanel1.Controls.Add(Me.slblOutMode)
        Me.slblSelMode = New StateLabel()
        Me.slblSelMode.Location = New System.Drawing.Point(10, 52)
        Me.slblSelMode.Size = New System.Drawing.Size(170, 18)
        Me.slblSelMode.Name = "slblSelMode"
        Me.slblSelMode.VarName = "Sel Mode"
        Me.MyPanel1.Controls.Add(Me.slblSelMode)
        Me.slblTimeout = New StateLabel()
        Me.slblTimeout.Location = New System.Drawing.Point(10, 76)
        Me.slblTimeout.Size = New System.Drawing.Size(170, 18)
        Me.slblTimeout.Name = "slblTimeout"
        Me.slblTimeout.VarName = "Timeout"
        Me.MyPanel1.Controls.Add(Me.slblTimeout)
        Me.sbtGeneralSettings = New SetButton()
        Me.sbtGeneralSettings.Location = New System.Drawing.Point(190, 28)
        Me.sbtGeneralSettings.Size = New System.Drawing.Size(100, 20)
        Me.sbtGeneralSettings.Name = "sbtGeneralSettings"
        Me.sbtGeneralSettings.Text = "General"
        Me.MyPanel1.Controls.Add(Me.sbtGeneralSettings)
        Me.sbtGpsReceiver = New SetButton()
        Me.sbtGpsReceiver.Location = New System.Drawing.Point(190, 52)
        Me.sbtGpsReceiver.Size = New System.Drawing.Size(100, 20)
        Me.sbtGpsReceiver.Name = "sbtGpsReceiver"
        Me.sbtGpsReceiver.Text = "GPS Receiver"
        Me.MyPanel1.Controls.Add(Me.sbtGpsReceiver)
        Me.sbtATD = New SetButton()
        Me.sbtATD.Location = New System.Drawing.Point(190, 76)
        Me.sbtATD.Size = New System.Drawing.Size(100, 20)
        Me.sbtATD.Name = "sbtATD"
        Me.sbtATD.Text = "ATD"
        Me.MyPanel1.Controls.Add(Me.sbtATD)
        Me.MyPanel2 = New MyControls.MyPanel()
        Me.MyPanel2.Location = New System.Drawing.Point(10, 330)
        Me.MyPanel2.Size = New System.Drawing.Size(300, 65)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Text = "VCXO"
        Me.MyPanel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel2.BorderColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.MyPanel2)
        Me.LinearGaugeControl1 = New MyControls.LinearGaugeControl()
        Me.LinearGaugeControl1.Location = New System.Drawing.Point(10, 28)
        Me.LinearGaugeControl1.Size = New System.Drawing.Size(280, 28)
        Me.LinearGaugeControl1.Name = "LinearGaugeControl1"
        Me.MyPanel2.Controls.Add(Me.LinearGaugeControl1)
        Me.MyPanel3 = New MyControls.MyPanel()
        Me.MyPanel3.Location = New System.Drawing.Point(10, 405)
        Me.MyPanel3.Size = New System.Drawing.Size(300, 105)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.Text = "Outputs"
        Me.MyPanel3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel3.BorderColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.MyPanel3)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label9.Location = New System.Drawing.Point(10, 28)
        Me.Label9.Size = New System.Drawing.Size(60, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "10 MHz"
        Me.MyPanel3.Controls.Add(Me.Label9)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label10.Location = New System.Drawing.Point(10, 52)
        Me.Label10.Size = New System.Drawing.Size(60, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "1PPS"
        Me.MyPanel3.Controls.Add(Me.Label10)
        Me.pct10MHz1 = New System.Windows.Forms.PictureBox()
        Me.pct10MHz1.Location = New System.Drawing.Point(70, 30)
        Me.pct10MHz1.Size = New System.Drawing.Size(11, 11)
        Me.pct10MHz1.Name = "pct10MHz1"
        Me.pct10MHz1.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct10MHz1)
        Me.pct1PPS1 = New System.Windows.Forms.PictureBox()
        Me.pct1PPS1.Location = New System.Drawing.Point(70, 54)
        Me.pct1PPS1.Size = New System.Drawing.Size(11, 11)
        Me.pct1PPS1.Name = "pct1PPS1"
        Me.pct1PPS1.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct1PPS1)
        Me.pct10MHz2 = New System.Windows.Forms.PictureBox()
        Me.pct10MHz2.Location = New System.Drawing.Point(92, 30)
        Me.pct10MHz2.Size = New System.Drawing.Size(11, 11)
        Me.pct10MHz2.Name = "pct10MHz2"
        Me.pct10MHz2.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct10MHz2)
        Me.pct1PPS2 = New System.Windows.Forms.PictureBox()
        Me.pct1PPS2.Location = New System.Drawing.Point(92, 54)
        Me.pct1PPS2.Size = New System.Drawing.Size(11, 11)
        Me.pct1PPS2.Name = "pct1PPS2"
        Me.pct1PPS2.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct1PPS2)
        Me.pct10MHz3 = New System.Windows.Forms.PictureBox()
        Me.pct10MHz3.Location = New System.Drawing.Point(114, 30)
        Me.pct10MHz3.Size = New System.Drawing.Size(11, 11)
        Me.pct10MHz3.Name = "pct10MHz3"
        Me.pct10MHz3.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct10MHz3)
        Me.pct1PPS3 = New System.Windows.Forms.PictureBox()
        Me.pct1PPS3.Location = New System.Drawing.Point(114, 54)
        Me.pct1PPS3.Size = New System.Drawing.Size(11, 11)
        Me.pct1PPS3.Name = "pct1PPS3"
        Me.pct1PPS3.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct1PPS3)
        Me.pct10MHz4 = New System.Windows.Forms.PictureBox()
        Me.pct10MHz4.Location = New System.Drawing.Point(136, 30)
        Me.pct10MHz4.Size = New System.Drawing.Size(11, 11)
        Me.pct10MHz4.Name = "pct10MHz4"
        Me.pct10MHz4.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct10MHz4)
        Me.pct1PPS4 = New System.Windows.Forms.PictureBox()
        Me.pct1PPS4.Location = New System.Drawing.Point(136, 54)
        Me.pct1PPS4.Size = New System.Drawing.Size(11, 11)
        Me.pct1PPS4.Name = "pct1PPS4"
        Me.pct1PPS4.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct1PPS4)
        Me.pct10MHz5 = New System.Windows.Forms.PictureBox()
        Me.pct10MHz5.Location = New System.Drawing.Point(158, 30)
        Me.pct10MHz5.Size = New System.Drawing.Size(11, 11)
        Me.pct10MHz5.Name = "pct10MHz5"
        Me.pct10MHz5.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct10MHz5)
        Me.pct1PPS5 = New System.Windows.Forms.PictureBox()
        Me.pct1PPS5.Location = New System.Drawing.Point(158, 54)
        Me.pct1PPS5.Size = New System.Drawing.Size(11, 11)
        Me.pct1PPS5.Name = "pct1PPS5"
        Me.pct1PPS5.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct1PPS5)
        Me.pct10MHz6 = New System.Windows.Forms.PictureBox()
        Me.pct10MHz6.Location = New System.Drawing.Point(180, 30)
        Me.pct10MHz6.Size = New System.Drawing.Size(11, 11)
        Me.pct10MHz6.Name = "pct10MHz6"
        Me.pct10MHz6.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct10MHz6)
        Me.pct1PPS6 = New System.Windows.Forms.PictureBox()
        Me.pct1PPS6.Location = New System.Drawing.Point(180, 54)
        Me.pct1PPS6.Size = New System.Drawing.Size(11, 11)
        Me.pct1PPS6.Name = "pct1PPS6"
        Me.pct1PPS6.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct1PPS6)
        Me.pct10MHz7 = New System.Windows.Forms.PictureBox()
        Me.pct10MHz7.Location = New System.Drawing.Point(202, 30)
        Me.pct10MHz7.Size = New System.Drawing.Size(11, 11)
        Me.pct10MHz7.Name = "pct10MHz7"
        Me.pct10MHz7.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct10MHz7)
        Me.pct1PPS7 = New System.Windows.Forms.PictureBox()
        Me.pct1PPS7.Location = New System.Drawing.Point(202, 54)
        Me.pct1PPS7.Size = New System.Drawing.Size(11, 11)
        Me.pct1PPS7.Name = "pct1PPS7"
        Me.pct1PPS7.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct1PPS7)
        Me.pct10MHz8 = New System.Windows.Forms.PictureBox()
        Me.pct10MHz8.Location = New System.Drawing.Point(224, 30)
        Me.pct10MHz8.Size = New System.Drawing.Size(11, 11)
        Me.pct10MHz8.Name = "pct10MHz8"
        Me.pct10MHz8.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct10MHz8)
        Me.pct1PPS8 = New System.Windows.Forms.PictureBox()
        Me.pct1PPS8.Location = New System.Drawing.Point(224, 54)
        Me.pct1PPS8.Size = New System.Drawing.Size(11, 11)
        Me.pct1PPS8.Name = "pct1PPS8"
        Me.pct1PPS8.Image = My.Resources.black11
        Me.MyPanel3.Controls.Add(Me.pct1PPS8)
        Me.sbt1PPS = New SetButton()
        Me.sbt1PPS.Location = New System.Drawing.Point(190, 78)
        Me.sbt1PPS.Size = New System.Drawing.Size(100, 20)
        Me.sbt1PPS.Name = "sbt1PPS"
        Me.sbt1PPS.Text = "1PPS"
        Me.MyPanel3.Controls.Add(Me.sbt1PPS)
        Me.pnlGPS = New MyControls.MyPanel()
        Me.pnlGPS.Location = New System.Drawing.Point(320, 10)
        Me.pnlGPS.Size = New System.Drawing.Size(300, 500)
        Me.pnlGPS.Name = "pnlGPS"
        Me.pnlGPS.Text = "Satellites"
        Me.pnlGPS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlGPS.BorderColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.pnlGPS)
        Me.lblSatA = New System.Windows.Forms.Label()
        Me.lblSatA.Location = New System.Drawing.Point(10, 28)
        Me.lblSatA.Size = New System.Drawing.Size(60, 16)
        Me.lblSatA.Name = "lblSatA"
        Me.lblSatA.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatA)
        Me.vslSatA = New ValueStateLabel()
        Me.vslSatA.Location = New System.Drawing.Point(75, 26)
        Me.vslSatA.Size = New System.Drawing.Size(120, 18)
        Me.vslSatA.Name = "vslSatA"
        Me.pnlGPS.Controls.Add(Me.vslSatA)
        Me.lblSatB = New System.Windows.Forms.Label()
        Me.lblSatB.Location = New System.Drawing.Point(10, 50)
        Me.lblSatB.Size = New System.Drawing.Size(60, 16)
        Me.lblSatB.Name = "lblSatB"
        Me.lblSatB.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatB)
        Me.vslSatB = New ValueStateLabel()
        Me.vslSatB.Location = New System.Drawing.Point(75, 48)
        Me.vslSatB.Size = New System.Drawing.Size(120, 18)
        Me.vslSatB.Name = "vslSatB"
        Me.pnlGPS.Controls.Add(Me.vslSatB)
        Me.lblSatC = New System.Windows.Forms.Label()
        Me.lblSatC.Location = New System.Drawing.Point(10, 72)
        Me.lblSatC.Size = New System.Drawing.Size(60, 16)
        Me.lblSatC.Name = "lblSatC"
        Me.lblSatC.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatC)
        Me.vslSatC = New ValueStateLabel()
        Me.vslSatC.Location = New System.Drawing.Point(75, 70)
        Me.vslSatC.Size = New System.Drawing.Size(120, 18)
        Me.vslSatC.Name = "vslSatC"
        Me.pnlGPS.Controls.Add(Me.vslSatC)
        Me.lblSatD = New System.Windows.Forms.Label()
        Me.lblSatD.Location = New System.Drawing.Point(10, 94)
        Me.lblSatD.Size = New System.Drawing.Size(60, 16)
        Me.lblSatD.Name = "lblSatD"
        Me.lblSatD.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatD)
        Me.vslSatD = New ValueStateLabel()
        Me.vslSatD.Location = New System.Drawing.Point(75, 92)
        Me.vslSatD.Size = New System.Drawing.Size(120, 18)
        Me.vslSatD.Name = "vslSatD"
        Me.pnlGPS.Controls.Add(Me.vslSatD)
        Me.lblSatE = New System.Windows.Forms.Label()
        Me.lblSatE.Location = New System.Drawing.Point(10, 116)
        Me.lblSatE.Size = New System.Drawing.Size(60, 16)
        Me.lblSatE.Name = "lblSatE"
        Me.lblSatE.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatE)
        Me.vslSatE = New ValueStateLabel()
        Me.vslSatE.Location = New System.Drawing.Point(75, 114)
        Me.vslSatE.Size = New System.Drawing.Size(120, 18)
        Me.vslSatE.Name = "vslSatE"
        Me.pnlGPS.Controls.Add(Me.vslSatE)
        Me.lblSatF = New System.Windows.Forms.Label()
        Me.lblSatF.Location = New System.Drawing.Point(10, 138)
        Me.lblSatF.Size = New System.Drawing.Size(60, 16)
        Me.lblSatF.Name = "lblSatF"
        Me.lblSatF.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatF)
        Me.vslSatF = New ValueStateLabel()
        Me.vslSatF.Location = New System.Drawing.Point(75, 136)
        Me.vslSatF.Size = New System.Drawing.Size(120, 18)
        Me.vslSatF.Name = "vslSatF"
        Me.pnlGPS.Controls.Add(Me.vslSatF)
        Me.lblSatG = New System.Windows.Forms.Label()
        Me.lblSatG.Location = New System.Drawing.Point(10, 160)
        Me.lblSatG.Size = New System.Drawing.Size(60, 16)
        Me.lblSatG.Name = "lblSatG"
        Me.lblSatG.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatG)
        Me.vslSatG = New ValueStateLabel()
        Me.vslSatG.Location = New System.Drawing.Point(75, 158)
        Me.vslSatG.Size = New System.Drawing.Size(120, 18)
        Me.vslSatG.Name = "vslSatG"
        Me.pnlGPS.Controls.Add(Me.vslSatG)
        Me.lblSatH = New System.Windows.Forms.Label()
        Me.lblSatH.Location = New System.Drawing.Point(10, 182)
        Me.lblSatH.Size = New System.Drawing.Size(60, 16)
        Me.lblSatH.Name = "lblSatH"
        Me.lblSatH.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatH)
        Me.vslSatH = New ValueStateLabel()
        Me.vslSatH.Location = New System.Drawing.Point(75, 180)
        Me.vslSatH.Size = New System.Drawing.Size(120, 18)
        Me.vslSatH.Name = "vslSatH"
        Me.pnlGPS.Controls.Add(Me.vslSatH)
        Me.lblSatI = New System.Windows.Forms.Label()
        Me.lblSatI.Location = New System.Drawing.Point(10, 204)
        Me.lblSatI.Size = New System.Drawing.Size(60, 16)
        Me.lblSatI.Name = "lblSatI"
        Me.lblSatI.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatI)
        Me.vslSatI = New ValueStateLabel()
        Me.vslSatI.Location = New System.Drawing.Point(75, 202)
        Me.vslSatI.Size = New System.Drawing.Size(120, 18)
        Me.vslSatI.Name = "vslSatI"
        Me.pnlGPS.Controls.Add(Me.vslSatI)
        Me.lblSatJ = New System.Windows.Forms.Label()
        Me.lblSatJ.Location = New System.Drawing.Point(10, 226)
        Me.lblSatJ.Size = New System.Drawing.Size(60, 16)
        Me.lblSatJ.Name = "lblSatJ"
        Me.lblSatJ.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatJ)
        Me.vslSatJ = New ValueStateLabel()
        Me.vslSatJ.Location = New System.Drawing.Point(75, 224)
        Me.vslSatJ.Size = New System.Drawing.Size(120, 18)
        Me.vslSatJ.Name = "vslSatJ"
        Me.pnlGPS.Controls.Add(Me.vslSatJ)
        Me.lblSatK = New System.Windows.Forms.Label()
        Me.lblSatK.Location = New System.Drawing.Point(10, 248)
        Me.lblSatK.Size = New System.Drawing.Size(60, 16)
        Me.lblSatK.Name = "lblSatK"
        Me.lblSatK.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatK)
        Me.vslSatK = New ValueStateLabel()
        Me.vslSatK.Location = New System.Drawing.Point(75, 246)
        Me.vslSatK.Size = New System.Drawing.Size(120, 18)
        Me.vslSatK.Name = "vslSatK"
        Me.pnlGPS.Controls.Add(Me.vslSatK)
        Me.lblSatL = New System.Windows.Forms.Label()
        Me.lblSatL.Location = New System.Drawing.Point(10, 270)
        Me.lblSatL.Size = New System.Drawing.Size(60, 16)
        Me.lblSatL.Name = "lblSatL"
        Me.lblSatL.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatL)
        Me.vslSatL = New ValueStateLabel()
        Me.vslSatL.Location = New System.Drawing.Point(75, 268)
        Me.vslSatL.Size = New System.Drawing.Size(120, 18)
        Me.vslSatL.Name = "vslSatL"
        Me.pnlGPS.Controls.Add(Me.vslSatL)
        Me.lblSatM = New System.Windows.Forms.Label()
        Me.lblSatM.Location = New System.Drawing.Point(10, 292)
        Me.lblSatM.Size = New System.Drawing.Size(60, 16)
        Me.lblSatM.Name = "lblSatM"
        Me.lblSatM.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatM)
        Me.vslSatM = New ValueStateLabel()
        Me.vslSatM.Location = New System.Drawing.Point(75, 290)
        Me.vslSatM.Size = New System.Drawing.Size(120, 18)
        Me.vslSatM.Name = "vslSatM"
        Me.pnlGPS.Controls.Add(Me.vslSatM)
        Me.lblSatN = New System.Windows.Forms.Label()
        Me.lblSatN.Location = New System.Drawing.Point(10, 314)
        Me.lblSatN.Size = New System.Drawing.Size(60, 16)
        Me.lblSatN.Name = "lblSatN"
        Me.lblSatN.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatN)
        Me.vslSatN = New ValueStateLabel()
        Me.vslSatN.Location = New System.Drawing.Point(75, 312)
        Me.vslSatN.Size = New System.Drawing.Size(120, 18)
        Me.vslSatN.Name = "vslSatN"
        Me.pnlGPS.Controls.Add(Me.vslSatN)
        Me.lblSatO = New System.Windows.Forms.Label()
        Me.lblSatO.Location = New System.Drawing.Point(10, 336)
        Me.lblSatO.Size = New System.Drawing.Size(60, 16)
        Me.lblSatO.Name = "lblSatO"
        Me.lblSatO.Text = "-"
        Me.pnlGPS.Controls.Add(Me.lblSatO)
        Me.vslSatO = New ValueStateLabel()
        Me.vslSatO.Location = New System.Drawing.Point(75, 334)
        Me.vslSatO.Size = New System.Drawing.Size(120, 18)
        Me.vslSatO.Name = "vslSatO"
        Me.pnlGPS.Controls.Add(Me.vslSatO)
        Me.pnlTrackingSat = New MyControls.MyPanel()
        Me.pnlTrackingSat.Location = New System.Drawing.Point(205, 30)
        Me.pnlTrackingSat.Size = New System.Drawing.Size(14, 12)
        Me.pnlTrackingSat.Name = "pnlTrackingSat"
        Me.pnlTrackingSat.BackColor = System.Drawing.Color.LimeGreen
        Me.pnlGPS.Controls.Add(Me.pnlTrackingSat)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label11.Location = New System.Drawing.Point(222, 28)
        Me.Label11.Size = New System.Drawing.Size(75, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Tracking"
        Me.pnlGPS.Controls.Add(Me.Label11)
        Me.pnlNotTrackingSat = New MyControls.MyPanel()
        Me.pnlNotTrackingSat.Location = New System.Drawing.Point(205, 52)
        Me.pnlNotTrackingSat.Size = New System.Drawing.Size(14, 12)
        Me.pnlNotTrackingSat.Name = "pnlNotTrackingSat"
        Me.pnlNotTrackingSat.BackColor = System.Drawing.Color.Silver
        Me.pnlGPS.Controls.Add(Me.pnlNotTrackingSat)
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label12.Location = New System.Drawing.Point(222, 50)
        Me.Label12.Size = New System.Drawing.Size(75, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Not tracking"
        Me.pnlGPS.Controls.Add(Me.Label12)
        Me.StateLabel24 = New StateLabel()
        Me.StateLabel24.Location = New System.Drawing.Point(10, 370)
        Me.StateLabel24.Size = New System.Drawing.Size(280, 18)
        Me.StateLabel24.Name = "StateLabel24"
        Me.StateLabel24.VarName = "Sat"
        Me.pnlGPS.Controls.Add(Me.StateLabel24)
        Me.StateLabel1 = New StateLabel()
        Me.StateLabel1.Location = New System.Drawing.Point(10, 394)
        Me.StateLabel1.Size = New System.Drawing.Size(280, 18)
        Me.StateLabel1.Name = "StateLabel1"
        Me.StateLabel1.VarName = "Local Lat"
        Me.pnlGPS.Controls.Add(Me.StateLabel1)
        Me.StateLabel2 = New StateLabel()
        Me.StateLabel2.Location = New System.Drawing.Point(10, 418)
        Me.StateLabel2.Size = New System.Drawing.Size(280, 18)
        Me.StateLabel2.Name = "StateLabel2"
        Me.StateLabel2.VarName = "Local Long"
        Me.pnlGPS.Controls.Add(Me.StateLabel2)
        Me.StateLabel3 = New StateLabel()
        Me.StateLabel3.Location = New System.Drawing.Point(10, 442)
        Me.StateLabel3.Size = New System.Drawing.Size(280, 18)
        Me.StateLabel3.Name = "StateLabel3"
        Me.StateLabel3.VarName = "Local Alt"
        Me.pnlGPS.Controls.Add(Me.StateLabel3)
        Me.PolarChart1 = New PolarChart()
        Me.PolarChart1.Location = New System.Drawing.Point(630, 10)
        Me.PolarChart1.Size = New System.Drawing.Size(260, 260)
        Me.PolarChart1.Name = "PolarChart1"
        Me.Panel1.Controls.Add(Me.PolarChart1)
        Me.MyPanel4 = New MyControls.MyPanel()
        Me.MyPanel4.Location = New System.Drawing.Point(630, 280)
        Me.MyPanel4.Size = New System.Drawing.Size(260, 150)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.Text = "Board"
        Me.MyPanel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel4.BorderColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.MyPanel4)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label1.Location = New System.Drawing.Point(10, 25)
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Temp"
        Me.MyPanel4.Controls.Add(Me.Label1)
        Me.lblBoardTemp = New System.Windows.Forms.Label()
        Me.lblBoardTemp.Location = New System.Drawing.Point(75, 25)
        Me.lblBoardTemp.Size = New System.Drawing.Size(175, 16)
        Me.lblBoardTemp.Name = "lblBoardTemp"
        Me.lblBoardTemp.Text = ""
        Me.MyPanel4.Controls.Add(Me.lblBoardTemp)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label2.Location = New System.Drawing.Point(10, 45)
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "DSP"
        Me.MyPanel4.Controls.Add(Me.Label2)
        Me.lblDSP = New System.Windows.Forms.Label()
        Me.lblDSP.Location = New System.Drawing.Point(75, 45)
        Me.lblDSP.Size = New System.Drawing.Size(175, 16)
        Me.lblDSP.Name = "lblDSP"
        Me.lblDSP.Text = ""
        Me.MyPanel4.Controls.Add(Me.lblDSP)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label3.Location = New System.Drawing.Point(10, 65)
        Me.Label3.Size = New System.Drawing.Size(60, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "FPGA"
        Me.MyPanel4.Controls.Add(Me.Label3)
        Me.lblFPGA = New System.Windows.Forms.Label()
        Me.lblFPGA.Location = New System.Drawing.Point(75, 65)
        Me.lblFPGA.Size = New System.Drawing.Size(175, 16)
        Me.lblFPGA.Name = "lblFPGA"
        Me.lblFPGA.Text = ""
        Me.MyPanel4.Controls.Add(Me.lblFPGA)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label6.Location = New System.Drawing.Point(10, 85)
        Me.Label6.Size = New System.Drawing.Size(60, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "CPLD"
        Me.MyPanel4.Controls.Add(Me.Label6)
        Me.lblCPLD = New System.Windows.Forms.Label()
        Me.lblCPLD.Location = New System.Drawing.Point(75, 85)
        Me.lblCPLD.Size = New System.Drawing.Size(175, 16)
        Me.lblCPLD.Name = "lblCPLD"
        Me.lblCPLD.Text = ""
        Me.MyPanel4.Controls.Add(Me.lblCPLD)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label4.Location = New System.Drawing.Point(10, 105)
        Me.Label4.Size = New System.Drawing.Size(60, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "RamDisk"
        Me.MyPanel4.Controls.Add(Me.Label4)
        Me.lblRamDisk = New System.Windows.Forms.Label()
        Me.lblRamDisk.Location = New System.Drawing.Point(75, 105)
        Me.lblRamDisk.Size = New System.Drawing.Size(175, 16)
        Me.lblRamDisk.Name = "lblRamDisk"
        Me.lblRamDisk.Text = ""
        Me.MyPanel4.Controls.Add(Me.lblRamDisk)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label5.Location = New System.Drawing.Point(10, 125)
        Me.Label5.Size = New System.Drawing.Size(60, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "HW"
        Me.MyPanel4.Controls.Add(Me.Label5)
        Me.lblHW = New System.Windows.Forms.Label()
        Me.lblHW.Location = New System.Drawing.Point(75, 125)
        Me.lblHW.Size = New System.Drawing.Size(175, 16)
        Me.lblHW.Name = "lblHW"
        Me.lblHW.Text = ""
        Me.MyPanel4.Controls.Add(Me.lblHW)
        Me.Name = "GPS8Panel"
        Me.Size = New System.Drawing.Size(900, 560)
    End Sub

End Class
