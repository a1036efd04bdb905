Partial Class UserControl1
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.MyShapeControl7 = New MyShapeControl()
        Me.MyShapeControl6 = New MyShapeControl()
        Me.MyShapeControl5 = New MyShapeControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MyShapeControl4 = New MyShapeControl()
        Me.MyShapeControl3 = New MyShapeControl()
        Me.MyShapeControl2 = New MyShapeControl()
        Me.MyShapeControl1 = New MyShapeControl()
        Me.MyPanel47 = New MyControls.MyPanel()
        Me.MyPanel45 = New MyControls.MyPanel()
        Me.MyPanel46 = New MyControls.MyPanel()
        Me.MyPanel44 = New MyControls.MyPanel()
        Me.MyPanel43 = New MyControls.MyPanel()
        Me.MyPanel42 = New MyControls.MyPanel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.MyPanel41 = New MyControls.MyPanel()
        Me.MyPanel40 = New MyControls.MyPanel()
        Me.MyPanel39 = New MyControls.MyPanel()
        Me.MyPanel38 = New MyControls.MyPanel()
        Me.MyPanel37 = New MyControls.MyPanel()
        Me.MyPanel36 = New MyControls.MyPanel()
        Me.MyPanel35 = New MyControls.MyPanel()
        Me.MyPanel34 = New MyControls.MyPanel()
        Me.MyPanel33 = New MyControls.MyPanel()
        Me.MyPanel32 = New MyControls.MyPanel()
        Me.MyPanel29 = New MyControls.MyPanel()
        Me.MyPanel28 = New MyControls.MyPanel()
        Me.MyPanel27 = New MyControls.MyPanel()
        Me.MyPanel26 = New MyControls.MyPanel()
        Me.MyPanel25 = New MyControls.MyPanel()
        Me.MyPanel24 = New MyControls.MyPanel()
        Me.ShapeControl88 = New MyShapeControl()
        Me.ShapeControl91 = New MyShapeControl()
        Me.ShapeControl93 = New MyShapeControl()
        Me.ShapeControl95 = New MyShapeControl()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.ShapeControl97 = New MyShapeControl()
        Me.ShapeControl102 = New MyShapeControl()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.ShapeControl103 = New MyShapeControl()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.ShapeControl106 = New MyShapeControl()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.ShapeControl108 = New MyShapeControl()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.ShapeControl2 = New MyShapeControl()
        Me.ShapeControl8 = New MyShapeControl()
        Me.ShapeControl10 = New MyShapeControl()
        Me.ShapeControl39 = New MyShapeControl()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ShapeControl41 = New MyShapeControl()
        Me.ShapeControl42 = New MyShapeControl()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ShapeControl55 = New MyShapeControl()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ShapeControl84 = New MyShapeControl()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.ShapeControl86 = New MyShapeControl()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.ShapeControl9 = New MyShapeControl()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.MyPanel31 = New MyControls.MyPanel()
        Me.ShapeControl136 = New MyShapeControl()
        Me.ShapeControl135 = New MyShapeControl()
        Me.MyPanel30 = New MyControls.MyPanel()
        Me.ShapeControl134 = New MyShapeControl()
        Me.ShapeControl133 = New MyShapeControl()
        Me.ShapeControl122 = New MyShapeControl()
        Me.ShapeControl120 = New MyShapeControl()
        Me.ShapeControl5 = New MyShapeControl()
        Me.MyPanel7 = New MyControls.MyPanel()
        Me.MyPanel8 = New MyControls.MyPanel()
        Me.ShapeControl113 = New MyShapeControl()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.StateLabel1 = New StateLabel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.StateLabel5 = New StateLabel()
        Me.StateLabel8 = New StateLabel()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.StateLabel4 = New StateLabel()
        Me.SetButton1 = New SetButton()
        Me.StateLabel6 = New StateLabel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.StateLabel7 = New StateLabel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.MyPanel10 = New MyControls.MyPanel()
        Me.SetButton3 = New SetButton()
        Me.StateLabel9 = New StateLabel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.StateLabel11 = New StateLabel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.StateLabel12 = New StateLabel()
        Me.StateLabel13 = New StateLabel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ShapeControl4 = New MyShapeControl()
        Me.ShapeControl3 = New MyShapeControl()
        Me.ShapeControl104 = New MyShapeControl()
        Me.MyComboBox7 = New MyComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ShapeControl105 = New MyShapeControl()
        Me.StateLabel2 = New StateLabel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.StateLabel3 = New StateLabel()
        Me.slblLevR = New StateLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ShapeControl107 = New MyShapeControl()
        Me.slblLevL = New StateLabel()
        Me.ShapeControl109 = New MyShapeControl()
        Me.MyPanel9 = New MyControls.MyPanel()
        Me.SetButton2 = New SetButton()
        Me.StateLabel10 = New StateLabel()
        Me.MyPanel6 = New MyControls.MyPanel()
        Me.sbnScaler1 = New SetButton()
        Me.slblScalerState = New StateLabel()
        Me.ShapeControl111 = New MyShapeControl()
        Me.ShapeControl7 = New MyShapeControl()
        Me.ShapeControl112 = New MyShapeControl()
        Me.ShapeControl114 = New MyShapeControl()
        Me.ShapeControl116 = New MyShapeControl()
        Me.ShapeControl118 = New MyShapeControl()
        Me.MyPanel23 = New MyControls.MyPanel()
        Me.ShapeControl101 = New MyShapeControl()
        Me.ShapeControl100 = New MyShapeControl()
        Me.ShapeControl99 = New MyShapeControl()
        Me.ShapeControl98 = New MyShapeControl()
        Me.MyComboBox6 = New MyComboBox()
        Me.ShapeControl83 = New MyShapeControl()
        Me.ShapeControl85 = New MyShapeControl()
        Me.ShapeControl87 = New MyShapeControl()
        Me.ShapeControl89 = New MyShapeControl()
        Me.ShapeControl6 = New MyControls.ShapeControl()
        Me.ShapeControl90 = New MyShapeControl()
        Me.ShapeControl92 = New MyShapeControl()
        Me.ShapeControl94 = New MyShapeControl()
        Me.ShapeControl96 = New MyShapeControl()
        Me.ShapeControl82 = New MyShapeControl()
        Me.ShapeControl81 = New MyShapeControl()
        Me.ShapeControl80 = New MyShapeControl()
        Me.ShapeControl79 = New MyShapeControl()
        Me.ShapeControl78 = New MyShapeControl()
        Me.ShapeControl77 = New MyShapeControl()
        Me.ShapeControl76 = New MyShapeControl()
        Me.ShapeControl74 = New MyShapeControl()
        Me.MyComboBox5 = New MyComboBox()
        Me.ShapeControl75 = New MyShapeControl()
        Me.ShapeControl71 = New MyShapeControl()
        Me.ShapeControl73 = New MyShapeControl()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ShapeControl70 = New MyShapeControl()
        Me.ShapeControl69 = New MyShapeControl()
        Me.ShapeControl54 = New MyShapeControl()
        Me.ShapeControl56 = New MyShapeControl()
        Me.ShapeControl57 = New MyShapeControl()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ShapeControl63 = New MyShapeControl()
        Me.ShapeControl64 = New MyShapeControl()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ShapeControl65 = New MyShapeControl()
        Me.ShapeControl66 = New MyShapeControl()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ShapeControl67 = New MyShapeControl()
        Me.ShapeControl68 = New MyShapeControl()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.MyPanel21 = New MyControls.MyPanel()
        Me.MyPanel22 = New MyControls.MyPanel()
        Me.MyPanel19 = New MyControls.MyPanel()
        Me.MyPanel20 = New MyControls.MyPanel()
        Me.MyPanel15 = New MyControls.MyPanel()
        Me.MyPanel12 = New MyControls.MyPanel()
        Me.MyPanel11 = New MyControls.MyPanel()
        Me.ShapeControl62 = New MyShapeControl()
        Me.ShapeControl61 = New MyShapeControl()
        Me.ShapeControl60 = New MyShapeControl()
        Me.ShapeControl59 = New MyShapeControl()
        Me.ShapeControl58 = New MyShapeControl()
        Me.MyPanel17 = New MyControls.MyPanel()
        Me.pnlMPX = New MyControls.MyPanel()
        Me.SetButton4 = New SetButton()
        Me.MyPanel14 = New MyControls.MyPanel()
        Me.MyPanel13 = New MyControls.MyPanel()
        Me.ShapeControl12 = New MyShapeControl()
        Me.ShapeControl72 = New MyShapeControl()
        Me.ShapeControl43 = New MyShapeControl()
        Me.ShapeControl44 = New MyShapeControl()
        Me.MyComboBox4 = New MyComboBox()
        Me.ShapeControl48 = New MyShapeControl()
        Me.ShapeControl49 = New MyShapeControl()
        Me.ShapeControl50 = New MyShapeControl()
        Me.ShapeControl51 = New MyShapeControl()
        Me.ShapeControl52 = New MyShapeControl()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ShapeControl53 = New MyShapeControl()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ShapeControl40 = New MyShapeControl()
        Me.ShapeControl11 = New MyShapeControl()
        Me.MyComboBox3 = New MyComboBox()
        Me.ShapeControl36 = New MyShapeControl()
        Me.ShapeControl37 = New MyShapeControl()
        Me.ShapeControl38 = New MyShapeControl()
        Me.MyPanel16 = New MyControls.MyPanel()
        Me.ShapeControl45 = New MyShapeControl()
        Me.ShapeControl46 = New MyShapeControl()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ShapeControl47 = New MyShapeControl()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ShapeControl24 = New MyShapeControl()
        Me.MyComboBox2 = New MyComboBox()
        Me.ShapeControl25 = New MyShapeControl()
        Me.ShapeControl26 = New MyShapeControl()
        Me.ShapeControl27 = New MyShapeControl()
        Me.ShapeControl28 = New MyShapeControl()
        Me.ShapeControl29 = New MyShapeControl()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ShapeControl30 = New MyShapeControl()
        Me.ShapeControl31 = New MyShapeControl()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ShapeControl32 = New MyShapeControl()
        Me.ShapeControl33 = New MyShapeControl()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ShapeControl34 = New MyShapeControl()
        Me.ShapeControl35 = New MyShapeControl()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.MyComboBox1 = New MyComboBox()
        Me.ShapeControl23 = New MyShapeControl()
        Me.ShapeControl22 = New MyShapeControl()
        Me.ShapeControl21 = New MyShapeControl()
        Me.ShapeControl1 = New MyShapeControl()
        Me.ShapeControl19 = New MyShapeControl()
        Me.ShapeControl20 = New MyShapeControl()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ShapeControl17 = New MyShapeControl()
        Me.ShapeControl18 = New MyShapeControl()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ShapeControl15 = New MyShapeControl()
        Me.ShapeControl16 = New MyShapeControl()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ShapeControl14 = New MyShapeControl()
        Me.ShapeControl13 = New MyShapeControl()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.pnlEncoder = New MyControls.MyPanel()
        Me.MyPanel5 = New MyControls.MyPanel()
        Me.ShapeControl110 = New MyShapeControl()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.slblAudioR = New StateLabel()
        Me.slblAudioState = New StateLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.sbnAudioEncoder1 = New SetButton()
        Me.slblAudioBR = New StateLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.slblAudioPid = New StateLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.slblAudioL = New StateLabel()
        Me.slblAudioGrp = New StateLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pnlSFN = New MyControls.MyPanel()
        Me.sbtVideoEncoder1 = New SetButton()
        Me.slblVideoBR = New StateLabel()
        Me.lblT2MIMode = New System.Windows.Forms.Label()
        Me.slblVideoPid = New StateLabel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.slblVideoState = New StateLabel()
        Me.lblPcrPid = New StateLabel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.MyPanel3 = New MyControls.MyPanel()
        Me.MyPanel4 = New MyControls.MyPanel()
        Me.MyPanel2 = New MyControls.MyPanel()
        Me.MyPanel18 = New MyControls.MyPanel()
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.lblHW = New StateLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblFpgaV6 = New StateLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblRamDisk = New StateLabel()
        Me.lblDSP = New StateLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblBoardTemp = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFpgaS6 = New StateLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCPLD = New StateLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.pnlSfnMode = New MyControls.MyPanel()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyPanel7.SuspendLayout()
        Me.MyPanel8.SuspendLayout()
        Me.MyPanel10.SuspendLayout()
        Me.MyPanel9.SuspendLayout()
        Me.MyPanel6.SuspendLayout()
        Me.pnlMPX.SuspendLayout()
        Me.pnlEncoder.SuspendLayout()
        Me.MyPanel5.SuspendLayout()
        Me.pnlSFN.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MyShapeControl7
        '
        Me.MyShapeControl7.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl7.BorderWidth = 3
        Me.MyShapeControl7.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl7.Location = New System.Drawing.Point(640, 265)
        Me.MyShapeControl7.Name = "MyShapeControl7"
        Me.MyShapeControl7.Shape = MyControls.ShapeControl.ShapeType.rectangle
        Me.MyShapeControl7.Size = New System.Drawing.Size(9, 4)
        Me.MyShapeControl7.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl7.TabIndex = 710
        Me.MyShapeControl7.UseGradient = False
        '
        'MyShapeControl6
        '
        Me.MyShapeControl6.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl6.BorderWidth = 4
        Me.MyShapeControl6.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl6.Location = New System.Drawing.Point(816, 289)
        Me.MyShapeControl6.Name = "MyShapeControl6"
        Me.MyShapeControl6.Shape = MyControls.ShapeControl.ShapeType.left_top_arrow_round
        Me.MyShapeControl6.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl6.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl6.TabIndex = 709
        Me.MyShapeControl6.UseGradient = False
        '
        'MyShapeControl5
        '
        Me.MyShapeControl5.BackColor = System.Drawing.Color.LightYellow
        Me.MyShapeControl5.BorderColor = System.Drawing.Color.Black
        Me.MyShapeControl5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl5.BorderWidth = 2
        Me.MyShapeControl5.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl5.Location = New System.Drawing.Point(720, 229)
        Me.MyShapeControl5.Name = "MyShapeControl5"
        Me.MyShapeControl5.Shape = MyControls.ShapeControl.ShapeType.rectangle_empty
        Me.MyShapeControl5.Size = New System.Drawing.Size(22, 129)
        Me.MyShapeControl5.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl5.TabIndex = 708
        Me.MyShapeControl5.UseGradient = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.MyShapeControl7)
        Me.Panel1.Controls.Add(Me.MyShapeControl6)
        Me.Panel1.Controls.Add(Me.MyShapeControl5)
        Me.Panel1.Controls.Add(Me.MyShapeControl4)
        Me.Panel1.Controls.Add(Me.MyShapeControl3)
        Me.Panel1.Controls.Add(Me.MyShapeControl2)
        Me.Panel1.Controls.Add(Me.MyShapeControl1)
        Me.Panel1.Controls.Add(Me.MyPanel47)
        Me.Panel1.Controls.Add(Me.MyPanel45)
        Me.Panel1.Controls.Add(Me.MyPanel46)
        Me.Panel1.Controls.Add(Me.MyPanel44)
        Me.Panel1.Controls.Add(Me.MyPanel43)
        Me.Panel1.Controls.Add(Me.MyPanel42)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.MyPanel41)
        Me.Panel1.Controls.Add(Me.MyPanel40)
        Me.Panel1.Controls.Add(Me.MyPanel39)
        Me.Panel1.Controls.Add(Me.MyPanel38)
        Me.Panel1.Controls.Add(Me.MyPanel37)
        Me.Panel1.Controls.Add(Me.MyPanel36)
        Me.Panel1.Controls.Add(Me.MyPanel35)
        Me.Panel1.Controls.Add(Me.MyPanel34)
        Me.Panel1.Controls.Add(Me.MyPanel33)
        Me.Panel1.Controls.Add(Me.MyPanel32)
        Me.Panel1.Controls.Add(Me.MyPanel29)
        Me.Panel1.Controls.Add(Me.MyPanel28)
        Me.Panel1.Controls.Add(Me.MyPanel27)
        Me.Panel1.Controls.Add(Me.MyPanel26)
        Me.Panel1.Controls.Add(Me.MyPanel25)
        Me.Panel1.Controls.Add(Me.MyPanel24)
        Me.Panel1.Controls.Add(Me.ShapeControl88)
        Me.Panel1.Controls.Add(Me.ShapeControl91)
        Me.Panel1.Controls.Add(Me.ShapeControl93)
        Me.Panel1.Controls.Add(Me.ShapeControl95)
        Me.Panel1.Controls.Add(Me.Label52)
        Me.Panel1.Controls.Add(Me.ShapeControl97)
        Me.Panel1.Controls.Add(Me.ShapeControl102)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.ShapeControl103)
        Me.Panel1.Controls.Add(Me.Label54)
        Me.Panel1.Controls.Add(Me.ShapeControl106)
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.ShapeControl108)
        Me.Panel1.Controls.Add(Me.Label56)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.ShapeControl2)
        Me.Panel1.Controls.Add(Me.ShapeControl8)
        Me.Panel1.Controls.Add(Me.ShapeControl10)
        Me.Panel1.Controls.Add(Me.ShapeControl39)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.ShapeControl41)
        Me.Panel1.Controls.Add(Me.ShapeControl42)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.ShapeControl55)
        Me.Panel1.Controls.Add(Me.Label47)
        Me.Panel1.Controls.Add(Me.ShapeControl84)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.ShapeControl86)
        Me.Panel1.Controls.Add(Me.Label49)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.Label51)
        Me.Panel1.Controls.Add(Me.ShapeControl9)
        Me.Panel1.Controls.Add(Me.Label61)
        Me.Panel1.Controls.Add(Me.Label60)
        Me.Panel1.Controls.Add(Me.Label59)
        Me.Panel1.Controls.Add(Me.MyPanel31)
        Me.Panel1.Controls.Add(Me.ShapeControl136)
        Me.Panel1.Controls.Add(Me.ShapeControl135)
        Me.Panel1.Controls.Add(Me.MyPanel30)
        Me.Panel1.Controls.Add(Me.ShapeControl134)
        Me.Panel1.Controls.Add(Me.ShapeControl133)
        Me.Panel1.Controls.Add(Me.ShapeControl122)
        Me.Panel1.Controls.Add(Me.ShapeControl120)
        Me.Panel1.Controls.Add(Me.ShapeControl5)
        Me.Panel1.Controls.Add(Me.MyPanel7)
        Me.Panel1.Controls.Add(Me.ShapeControl4)
        Me.Panel1.Controls.Add(Me.ShapeControl3)
        Me.Panel1.Controls.Add(Me.ShapeControl104)
        Me.Panel1.Controls.Add(Me.MyComboBox7)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.ShapeControl105)
        Me.Panel1.Controls.Add(Me.StateLabel2)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.StateLabel3)
        Me.Panel1.Controls.Add(Me.slblLevR)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.ShapeControl107)
        Me.Panel1.Controls.Add(Me.slblLevL)
        Me.Panel1.Controls.Add(Me.ShapeControl109)
        Me.Panel1.Controls.Add(Me.MyPanel9)
        Me.Panel1.Controls.Add(Me.MyPanel6)
        Me.Panel1.Controls.Add(Me.ShapeControl111)
        Me.Panel1.Controls.Add(Me.ShapeControl7)
        Me.Panel1.Controls.Add(Me.ShapeControl112)
        Me.Panel1.Controls.Add(Me.ShapeControl114)
        Me.Panel1.Controls.Add(Me.ShapeControl116)
        Me.Panel1.Controls.Add(Me.ShapeControl118)
        Me.Panel1.Controls.Add(Me.MyPanel23)
        Me.Panel1.Controls.Add(Me.ShapeControl101)
        Me.Panel1.Controls.Add(Me.ShapeControl100)
        Me.Panel1.Controls.Add(Me.ShapeControl99)
        Me.Panel1.Controls.Add(Me.ShapeControl98)
        Me.Panel1.Controls.Add(Me.MyComboBox6)
        Me.Panel1.Controls.Add(Me.ShapeControl83)
        Me.Panel1.Controls.Add(Me.ShapeControl85)
        Me.Panel1.Controls.Add(Me.ShapeControl87)
        Me.Panel1.Controls.Add(Me.ShapeControl89)
        Me.Panel1.Controls.Add(Me.ShapeControl6)
        Me.Panel1.Controls.Add(Me.ShapeControl90)
        Me.Panel1.Controls.Add(Me.ShapeControl92)
        Me.Panel1.Controls.Add(Me.ShapeControl94)
        Me.Panel1.Controls.Add(Me.ShapeControl96)
        Me.Panel1.Controls.Add(Me.ShapeControl82)
        Me.Panel1.Controls.Add(Me.ShapeControl81)
        Me.Panel1.Controls.Add(Me.ShapeControl80)
        Me.Panel1.Controls.Add(Me.ShapeControl79)
        Me.Panel1.Controls.Add(Me.ShapeControl78)
        Me.Panel1.Controls.Add(Me.ShapeControl77)
        Me.Panel1.Controls.Add(Me.ShapeControl76)
        Me.Panel1.Controls.Add(Me.ShapeControl74)
        Me.Panel1.Controls.Add(Me.MyComboBox5)
        Me.Panel1.Controls.Add(Me.ShapeControl75)
        Me.Panel1.Controls.Add(Me.ShapeControl71)
        Me.Panel1.Controls.Add(Me.ShapeControl73)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.ShapeControl70)
        Me.Panel1.Controls.Add(Me.ShapeControl69)
        Me.Panel1.Controls.Add(Me.ShapeControl54)
        Me.Panel1.Controls.Add(Me.ShapeControl56)
        Me.Panel1.Controls.Add(Me.ShapeControl57)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.ShapeControl63)
        Me.Panel1.Controls.Add(Me.ShapeControl64)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.ShapeControl65)
        Me.Panel1.Controls.Add(Me.ShapeControl66)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.ShapeControl67)
        Me.Panel1.Controls.Add(Me.ShapeControl68)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.MyPanel21)
        Me.Panel1.Controls.Add(Me.MyPanel22)
        Me.Panel1.Controls.Add(Me.MyPanel19)
        Me.Panel1.Controls.Add(Me.MyPanel20)
        Me.Panel1.Controls.Add(Me.MyPanel15)
        Me.Panel1.Controls.Add(Me.MyPanel12)
        Me.Panel1.Controls.Add(Me.MyPanel11)
        Me.Panel1.Controls.Add(Me.ShapeControl62)
        Me.Panel1.Controls.Add(Me.ShapeControl61)
        Me.Panel1.Controls.Add(Me.ShapeControl60)
        Me.Panel1.Controls.Add(Me.ShapeControl59)
        Me.Panel1.Controls.Add(Me.ShapeControl58)
        Me.Panel1.Controls.Add(Me.MyPanel17)
        Me.Panel1.Controls.Add(Me.pnlMPX)
        Me.Panel1.Controls.Add(Me.MyPanel14)
        Me.Panel1.Controls.Add(Me.MyPanel13)
        Me.Panel1.Controls.Add(Me.ShapeControl12)
        Me.Panel1.Controls.Add(Me.ShapeControl72)
        Me.Panel1.Controls.Add(Me.ShapeControl43)
        Me.Panel1.Controls.Add(Me.ShapeControl44)
        Me.Panel1.Controls.Add(Me.MyComboBox4)
        Me.Panel1.Controls.Add(Me.ShapeControl48)
        Me.Panel1.Controls.Add(Me.ShapeControl49)
        Me.Panel1.Controls.Add(Me.ShapeControl50)
        Me.Panel1.Controls.Add(Me.ShapeControl51)
        Me.Panel1.Controls.Add(Me.ShapeControl52)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.ShapeControl53)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.ShapeControl40)
        Me.Panel1.Controls.Add(Me.ShapeControl11)
        Me.Panel1.Controls.Add(Me.MyComboBox3)
        Me.Panel1.Controls.Add(Me.ShapeControl36)
        Me.Panel1.Controls.Add(Me.ShapeControl37)
        Me.Panel1.Controls.Add(Me.ShapeControl38)
        Me.Panel1.Controls.Add(Me.MyPanel16)
        Me.Panel1.Controls.Add(Me.ShapeControl45)
        Me.Panel1.Controls.Add(Me.ShapeControl46)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.ShapeControl47)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.ShapeControl24)
        Me.Panel1.Controls.Add(Me.MyComboBox2)
        Me.Panel1.Controls.Add(Me.ShapeControl25)
        Me.Panel1.Controls.Add(Me.ShapeControl26)
        Me.Panel1.Controls.Add(Me.ShapeControl27)
        Me.Panel1.Controls.Add(Me.ShapeControl28)
        Me.Panel1.Controls.Add(Me.ShapeControl29)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.ShapeControl30)
        Me.Panel1.Controls.Add(Me.ShapeControl31)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.ShapeControl32)
        Me.Panel1.Controls.Add(Me.ShapeControl33)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.ShapeControl34)
        Me.Panel1.Controls.Add(Me.ShapeControl35)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.MyComboBox1)
        Me.Panel1.Controls.Add(Me.ShapeControl23)
        Me.Panel1.Controls.Add(Me.ShapeControl22)
        Me.Panel1.Controls.Add(Me.ShapeControl21)
        Me.Panel1.Controls.Add(Me.ShapeControl1)
        Me.Panel1.Controls.Add(Me.ShapeControl19)
        Me.Panel1.Controls.Add(Me.ShapeControl20)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.ShapeControl17)
        Me.Panel1.Controls.Add(Me.ShapeControl18)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.ShapeControl15)
        Me.Panel1.Controls.Add(Me.ShapeControl16)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.ShapeControl14)
        Me.Panel1.Controls.Add(Me.ShapeControl13)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.pnlEncoder)
        Me.Panel1.Controls.Add(Me.MyPanel3)
        Me.Panel1.Controls.Add(Me.MyPanel4)
        Me.Panel1.Controls.Add(Me.MyPanel2)
        Me.Panel1.Controls.Add(Me.MyPanel18)
        Me.Panel1.Controls.Add(Me.MyPanel1)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.pnlSfnMode)
        Me.Panel1.Location = New System.Drawing.Point(2, 0)
        Me.Panel1.MaximumSize = New System.Drawing.Size(900, 600)
        Me.Panel1.MinimumSize = New System.Drawing.Size(880, 600)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(880, 600)
        Me.Panel1.TabIndex = 169
        '
        'MyShapeControl4
        '
        Me.MyShapeControl4.BackColor = System.Drawing.Color.LightYellow
        Me.MyShapeControl4.BorderColor = System.Drawing.Color.Black
        Me.MyShapeControl4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl4.BorderWidth = 2
        Me.MyShapeControl4.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl4.Location = New System.Drawing.Point(720, 86)
        Me.MyShapeControl4.Name = "MyShapeControl4"
        Me.MyShapeControl4.Shape = MyControls.ShapeControl.ShapeType.rectangle_empty
        Me.MyShapeControl4.Size = New System.Drawing.Size(22, 129)
        Me.MyShapeControl4.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl4.TabIndex = 707
        Me.MyShapeControl4.UseGradient = False
        '
        'MyShapeControl3
        '
        Me.MyShapeControl3.BackColor = System.Drawing.Color.LightYellow
        Me.MyShapeControl3.BorderColor = System.Drawing.Color.Black
        Me.MyShapeControl3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl3.BorderWidth = 2
        Me.MyShapeControl3.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl3.Location = New System.Drawing.Point(153, 386)
        Me.MyShapeControl3.Name = "MyShapeControl3"
        Me.MyShapeControl3.Shape = MyControls.ShapeControl.ShapeType.rectangle_empty
        Me.MyShapeControl3.Size = New System.Drawing.Size(22, 61)
        Me.MyShapeControl3.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl3.TabIndex = 706
        Me.MyShapeControl3.UseGradient = False
        '
        'MyShapeControl2
        '
        Me.MyShapeControl2.BackColor = System.Drawing.Color.LightYellow
        Me.MyShapeControl2.BorderColor = System.Drawing.Color.Black
        Me.MyShapeControl2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl2.BorderWidth = 2
        Me.MyShapeControl2.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl2.Location = New System.Drawing.Point(153, 129)
        Me.MyShapeControl2.Name = "MyShapeControl2"
        Me.MyShapeControl2.Shape = MyControls.ShapeControl.ShapeType.rectangle_empty
        Me.MyShapeControl2.Size = New System.Drawing.Size(22, 61)
        Me.MyShapeControl2.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl2.TabIndex = 705
        Me.MyShapeControl2.UseGradient = False
        '
        'MyShapeControl1
        '
        Me.MyShapeControl1.BackColor = System.Drawing.Color.LightYellow
        Me.MyShapeControl1.BorderColor = System.Drawing.Color.Black
        Me.MyShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl1.BorderWidth = 2
        Me.MyShapeControl1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl1.Location = New System.Drawing.Point(153, 482)
        Me.MyShapeControl1.Name = "MyShapeControl1"
        Me.MyShapeControl1.Shape = MyControls.ShapeControl.ShapeType.rectangle_empty
        Me.MyShapeControl1.Size = New System.Drawing.Size(22, 97)
        Me.MyShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl1.TabIndex = 704
        Me.MyShapeControl1.UseGradient = False
        '
        'MyPanel47
        '
        Me.MyPanel47.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel47.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel47.Curvature = 5
        Me.MyPanel47.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel47.Location = New System.Drawing.Point(494, 65)
        Me.MyPanel47.Name = "MyPanel47"
        Me.MyPanel47.PreventMouseWheelScroll = False
        Me.MyPanel47.Size = New System.Drawing.Size(36, 12)
        Me.MyPanel47.TabIndex = 703
        Me.MyPanel47.Text = "AUDIO"
        Me.MyPanel47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel47.TextMarginHorizontal = -1
        Me.MyPanel47.TextMarginVertical = 1
        '
        'MyPanel45
        '
        Me.MyPanel45.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel45.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel45.Curvature = 5
        Me.MyPanel45.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel45.Location = New System.Drawing.Point(456, 61)
        Me.MyPanel45.Name = "MyPanel45"
        Me.MyPanel45.PreventMouseWheelScroll = False
        Me.MyPanel45.Size = New System.Drawing.Size(34, 12)
        Me.MyPanel45.TabIndex = 702
        Me.MyPanel45.Text = "SFP 4"
        Me.MyPanel45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel45.TextMarginHorizontal = -1
        Me.MyPanel45.TextMarginVertical = 1
        '
        'MyPanel46
        '
        Me.MyPanel46.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel46.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel46.Curvature = 5
        Me.MyPanel46.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel46.Location = New System.Drawing.Point(420, 61)
        Me.MyPanel46.Name = "MyPanel46"
        Me.MyPanel46.PreventMouseWheelScroll = False
        Me.MyPanel46.Size = New System.Drawing.Size(34, 12)
        Me.MyPanel46.TabIndex = 701
        Me.MyPanel46.Text = "SFP 3"
        Me.MyPanel46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel46.TextMarginHorizontal = -1
        Me.MyPanel46.TextMarginVertical = 1
        '
        'MyPanel44
        '
        Me.MyPanel44.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel44.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel44.Curvature = 5
        Me.MyPanel44.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel44.Location = New System.Drawing.Point(384, 61)
        Me.MyPanel44.Name = "MyPanel44"
        Me.MyPanel44.PreventMouseWheelScroll = False
        Me.MyPanel44.Size = New System.Drawing.Size(34, 12)
        Me.MyPanel44.TabIndex = 700
        Me.MyPanel44.Text = "SFP 2"
        Me.MyPanel44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel44.TextMarginHorizontal = -1
        Me.MyPanel44.TextMarginVertical = 1
        '
        'MyPanel43
        '
        Me.MyPanel43.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel43.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel43.Curvature = 5
        Me.MyPanel43.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel43.Location = New System.Drawing.Point(348, 61)
        Me.MyPanel43.Name = "MyPanel43"
        Me.MyPanel43.PreventMouseWheelScroll = False
        Me.MyPanel43.Size = New System.Drawing.Size(34, 12)
        Me.MyPanel43.TabIndex = 699
        Me.MyPanel43.Text = "SFP 1"
        Me.MyPanel43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel43.TextMarginHorizontal = -1
        Me.MyPanel43.TextMarginVertical = 1
        '
        'MyPanel42
        '
        Me.MyPanel42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel42.BackColor = System.Drawing.Color.LightYellow
        Me.MyPanel42.BackColor2 = System.Drawing.Color.YellowGreen
        Me.MyPanel42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel42.Curvature = 3
        Me.MyPanel42.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel42.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.MyPanel42.Location = New System.Drawing.Point(569, 418)
        Me.MyPanel42.Name = "MyPanel42"
        Me.MyPanel42.PreventMouseWheelScroll = False
        Me.MyPanel42.Size = New System.Drawing.Size(34, 12)
        Me.MyPanel42.TabIndex = 698
        Me.MyPanel42.Text = "Enable"
        Me.MyPanel42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel42.TextMarginHorizontal = 1
        Me.MyPanel42.TextMarginVertical = -1
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.ENR2
        Me.PictureBox2.Location = New System.Drawing.Point(322, 28)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(252, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 696
        Me.PictureBox2.TabStop = False
        '
        'MyPanel41
        '
        Me.MyPanel41.BackColor = System.Drawing.Color.Brown
        Me.MyPanel41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel41.Location = New System.Drawing.Point(630, 500)
        Me.MyPanel41.Name = "MyPanel41"
        Me.MyPanel41.PreventMouseWheelScroll = False
        Me.MyPanel41.Size = New System.Drawing.Size(10, 10)
        Me.MyPanel41.TabIndex = 695
        Me.MyPanel41.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel41.TextMarginHorizontal = 0
        Me.MyPanel41.TextMarginVertical = 0
        '
        'MyPanel40
        '
        Me.MyPanel40.BackColor = System.Drawing.Color.Brown
        Me.MyPanel40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel40.Location = New System.Drawing.Point(630, 262)
        Me.MyPanel40.Name = "MyPanel40"
        Me.MyPanel40.PreventMouseWheelScroll = False
        Me.MyPanel40.Size = New System.Drawing.Size(10, 10)
        Me.MyPanel40.TabIndex = 694
        Me.MyPanel40.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel40.TextMarginHorizontal = 0
        Me.MyPanel40.TextMarginVertical = 0
        '
        'MyPanel39
        '
        Me.MyPanel39.BackColor = System.Drawing.Color.Brown
        Me.MyPanel39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel39.Location = New System.Drawing.Point(630, 119)
        Me.MyPanel39.Name = "MyPanel39"
        Me.MyPanel39.PreventMouseWheelScroll = False
        Me.MyPanel39.Size = New System.Drawing.Size(10, 10)
        Me.MyPanel39.TabIndex = 693
        Me.MyPanel39.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel39.TextMarginHorizontal = 0
        Me.MyPanel39.TextMarginVertical = 0
        '
        'MyPanel38
        '
        Me.MyPanel38.BackColor = System.Drawing.Color.Brown
        Me.MyPanel38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel38.Location = New System.Drawing.Point(90, 63)
        Me.MyPanel38.Name = "MyPanel38"
        Me.MyPanel38.PreventMouseWheelScroll = False
        Me.MyPanel38.Size = New System.Drawing.Size(10, 10)
        Me.MyPanel38.TabIndex = 692
        Me.MyPanel38.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel38.TextMarginHorizontal = 0
        Me.MyPanel38.TextMarginVertical = 0
        '
        'MyPanel37
        '
        Me.MyPanel37.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyPanel37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel37.Location = New System.Drawing.Point(607, 339)
        Me.MyPanel37.Name = "MyPanel37"
        Me.MyPanel37.PreventMouseWheelScroll = False
        Me.MyPanel37.Size = New System.Drawing.Size(7, 7)
        Me.MyPanel37.TabIndex = 691
        Me.MyPanel37.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel37.TextMarginHorizontal = 0
        Me.MyPanel37.TextMarginVertical = 0
        '
        'MyPanel36
        '
        Me.MyPanel36.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyPanel36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel36.Location = New System.Drawing.Point(649, 344)
        Me.MyPanel36.Name = "MyPanel36"
        Me.MyPanel36.PreventMouseWheelScroll = False
        Me.MyPanel36.Size = New System.Drawing.Size(7, 7)
        Me.MyPanel36.TabIndex = 690
        Me.MyPanel36.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel36.TextMarginHorizontal = 0
        Me.MyPanel36.TextMarginVertical = 0
        '
        'MyPanel35
        '
        Me.MyPanel35.BackColor = System.Drawing.Color.Plum
        Me.MyPanel35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel35.Location = New System.Drawing.Point(649, 326)
        Me.MyPanel35.Name = "MyPanel35"
        Me.MyPanel35.PreventMouseWheelScroll = False
        Me.MyPanel35.Size = New System.Drawing.Size(7, 7)
        Me.MyPanel35.TabIndex = 689
        Me.MyPanel35.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel35.TextMarginHorizontal = 0
        Me.MyPanel35.TextMarginVertical = 0
        '
        'MyPanel34
        '
        Me.MyPanel34.BackColor = System.Drawing.Color.SandyBrown
        Me.MyPanel34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel34.Location = New System.Drawing.Point(649, 308)
        Me.MyPanel34.Name = "MyPanel34"
        Me.MyPanel34.PreventMouseWheelScroll = False
        Me.MyPanel34.Size = New System.Drawing.Size(7, 7)
        Me.MyPanel34.TabIndex = 688
        Me.MyPanel34.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel34.TextMarginHorizontal = 0
        Me.MyPanel34.TextMarginVertical = 0
        '
        'MyPanel33
        '
        Me.MyPanel33.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyPanel33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel33.Location = New System.Drawing.Point(649, 201)
        Me.MyPanel33.Name = "MyPanel33"
        Me.MyPanel33.PreventMouseWheelScroll = False
        Me.MyPanel33.Size = New System.Drawing.Size(7, 7)
        Me.MyPanel33.TabIndex = 687
        Me.MyPanel33.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel33.TextMarginHorizontal = 0
        Me.MyPanel33.TextMarginVertical = 0
        '
        'MyPanel32
        '
        Me.MyPanel32.BackColor = System.Drawing.Color.Plum
        Me.MyPanel32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel32.Location = New System.Drawing.Point(649, 183)
        Me.MyPanel32.Name = "MyPanel32"
        Me.MyPanel32.PreventMouseWheelScroll = False
        Me.MyPanel32.Size = New System.Drawing.Size(7, 7)
        Me.MyPanel32.TabIndex = 686
        Me.MyPanel32.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel32.TextMarginHorizontal = 0
        Me.MyPanel32.TextMarginVertical = 0
        '
        'MyPanel29
        '
        Me.MyPanel29.BackColor = System.Drawing.Color.SandyBrown
        Me.MyPanel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel29.Location = New System.Drawing.Point(649, 165)
        Me.MyPanel29.Name = "MyPanel29"
        Me.MyPanel29.PreventMouseWheelScroll = False
        Me.MyPanel29.Size = New System.Drawing.Size(7, 7)
        Me.MyPanel29.TabIndex = 685
        Me.MyPanel29.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel29.TextMarginHorizontal = 0
        Me.MyPanel29.TextMarginVertical = 0
        '
        'MyPanel28
        '
        Me.MyPanel28.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyPanel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel28.Location = New System.Drawing.Point(649, 582)
        Me.MyPanel28.Name = "MyPanel28"
        Me.MyPanel28.PreventMouseWheelScroll = False
        Me.MyPanel28.Size = New System.Drawing.Size(7, 7)
        Me.MyPanel28.TabIndex = 684
        Me.MyPanel28.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel28.TextMarginHorizontal = 0
        Me.MyPanel28.TextMarginVertical = 0
        '
        'MyPanel27
        '
        Me.MyPanel27.BackColor = System.Drawing.Color.Plum
        Me.MyPanel27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel27.Location = New System.Drawing.Point(649, 564)
        Me.MyPanel27.Name = "MyPanel27"
        Me.MyPanel27.PreventMouseWheelScroll = False
        Me.MyPanel27.Size = New System.Drawing.Size(7, 7)
        Me.MyPanel27.TabIndex = 683
        Me.MyPanel27.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel27.TextMarginHorizontal = 0
        Me.MyPanel27.TextMarginVertical = 0
        '
        'MyPanel26
        '
        Me.MyPanel26.BackColor = System.Drawing.Color.SandyBrown
        Me.MyPanel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel26.Location = New System.Drawing.Point(649, 546)
        Me.MyPanel26.Name = "MyPanel26"
        Me.MyPanel26.PreventMouseWheelScroll = False
        Me.MyPanel26.Size = New System.Drawing.Size(7, 7)
        Me.MyPanel26.TabIndex = 682
        Me.MyPanel26.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel26.TextMarginHorizontal = 0
        Me.MyPanel26.TextMarginVertical = 0
        '
        'MyPanel25
        '
        Me.MyPanel25.BackColor = System.Drawing.Color.Plum
        Me.MyPanel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel25.Location = New System.Drawing.Point(584, 468)
        Me.MyPanel25.Name = "MyPanel25"
        Me.MyPanel25.PreventMouseWheelScroll = False
        Me.MyPanel25.Size = New System.Drawing.Size(7, 7)
        Me.MyPanel25.TabIndex = 681
        Me.MyPanel25.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel25.TextMarginHorizontal = 0
        Me.MyPanel25.TextMarginVertical = 0
        '
        'MyPanel24
        '
        Me.MyPanel24.BackColor = System.Drawing.Color.SandyBrown
        Me.MyPanel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel24.Location = New System.Drawing.Point(584, 210)
        Me.MyPanel24.Name = "MyPanel24"
        Me.MyPanel24.PreventMouseWheelScroll = False
        Me.MyPanel24.Size = New System.Drawing.Size(7, 7)
        Me.MyPanel24.TabIndex = 680
        Me.MyPanel24.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel24.TextMarginHorizontal = 0
        Me.MyPanel24.TextMarginVertical = 0
        '
        'ShapeControl88
        '
        Me.ShapeControl88.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl88.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl88.BorderWidth = 3
        Me.ShapeControl88.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl88.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl88.Location = New System.Drawing.Point(640, 503)
        Me.ShapeControl88.Name = "ShapeControl88"
        Me.ShapeControl88.Shape = MyControls.ShapeControl.ShapeType.rectangle
        Me.ShapeControl88.Size = New System.Drawing.Size(9, 4)
        Me.ShapeControl88.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl88.TabIndex = 679
        Me.ShapeControl88.UseGradient = False
        '
        'ShapeControl91
        '
        Me.ShapeControl91.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl91.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl91.BorderWidth = 3
        Me.ShapeControl91.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl91.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl91.Location = New System.Drawing.Point(656, 549)
        Me.ShapeControl91.Name = "ShapeControl91"
        Me.ShapeControl91.Shape = MyControls.ShapeControl.ShapeType.rectangle
        Me.ShapeControl91.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl91.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl91.TabIndex = 678
        Me.ShapeControl91.UseGradient = False
        '
        'ShapeControl93
        '
        Me.ShapeControl93.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl93.BorderColor = System.Drawing.SystemColors.WindowFrame
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
        Call InitializeComponentPart5()
    End Sub

End Class
