<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class LocalPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pctTS = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pctRadioLink = New System.Windows.Forms.PictureBox()
        Me.txtLatitude = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLongitude = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtElevation = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pctGPS = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblRfLevel = New System.Windows.Forms.Label()
        Me.lblMER = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tmrFreeze = New System.Windows.Forms.Timer(Me.components)
        Me.vbrMer = New MyControls.ValueBar()
        Me.vbrRfLevel = New MyControls.ValueBar()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pctHead = New System.Windows.Forms.PictureBox()
        Me.lblPanOffset = New System.Windows.Forms.Label()
        Me.lblTiltOffset = New System.Windows.Forms.Label()
        Me.lblPanValue = New System.Windows.Forms.Label()
        Me.lblTiltValue = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.bgwSnmpSet = New System.ComponentModel.BackgroundWorker()
        Me.knbTiltOffset = New MyControls.Knob()
        Me.knbPanOffset = New MyControls.Knob()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.tmrManual = New System.Windows.Forms.Timer(Me.components)
        Me.btnOff = New MyControls.MyButton()
        Me.btnPark = New MyControls.MyButton()
        Me.btnMan = New MyControls.MyButton()
        Me.btnGPS = New MyControls.MyButton()
        Me.btnManualStep = New MyControls.MyButton()
        Me.btnTiltMinus = New MyControls.MyButton()
        Me.btnTiltPlus = New MyControls.MyButton()
        Me.btnPanPlus = New MyControls.MyButton()
        Me.btnPanMinus = New MyControls.MyButton()
        Me.tmrSnmp = New System.Windows.Forms.Timer(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tslImage = New System.Windows.Forms.ToolStripLabel()
        Me.tsbPersistence = New System.Windows.Forms.ToolStripButton()
        Me.tsbDirection = New System.Windows.Forms.ToolStripButton()
        Me.PanControl1 = New MiveTro.PanControl()
        Me.TiltControl1 = New MiveTro.TiltControl()
        Me.pnlPanTiltController = New System.Windows.Forms.Panel()
        Me.btnGPSLL = New MyControls.MyButton()
        CType(Me.pctTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctRadioLink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctGPS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctHead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlPanTiltController.SuspendLayout()
        Me.SuspendLayout()
        '
        'pctTS
        '
        Me.pctTS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pctTS.Image = My.Resources.Resources.black
        Me.pctTS.Location = New System.Drawing.Point(140, 124)
        Me.pctTS.Name = "pctTS"
        Me.pctTS.Size = New System.Drawing.Size(16, 16)
        Me.pctTS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctTS.TabIndex = 3
        Me.pctTS.TabStop = False
        Me.pctTS.Tag = "black"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(156, 126)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "TS"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(201, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "VHF/UHF"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(3, 203)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(254, 1)
        Me.Panel1.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(2, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Pan"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(129, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Tilt"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(2, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Level"
        '
        'pctRadioLink
        '
        Me.pctRadioLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pctRadioLink.Image = My.Resources.Resources.black
        Me.pctRadioLink.Location = New System.Drawing.Point(185, 124)
        Me.pctRadioLink.Name = "pctRadioLink"
        Me.pctRadioLink.Size = New System.Drawing.Size(16, 16)
        Me.pctRadioLink.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctRadioLink.TabIndex = 11
        Me.pctRadioLink.TabStop = False
        Me.pctRadioLink.Tag = "black"
        '
        'txtLatitude
        '
        Me.txtLatitude.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLatitude.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLatitude.Location = New System.Drawing.Point(5, 43)
        Me.txtLatitude.Name = "txtLatitude"
        Me.txtLatitude.ReadOnly = True
        Me.txtLatitude.Size = New System.Drawing.Size(100, 20)
        Me.txtLatitude.TabIndex = 13
        Me.txtLatitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(2, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Latitude"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(112, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Longitude"
        '
        'txtLongitude
        '
        Me.txtLongitude.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLongitude.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLongitude.Location = New System.Drawing.Point(115, 43)
        Me.txtLongitude.Name = "txtLongitude"
        Me.txtLongitude.ReadOnly = True
        Me.txtLongitude.Size = New System.Drawing.Size(100, 20)
        Me.txtLongitude.TabIndex = 15
        Me.txtLongitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(2, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Altitude"
        '
        'txtElevation
        '
        Me.txtElevation.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtElevation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtElevation.Location = New System.Drawing.Point(5, 81)
        Me.txtElevation.Name = "txtElevation"
        Me.txtElevation.ReadOnly = True
        Me.txtElevation.Size = New System.Drawing.Size(70, 20)
        Me.txtElevation.TabIndex = 17
        Me.txtElevation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(5, 112)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(254, 1)
        Me.Panel2.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(21, 126)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "GPS"
        '
        'pctGPS
        '
        Me.pctGPS.Image = My.Resources.Resources.black
        Me.pctGPS.Location = New System.Drawing.Point(5, 124)
        Me.pctGPS.Name = "pctGPS"
        Me.pctGPS.Size = New System.Drawing.Size(16, 16)
        Me.pctGPS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctGPS.TabIndex = 19
        Me.pctGPS.TabStop = False
        Me.pctGPS.Tag = "black"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(2, 177)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "MER"
        '
        'lblRfLevel
        '
        Me.lblRfLevel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRfLevel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRfLevel.Location = New System.Drawing.Point(182, 154)
        Me.lblRfLevel.Name = "lblRfLevel"
        Me.lblRfLevel.Size = New System.Drawing.Size(74, 13)
        Me.lblRfLevel.TabIndex = 23
        Me.lblRfLevel.Text = "-40.0 dBm"
        Me.lblRfLevel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMER
        '
        Me.lblMER.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMER.Location = New System.Drawing.Point(182, 177)
        Me.lblMER.Name = "lblMER"
        Me.lblMER.Size = New System.Drawing.Size(74, 13)
        Me.lblMER.TabIndex = 24
        Me.lblMER.Text = "37.0 dB"
        Me.lblMER.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(98, 174)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 13)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Offset"
        '
        'tmrFreeze
        '
        Me.tmrFreeze.Interval = 1000
        '
        'vbrMer
        '
        Me.vbrMer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.vbrMer.BackColor = System.Drawing.Color.Transparent
        Me.vbrMer.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.vbrMer.ColorChangeMode = MyControls.ValueBar.NeroBarColorChangeModes.AutoLinearLuminosity
        Me.vbrMer.DecimalPlaces = 1
        Me.vbrMer.Location = New System.Drawing.Point(36, 176)
        Me.vbrMer.MaxValue = 50.0R
        Me.vbrMer.Name = "vbrMer"
        Me.vbrMer.Orientation = MyControls.ValueBar.ValueBarOrientation.LeftToRight
        Me.vbrMer.Segment1Color = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.vbrMer.Segment2Color = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.vbrMer.Segment2StartThreshold = 20.0R
        Me.vbrMer.Segment3Color = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.vbrMer.Segment3StartThreshold = 50.0R
        Me.vbrMer.SegmentCount = MyControls.ValueBar.NeroBarSegments.Two
        Me.vbrMer.ShowValue = False
        Me.vbrMer.Size = New System.Drawing.Size(160, 15)
        Me.vbrMer.TabIndex = 21
        Me.vbrMer.Text = "ValueBar1"
        Me.vbrMer.Unit = "dB"
        '
        'vbrRfLevel
        '
        Me.vbrRfLevel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.vbrRfLevel.BackColor = System.Drawing.Color.Transparent
        Me.vbrRfLevel.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.vbrRfLevel.ColorChangeMode = MyControls.ValueBar.NeroBarColorChangeModes.AutoLinearLuminosity
        Me.vbrRfLevel.DecimalPlaces = 1
        Me.vbrRfLevel.Location = New System.Drawing.Point(36, 153)
        Me.vbrRfLevel.MaxValue = -10.0R
        Me.vbrRfLevel.MinValue = -100.0R
        Me.vbrRfLevel.Name = "vbrRfLevel"
        Me.vbrRfLevel.Orientation = MyControls.ValueBar.ValueBarOrientation.LeftToRight
        Me.vbrRfLevel.Segment1Color = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.vbrRfLevel.Segment2StartThreshold = -70.0R
        Me.vbrRfLevel.Segment3Color = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.vbrRfLevel.Segment3StartThreshold = -40.0R
        Me.vbrRfLevel.ShowValue = False
        Me.vbrRfLevel.Size = New System.Drawing.Size(160, 15)
        Me.vbrRfLevel.TabIndex = 2
        Me.vbrRfLevel.Text = "ValueBar1"
        Me.vbrRfLevel.Unit = "dBm"
        Me.vbrRfLevel.Value = -50.0R
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(22, 217)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "HEAD"
        '
        'pctHead
        '
        Me.pctHead.Image = My.Resources.Resources.black
        Me.pctHead.Location = New System.Drawing.Point(5, 215)
        Me.pctHead.Name = "pctHead"
        Me.pctHead.Size = New System.Drawing.Size(16, 16)
        Me.pctHead.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctHead.TabIndex = 34
        Me.pctHead.TabStop = False
        Me.pctHead.Tag = "black"
        '
        'lblPanOffset
        '
        Me.lblPanOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPanOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPanOffset.Location = New System.Drawing.Point(29, 173)
        Me.lblPanOffset.Name = "lblPanOffset"
        Me.lblPanOffset.Size = New System.Drawing.Size(68, 16)
        Me.lblPanOffset.TabIndex = 47
        Me.lblPanOffset.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTiltOffset
        '
        Me.lblTiltOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTiltOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTiltOffset.Location = New System.Drawing.Point(133, 173)
        Me.lblTiltOffset.Name = "lblTiltOffset"
        Me.lblTiltOffset.Size = New System.Drawing.Size(68, 16)
        Me.lblTiltOffset.TabIndex = 48
        Me.lblTiltOffset.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPanValue
        '
        Me.lblPanValue.BackColor = System.Drawing.SystemColors.Info
        Me.lblPanValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPanValue.Location = New System.Drawing.Point(29, 40)
        Me.lblPanValue.Name = "lblPanValue"
        Me.lblPanValue.Size = New System.Drawing.Size(50, 16)
        Me.lblPanValue.TabIndex = 49
        Me.lblPanValue.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTiltValue
        '
        Me.lblTiltValue.BackColor = System.Drawing.SystemColors.Info
        Me.lblTiltValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTiltValue.Location = New System.Drawing.Point(151, 40)
        Me.lblTiltValue.Name = "lblTiltValue"
        Me.lblTiltValue.Size = New System.Drawing.Size(50, 16)
        Me.lblTiltValue.TabIndex = 50
        Me.lblTiltValue.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(81, 28)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(9, 1)
        Me.Panel3.TabIndex = 78
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(115, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1, 19)
        Me.Panel4.TabIndex = 79
        '
        'knbTiltOffset
        '
        Me.knbTiltOffset.Location = New System.Drawing.Point(133, 192)
        Me.knbTiltOffset.Loop = False
        Me.knbTiltOffset.Max = 90.0R
        Me.knbTiltOffset.Min = -90.0R
        Me.knbTiltOffset.Name = "knbTiltOffset"
        Me.knbTiltOffset.PixelSensitivity = 3
        Me.knbTiltOffset.Size = New System.Drawing.Size(68, 16)
        Me.knbTiltOffset.Step = 0.1R
        Me.knbTiltOffset.TabIndex = 74
        Me.knbTiltOffset.Text = "Knob2"
        Me.knbTiltOffset.Value = 0.0R
        Me.knbTiltOffset.WheelAxe = MyControls.Knob.Orientation.Horizontal
        '
        'knbPanOffset
        '
        Me.knbPanOffset.Location = New System.Drawing.Point(29, 192)
        Me.knbPanOffset.Loop = False
        Me.knbPanOffset.Max = 180.0R
        Me.knbPanOffset.Min = -180.0R
        Me.knbPanOffset.Name = "knbPanOffset"
        Me.knbPanOffset.PixelSensitivity = 3
        Me.knbPanOffset.Size = New System.Drawing.Size(68, 16)
        Me.knbPanOffset.Step = 0.1R
        Me.knbPanOffset.TabIndex = 73
        Me.knbPanOffset.Text = "Knob1"
        Me.knbPanOffset.Value = 0.0R
        Me.knbPanOffset.WheelAxe = MyControls.Knob.Orientation.Horizontal
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(140, 28)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(9, 1)
        Me.Panel5.TabIndex = 79
        '
        'tmrManual
        '
        Me.tmrManual.Interval = 800
        '
        'btnOff
        '
        Me.btnOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOff.Location = New System.Drawing.Point(65, 215)
        Me.btnOff.Name = "btnOff"
        Me.btnOff.Size = New System.Drawing.Size(36, 18)
        Me.btnOff.TabIndex = 94
        Me.btnOff.Text = "Off"
        Me.btnOff.UseVisualStyleBackColor = True
        '
        'btnPark
        '
        Me.btnPark.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPark.Location = New System.Drawing.Point(100, 215)
        Me.btnPark.Name = "btnPark"
        Me.btnPark.Size = New System.Drawing.Size(36, 18)
        Me.btnPark.TabIndex = 93
        Me.btnPark.Text = "Park"
        Me.btnPark.UseVisualStyleBackColor = True
        '
        'btnMan
        '
        Me.btnMan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMan.Location = New System.Drawing.Point(135, 215)
        Me.btnMan.Name = "btnMan"
        Me.btnMan.Size = New System.Drawing.Size(36, 18)
        Me.btnMan.TabIndex = 92
        Me.btnMan.Text = "Man"
        Me.btnMan.UseVisualStyleBackColor = True
        '
        'btnGPS
        '
        Me.btnGPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGPS.Location = New System.Drawing.Point(170, 215)
        Me.btnGPS.Name = "btnGPS"
        Me.btnGPS.Size = New System.Drawing.Size(36, 18)
        Me.btnGPS.TabIndex = 91
        Me.btnGPS.Text = "GPS"
        Me.btnGPS.UseVisualStyleBackColor = True
        '
        'btnManualStep
        '
        Me.btnManualStep.Location = New System.Drawing.Point(92, 19)
        Me.btnManualStep.Name = "btnManualStep"
        Me.btnManualStep.Size = New System.Drawing.Size(46, 18)
        Me.btnManualStep.TabIndex = 90
        Me.btnManualStep.Text = "Coarse"
        Me.btnManualStep.UseVisualStyleBackColor = True
        '
        'btnTiltMinus
        '
        Me.btnTiltMinus.Image = My.Resources.Resources.down
        Me.btnTiltMinus.Location = New System.Drawing.Point(177, 19)
        Me.btnTiltMinus.Name = "btnTiltMinus"
        Me.btnTiltMinus.Size = New System.Drawing.Size(24, 18)
        Me.btnTiltMinus.TabIndex = 89
        Me.btnTiltMinus.UseVisualStyleBackColor = True
        '
        'btnTiltPlus
        '
        Me.btnTiltPlus.Image = My.Resources.Resources.up
        Me.btnTiltPlus.Location = New System.Drawing.Point(151, 19)
        Me.btnTiltPlus.Name = "btnTiltPlus"
        Me.btnTiltPlus.Size = New System.Drawing.Size(24, 18)
        Me.btnTiltPlus.TabIndex = 88
        Me.btnTiltPlus.UseVisualStyleBackColor = True
        '
        'btnPanPlus
        '
        Me.btnPanPlus.Image = My.Resources.Resources.right
        Me.btnPanPlus.Location = New System.Drawing.Point(55, 19)
        Me.btnPanPlus.Name = "btnPanPlus"
        Me.btnPanPlus.Size = New System.Drawing.Size(24, 18)
        Me.btnPanPlus.TabIndex = 87
        Me.btnPanPlus.UseVisualStyleBackColor = True
        '
        'btnPanMinus
        '
        Me.btnPanMinus.Image = My.Resources.Resources.left
        Me.btnPanMinus.Location = New System.Drawing.Point(29, 19)
        Me.btnPanMinus.Name = "btnPanMinus"
        Me.btnPanMinus.Size = New System.Drawing.Size(24, 18)
        Me.btnPanMinus.TabIndex = 86
        Me.btnPanMinus.UseVisualStyleBackColor = True
        '
        'tmrSnmp
        '
        Me.tmrSnmp.Interval = 800
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(78, 83)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 13)
        Me.Label13.TabIndex = 95
        Me.Label13.Text = "a.s.l."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.DimGray
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslImage, Me.tsbPersistence, Me.tsbDirection})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(260, 25)
        Me.ToolStrip1.TabIndex = 96
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tslImage
        '
        Me.tslImage.ForeColor = System.Drawing.Color.White
        Me.tslImage.Margin = New System.Windows.Forms.Padding(3, 1, 0, 2)
        Me.tslImage.Name = "tslImage"
        Me.tslImage.Size = New System.Drawing.Size(35, 22)
        Me.tslImage.Text = "Local"
        '
        'tsbPersistence
        '
        Me.tsbPersistence.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbPersistence.CheckOnClick = True
        Me.tsbPersistence.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPersistence.Image = My.Resources.Resources.persistence_track_white
        Me.tsbPersistence.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPersistence.Name = "tsbPersistence"
        Me.tsbPersistence.Size = New System.Drawing.Size(23, 22)
        Me.tsbPersistence.ToolTipText = "Show track persistence"
        '
        'tsbDirection
        '
        Me.tsbDirection.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbDirection.CheckOnClick = True
        Me.tsbDirection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDirection.Image = My.Resources.Resources.direction_white
        Me.tsbDirection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDirection.Name = "tsbDirection"
        Me.tsbDirection.Size = New System.Drawing.Size(23, 22)
        Me.tsbDirection.ToolTipText = "Rotate point according to its movement direction"
        '
        'PanControl1
        '
        Me.PanControl1.Angle = 0!
        Me.PanControl1.AngleMax = 360.0!
        Me.PanControl1.AngleMin = 0!
        Me.PanControl1.AngleWraps = True
        Me.PanControl1.CircleMode = MyControls.CircleControl.ReferenceMode.Clock
        Me.PanControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanControl1.CursorCanDrag = System.Windows.Forms.Cursors.Hand
        Me.PanControl1.CursorCannotDrag = System.Windows.Forms.Cursors.Default
        Me.PanControl1.CursorDragging = Nothing
        Me.PanControl1.FixedBackground = False
        Me.PanControl1.Location = New System.Drawing.Point(2, 62)
        Me.PanControl1.MajorTickColor = System.Drawing.Color.Black
        Me.PanControl1.MajorTicks = 8
        Me.PanControl1.MajorTickSize = 8.0!
        Me.PanControl1.MajorTickStart = 33.0!
        Me.PanControl1.MajorTickThickness = 1.0!
        Me.PanControl1.MinorTickColor = System.Drawing.Color.Black
        Me.PanControl1.MinorTickSize = 5.0!
        Me.PanControl1.MinorTicksPerMajorTick = 10
        Me.PanControl1.MinorTickStart = 33.0!
        Me.PanControl1.MinorTickThickness = 1.0!
        Me.PanControl1.MovementSmoothingEnable = True
        Me.PanControl1.Name = "PanControl1"
        Me.PanControl1.Size = New System.Drawing.Size(124, 103)
        Me.PanControl1.SizeMode = MyControls.CircleControl.SizeAspect.Square
        Me.PanControl1.Smoothing = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.PanControl1.TabIndex = 39
        Me.PanControl1.TickEndAngle = 360.0R
        Me.PanControl1.TickStartAngle = 0.0R
        '
        'TiltControl1
        '
        Me.TiltControl1.Angle = 0!
        Me.TiltControl1.AngleMax = 360.0!
        Me.TiltControl1.AngleMin = 0!
        Me.TiltControl1.AngleWraps = True
        Me.TiltControl1.BufferTime = 800
        Me.TiltControl1.CircleMode = MyControls.CircleControl.ReferenceMode.Latecomers
        Me.TiltControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TiltControl1.CursorCanDrag = System.Windows.Forms.Cursors.Hand
        Me.TiltControl1.CursorCannotDrag = System.Windows.Forms.Cursors.Default
        Me.TiltControl1.CursorDragging = Nothing
        Me.TiltControl1.FixedBackground = False
        Me.TiltControl1.Location = New System.Drawing.Point(116, 62)
        Me.TiltControl1.MajorTickColor = System.Drawing.Color.Black
        Me.TiltControl1.MajorTicks = 5
        Me.TiltControl1.MajorTickSize = 8.0!
        Me.TiltControl1.MajorTickStart = 33.0!
        Me.TiltControl1.MajorTickThickness = 1.0!
        Me.TiltControl1.MinorTickColor = System.Drawing.Color.Black
        Me.TiltControl1.MinorTickSize = 5.0!
        Me.TiltControl1.MinorTicksPerMajorTick = 10
        Me.TiltControl1.MinorTickStart = 33.0!
        Me.TiltControl1.MinorTickThickness = 1.0!
        Me.TiltControl1.MovementSmoothingEnable = True
        Me.TiltControl1.Name = "TiltControl1"
        Me.TiltControl1.Size = New System.Drawing.Size(101, 103)
        Me.TiltControl1.SizeMode = MyControls.CircleControl.SizeAspect.Square
        Me.TiltControl1.Smoothing = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.TiltControl1.TabIndex = 40
        Me.TiltControl1.TickEndAngle = 90.0R
        Me.TiltControl1.TickStartAngle = -90.0R
        '
        'pnlPanTiltController
        '
        Me.pnlPanTiltController.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPanTiltController.Controls.Add(Me.btnManualStep)
        Me.pnlPanTiltController.Controls.Add(Me.knbTiltOffset)
        Me.pnlPanTiltController.Controls.Add(Me.knbPanOffset)
        Me.pnlPanTiltController.Controls.Add(Me.PanControl1)
        Me.pnlPanTiltController.Controls.Add(Me.Panel3)
        Me.pnlPanTiltController.Controls.Add(Me.lblTiltValue)
        Me.pnlPanTiltController.Controls.Add(Me.Panel4)
        Me.pnlPanTiltController.Controls.Add(Me.lblPanValue)
        Me.pnlPanTiltController.Controls.Add(Me.Label3)
        Me.pnlPanTiltController.Controls.Add(Me.Panel5)
        Me.pnlPanTiltController.Controls.Add(Me.lblTiltOffset)
        Me.pnlPanTiltController.Controls.Add(Me.Label4)
        Me.pnlPanTiltController.Controls.Add(Me.btnPanMinus)
        Me.pnlPanTiltController.Controls.Add(Me.lblPanOffset)
        Me.pnlPanTiltController.Controls.Add(Me.btnTiltMinus)
        Me.pnlPanTiltController.Controls.Add(Me.btnPanPlus)
        Me.pnlPanTiltController.Controls.Add(Me.btnTiltPlus)
        Me.pnlPanTiltController.Controls.Add(Me.Label11)
        Me.pnlPanTiltController.Controls.Add(Me.TiltControl1)
        Me.pnlPanTiltController.Location = New System.Drawing.Point(38, 235)
        Me.pnlPanTiltController.Name = "pnlPanTiltController"
        Me.pnlPanTiltController.Size = New System.Drawing.Size(220, 218)
        Me.pnlPanTiltController.TabIndex = 97
        '
        'btnGPSLL
        '
        Me.btnGPSLL.Location = New System.Drawing.Point(205, 215)
        Me.btnGPSLL.Name = "btnGPSLL"
        Me.btnGPSLL.Size = New System.Drawing.Size(50, 18)
        Me.btnGPSLL.TabIndex = 98
        Me.btnGPSLL.Text = "GPS LL"
        Me.btnGPSLL.UseVisualStyleBackColor = True
        '
        'LocalPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Controls.Add(Me.btnGPSLL)
        Me.Controls.Add(Me.pnlPanTiltController)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.pctHead)
        Me.Controls.Add(Me.btnOff)
        Me.Controls.Add(Me.btnPark)
        Me.Controls.Add(Me.btnMan)
        Me.Controls.Add(Me.vbrRfLevel)
        Me.Controls.Add(Me.btnGPS)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.pctTS)
        Me.Controls.Add(Me.txtElevation)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLongitude)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtLatitude)
        Me.Controls.Add(Me.pctRadioLink)
        Me.Controls.Add(Me.pctGPS)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.vbrMer)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblMER)
        Me.Controls.Add(Me.lblRfLevel)
        Me.Name = "LocalPanel"
        Me.Size = New System.Drawing.Size(260, 453)
        CType(Me.pctTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctRadioLink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctGPS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctHead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlPanTiltController.ResumeLayout(False)
        Me.pnlPanTiltController.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents vbrRfLevel As MyControls.ValueBar
    Friend WithEvents pctTS As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pctRadioLink As System.Windows.Forms.PictureBox
    Friend WithEvents txtLatitude As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLongitude As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtElevation As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pctGPS As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents vbrMer As MyControls.ValueBar
    Friend WithEvents lblRfLevel As System.Windows.Forms.Label
    Friend WithEvents lblMER As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tmrFreeze As System.Windows.Forms.Timer
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pctHead As System.Windows.Forms.PictureBox
    Friend WithEvents TiltControl1 As MiveTro.TiltControl
    Friend WithEvents PanControl1 As MiveTro.PanControl
    Friend WithEvents lblPanOffset As System.Windows.Forms.Label
    Friend WithEvents lblTiltOffset As System.Windows.Forms.Label
    Friend WithEvents lblPanValue As System.Windows.Forms.Label
    Friend WithEvents lblTiltValue As System.Windows.Forms.Label
    Friend WithEvents knbTiltOffset As MyControls.Knob
    Friend WithEvents knbPanOffset As MyControls.Knob
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents bgwSnmpSet As System.ComponentModel.BackgroundWorker
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents tmrManual As System.Windows.Forms.Timer
    Friend WithEvents btnPanMinus As MyControls.MyButton
    Friend WithEvents btnPanPlus As MyControls.MyButton
    Friend WithEvents btnTiltPlus As MyControls.MyButton
    Friend WithEvents btnTiltMinus As MyControls.MyButton
    Friend WithEvents btnManualStep As MyControls.MyButton
    Friend WithEvents btnGPS As MyControls.MyButton
    Friend WithEvents btnMan As MyControls.MyButton
    Friend WithEvents btnPark As MyControls.MyButton
    Friend WithEvents btnOff As MyControls.MyButton
    Friend WithEvents tmrSnmp As System.Windows.Forms.Timer
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tslImage As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbDirection As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPersistence As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlPanTiltController As System.Windows.Forms.Panel
    Friend WithEvents btnGPSLL As MyControls.MyButton

End Class
