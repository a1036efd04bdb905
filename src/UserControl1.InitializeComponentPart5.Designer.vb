Partial Class UserControl1
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        pnlEncoder.TabIndex = 398
        pnlEncoder.Text = "ENCODER 1"
        pnlEncoder.TextAlign = System.Drawing.ContentAlignment.TopCenter
        pnlEncoder.TextMarginHorizontal = 0
        pnlEncoder.TextMarginVertical = 6
        '
        'MyPanel5
        '
        MyPanel5.BackColor = System.Drawing.Color.NavajoWhite
        MyPanel5.BorderColor = System.Drawing.SystemColors.WindowText
        MyPanel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        MyPanel5.BorderWidth = 2.0!
        MyPanel5.Controls.Add(Me.ShapeControl110)
        MyPanel5.Controls.Add(Me.Label62)
        MyPanel5.Controls.Add(Me.slblAudioR)
        MyPanel5.Controls.Add(Me.slblAudioState)
        MyPanel5.Controls.Add(Me.Label9)
        MyPanel5.Controls.Add(Me.sbnAudioEncoder1)
        MyPanel5.Controls.Add(Me.slblAudioBR)
        MyPanel5.Controls.Add(Me.Label10)
        MyPanel5.Controls.Add(Me.Label11)
        MyPanel5.Controls.Add(Me.slblAudioPid)
        MyPanel5.Controls.Add(Me.Label12)
        MyPanel5.Controls.Add(Me.slblAudioL)
        MyPanel5.Controls.Add(Me.slblAudioGrp)
        MyPanel5.Controls.Add(Me.Label13)
        MyPanel5.Curvature = 4
        MyPanel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MyPanel5.Location = New System.Drawing.Point(8, 126)
        MyPanel5.Name = "MyPanel5"
        MyPanel5.PreventMouseWheelScroll = False
        MyPanel5.Size = New System.Drawing.Size(148, 122)
        MyPanel5.TabIndex = 402
        MyPanel5.Text = "Audio Encoder"
        MyPanel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        MyPanel5.TextMarginHorizontal = 0
        MyPanel5.TextMarginVertical = 7
        '
        'ShapeControl110
        '
        Me.ShapeControl110.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl110.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl110.BorderWidth = 3
        Me.ShapeControl110.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl110.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl110.Location = New System.Drawing.Point(31, 85)
        Me.ShapeControl110.Name = "ShapeControl110"
        Me.ShapeControl110.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl110.Size = New System.Drawing.Size(107, 1)
        Me.ShapeControl110.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl110.TabIndex = 482
        Me.ShapeControl110.UseGradient = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(4, 79)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(25, 13)
        Me.Label62.TabIndex = 410
        Me.Label62.Text = "SDI"
        '
        'slblAudioR
        '
        Me.slblAudioR.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblAudioR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblAudioR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblAudioR.Location = New System.Drawing.Point(108, 101)
        Me.slblAudioR.Name = "slblAudioR"
        Me.slblAudioR.PreventMouseWheelScroll = False
        Me.slblAudioR.Size = New System.Drawing.Size(30, 14)
        Me.slblAudioR.TabIndex = 320
        Me.slblAudioR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblAudioR.TextMarginHorizontal = 0
        Me.slblAudioR.TextMarginVertical = 0
        Me.slblAudioR.VarName = "Audio 1 R"
        '
        'slblAudioState
        '
        Me.slblAudioState.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblAudioState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblAudioState.Location = New System.Drawing.Point(59, 24)
        Me.slblAudioState.Name = "slblAudioState"
        Me.slblAudioState.PreventMouseWheelScroll = False
        Me.slblAudioState.Size = New System.Drawing.Size(79, 14)
        Me.slblAudioState.TabIndex = 409
        Me.slblAudioState.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblAudioState.TextMarginHorizontal = 0
        Me.slblAudioState.TextMarginVertical = 0
        Me.slblAudioState.VarName = "Audio 1 State"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(105, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 319
        Me.Label9.Text = "Right"
        '
        'sbnAudioEncoder1
        '
        Me.sbnAudioEncoder1.Location = New System.Drawing.Point(5, 5)
        Me.sbnAudioEncoder1.Name = "sbnAudioEncoder1"
        Me.sbnAudioEncoder1.Size = New System.Drawing.Size(18, 15)
        Me.sbnAudioEncoder1.TabIndex = 316
        '
        'slblAudioBR
        '
        Me.slblAudioBR.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblAudioBR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblAudioBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblAudioBR.Location = New System.Drawing.Point(59, 45)
        Me.slblAudioBR.Name = "slblAudioBR"
        Me.slblAudioBR.PreventMouseWheelScroll = False
        Me.slblAudioBR.Size = New System.Drawing.Size(79, 14)
        Me.slblAudioBR.TabIndex = 314
        Me.slblAudioBR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblAudioBR.TextMarginHorizontal = 0
        Me.slblAudioBR.TextMarginVertical = 0
        Me.slblAudioBR.VarName = "Audio 1 ES BR"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(70, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 13)
        Me.Label10.TabIndex = 317
        Me.Label10.Text = "Left"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 45)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 313
        Me.Label11.Text = "Bit Rate"
        '
        'slblAudioPid
        '
        Me.slblAudioPid.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblAudioPid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblAudioPid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblAudioPid.Location = New System.Drawing.Point(59, 62)
        Me.slblAudioPid.Name = "slblAudioPid"
        Me.slblAudioPid.PreventMouseWheelScroll = False
        Me.slblAudioPid.Size = New System.Drawing.Size(79, 14)
        Me.slblAudioPid.TabIndex = 312
        Me.slblAudioPid.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblAudioPid.TextMarginHorizontal = 0
        Me.slblAudioPid.TextMarginVertical = 0
        Me.slblAudioPid.VarName = "Audio 1 Pid"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 62)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 311
        Me.Label12.Text = "Audio PID"
        '
        'slblAudioL
        '
        Me.slblAudioL.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblAudioL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblAudioL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblAudioL.Location = New System.Drawing.Point(72, 101)
        Me.slblAudioL.Name = "slblAudioL"
        Me.slblAudioL.PreventMouseWheelScroll = False
        Me.slblAudioL.Size = New System.Drawing.Size(30, 14)
        Me.slblAudioL.TabIndex = 318
        Me.slblAudioL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblAudioL.TextMarginHorizontal = 0
        Me.slblAudioL.TextMarginVertical = 0
        Me.slblAudioL.VarName = "Audio 1 L"
        '
        'slblAudioGrp
        '
        Me.slblAudioGrp.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblAudioGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblAudioGrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblAudioGrp.Location = New System.Drawing.Point(36, 101)
        Me.slblAudioGrp.Name = "slblAudioGrp"
        Me.slblAudioGrp.PreventMouseWheelScroll = False
        Me.slblAudioGrp.Size = New System.Drawing.Size(30, 14)
        Me.slblAudioGrp.TabIndex = 310
        Me.slblAudioGrp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblAudioGrp.TextMarginHorizontal = 0
        Me.slblAudioGrp.TextMarginVertical = 0
        Me.slblAudioGrp.VarName = "Audio 1 Grp"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(33, 87)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 13)
        Me.Label13.TabIndex = 307
        Me.Label13.Text = "Group"
        '
        'pnlSFN
        '
        pnlSFN.BackColor = System.Drawing.Color.NavajoWhite
        pnlSFN.BorderColor = System.Drawing.SystemColors.WindowText
        pnlSFN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlSFN.BorderWidth = 2.0!
        pnlSFN.Controls.Add(Me.sbtVideoEncoder1)
        pnlSFN.Controls.Add(Me.slblVideoBR)
        pnlSFN.Controls.Add(Me.lblT2MIMode)
        pnlSFN.Controls.Add(Me.slblVideoPid)
        pnlSFN.Controls.Add(Me.Label18)
        pnlSFN.Controls.Add(Me.slblVideoState)
        pnlSFN.Controls.Add(Me.lblPcrPid)
        pnlSFN.Controls.Add(Me.Label15)
        pnlSFN.Curvature = 4
        pnlSFN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        pnlSFN.Location = New System.Drawing.Point(8, 22)
        pnlSFN.Name = "pnlSFN"
        pnlSFN.PreventMouseWheelScroll = False
        pnlSFN.Size = New System.Drawing.Size(148, 101)
        pnlSFN.TabIndex = 307
        pnlSFN.Text = "Video Encoder"
        pnlSFN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        pnlSFN.TextMarginHorizontal = 0
        pnlSFN.TextMarginVertical = 7
        '
        'sbtVideoEncoder1
        '
        Me.sbtVideoEncoder1.Location = New System.Drawing.Point(5, 5)
        Me.sbtVideoEncoder1.Name = "sbtVideoEncoder1"
        Me.sbtVideoEncoder1.Size = New System.Drawing.Size(18, 15)
        Me.sbtVideoEncoder1.TabIndex = 316
        '
        'slblVideoBR
        '
        Me.slblVideoBR.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblVideoBR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblVideoBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblVideoBR.Location = New System.Drawing.Point(59, 45)
        Me.slblVideoBR.Name = "slblVideoBR"
        Me.slblVideoBR.PreventMouseWheelScroll = False
        Me.slblVideoBR.Size = New System.Drawing.Size(79, 14)
        Me.slblVideoBR.TabIndex = 314
        Me.slblVideoBR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblVideoBR.TextMarginHorizontal = 0
        Me.slblVideoBR.TextMarginVertical = 0
        Me.slblVideoBR.VarName = "Video 1 BR"
        '
        'lblT2MIMode
        '
        Me.lblT2MIMode.AutoSize = True
        Me.lblT2MIMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT2MIMode.Location = New System.Drawing.Point(4, 45)
        Me.lblT2MIMode.Name = "lblT2MIMode"
        Me.lblT2MIMode.Size = New System.Drawing.Size(45, 13)
        Me.lblT2MIMode.TabIndex = 313
        Me.lblT2MIMode.Text = "Bit Rate"
        '
        'slblVideoPid
        '
        Me.slblVideoPid.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblVideoPid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblVideoPid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblVideoPid.Location = New System.Drawing.Point(59, 62)
        Me.slblVideoPid.Name = "slblVideoPid"
        Me.slblVideoPid.PreventMouseWheelScroll = False
        Me.slblVideoPid.Size = New System.Drawing.Size(79, 14)
        Me.slblVideoPid.TabIndex = 312
        Me.slblVideoPid.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblVideoPid.TextMarginHorizontal = 0
        Me.slblVideoPid.TextMarginVertical = 0
        Me.slblVideoPid.VarName = "Video 1 Pid"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(4, 62)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 311
        Me.Label18.Text = "Video PID"
        '
        'slblVideoState
        '
        Me.slblVideoState.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblVideoState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblVideoState.Location = New System.Drawing.Point(59, 25)
        Me.slblVideoState.Name = "slblVideoState"
        Me.slblVideoState.PreventMouseWheelScroll = False
        Me.slblVideoState.Size = New System.Drawing.Size(79, 14)
        Me.slblVideoState.TabIndex = 399
        Me.slblVideoState.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblVideoState.TextMarginHorizontal = 0
        Me.slblVideoState.TextMarginVertical = 0
        Me.slblVideoState.VarName = "Video 1 State"
        '
        'lblPcrPid
        '
        Me.lblPcrPid.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblPcrPid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPcrPid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPcrPid.Location = New System.Drawing.Point(59, 79)
        Me.lblPcrPid.Name = "lblPcrPid"
        Me.lblPcrPid.PreventMouseWheelScroll = False
        Me.lblPcrPid.Size = New System.Drawing.Size(79, 14)
        Me.lblPcrPid.TabIndex = 310
        Me.lblPcrPid.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPcrPid.TextMarginHorizontal = 0
        Me.lblPcrPid.TextMarginVertical = 0
        Me.lblPcrPid.VarName = "Pcr 1 Pid"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 79)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 13)
        Me.Label15.TabIndex = 307
        Me.Label15.Text = "PCR PID"
        '
        'MyPanel3
        '
        Me.MyPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel3.Curvature = 8
        Me.MyPanel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel3.Location = New System.Drawing.Point(4, 152)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.PreventMouseWheelScroll = False
        Me.MyPanel3.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel3.TabIndex = 397
        Me.MyPanel3.Text = "SFP 4"
        Me.MyPanel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel3.TextMarginHorizontal = -2
        Me.MyPanel3.TextMarginVertical = 0
        '
        'MyPanel4
        '
        Me.MyPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel4.Curvature = 8
        Me.MyPanel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel4.Location = New System.Drawing.Point(4, 132)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.PreventMouseWheelScroll = False
        Me.MyPanel4.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel4.TabIndex = 396
        Me.MyPanel4.Text = "SFP 3"
        Me.MyPanel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel4.TextMarginHorizontal = -2
        Me.MyPanel4.TextMarginVertical = 0
        '
        'MyPanel2
        '
        Me.MyPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel2.Curvature = 8
        Me.MyPanel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel2.Location = New System.Drawing.Point(5, 50)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.PreventMouseWheelScroll = False
        Me.MyPanel2.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel2.TabIndex = 395
        Me.MyPanel2.Text = "SFP 2"
        Me.MyPanel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel2.TextMarginHorizontal = -2
        Me.MyPanel2.TextMarginVertical = 0
        '
        'MyPanel18
        '
        Me.MyPanel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel18.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel18.Curvature = 8
        Me.MyPanel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel18.Location = New System.Drawing.Point(5, 30)
        Me.MyPanel18.Name = "MyPanel18"
        Me.MyPanel18.PreventMouseWheelScroll = False
        Me.MyPanel18.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel18.TabIndex = 394
        Me.MyPanel18.Text = "SFP 1"
        Me.MyPanel18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel18.TextMarginHorizontal = -2
        Me.MyPanel18.TextMarginVertical = 0
        '
        'MyPanel1
        '
        Me.MyPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel1.Controls.Add(Me.lblHW)
        Me.MyPanel1.Controls.Add(Me.Label5)
        Me.MyPanel1.Controls.Add(Me.lblFpgaV6)
        Me.MyPanel1.Controls.Add(Me.Label4)
        Me.MyPanel1.Controls.Add(Me.lblRamDisk)
        Me.MyPanel1.Controls.Add(Me.lblDSP)
        Me.MyPanel1.Controls.Add(Me.PictureBox1)
        Me.MyPanel1.Controls.Add(Me.lblBoardTemp)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Controls.Add(Me.Label6)
        Me.MyPanel1.Controls.Add(Me.lblFpgaS6)
        Me.MyPanel1.Controls.Add(Me.Label2)
        Me.MyPanel1.Controls.Add(Me.lblCPLD)
        Me.MyPanel1.Controls.Add(Me.Label3)
        Me.MyPanel1.Curvature = 3
        Me.MyPanel1.Location = New System.Drawing.Point(5, 2)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(871, 21)
        Me.MyPanel1.TabIndex = 162
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel1.TextMarginHorizontal = 0
        Me.MyPanel1.TextMarginVertical = 0
        '
        'lblHW
        '
        Me.lblHW.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHW.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblHW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHW.Location = New System.Drawing.Point(826, 3)
        Me.lblHW.Name = "lblHW"
        Me.lblHW.PreventMouseWheelScroll = False
        Me.lblHW.Size = New System.Drawing.Size(38, 14)
        Me.lblHW.TabIndex = 163
        Me.lblHW.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHW.TextMarginHorizontal = 0
        Me.lblHW.TextMarginVertical = 0
        Me.lblHW.VarName = Nothing
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(799, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 162
        Me.Label5.Text = "HW"
        '
        'lblFpgaV6
        '
        Me.lblFpgaV6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFpgaV6.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblFpgaV6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFpgaV6.Location = New System.Drawing.Point(580, 3)
        Me.lblFpgaV6.Name = "lblFpgaV6"
        Me.lblFpgaV6.PreventMouseWheelScroll = False
        Me.lblFpgaV6.Size = New System.Drawing.Size(38, 14)
        Me.lblFpgaV6.TabIndex = 161
        Me.lblFpgaV6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFpgaV6.TextMarginHorizontal = 0
        Me.lblFpgaV6.TextMarginVertical = 0
        Me.lblFpgaV6.VarName = Nothing
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(528, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 160
        Me.Label4.Text = "FPGA V6"
        '
        'lblRamDisk
        '
        Me.lblRamDisk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRamDisk.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblRamDisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRamDisk.Location = New System.Drawing.Point(755, 3)
        Me.lblRamDisk.Name = "lblRamDisk"
        Me.lblRamDisk.PreventMouseWheelScroll = False
        Me.lblRamDisk.Size = New System.Drawing.Size(38, 14)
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
        Me.lblDSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSP.Location = New System.Drawing.Point(388, 3)
        Me.lblDSP.Name = "lblDSP"
        Me.lblDSP.PreventMouseWheelScroll = False
        Me.lblDSP.Size = New System.Drawing.Size(38, 14)
        Me.lblDSP.TabIndex = 160
        Me.lblDSP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDSP.TextMarginHorizontal = 0
        Me.lblDSP.TextMarginVertical = 0
        Me.lblDSP.VarName = Nothing
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.temp_meter
        Me.PictureBox1.Location = New System.Drawing.Point(4, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 150
        Me.PictureBox1.TabStop = False
        '
        'lblBoardTemp
        '
        Me.lblBoardTemp.AutoSize = True
        Me.lblBoardTemp.Location = New System.Drawing.Point(20, 4)
        Me.lblBoardTemp.Name = "lblBoardTemp"
        Me.lblBoardTemp.Size = New System.Drawing.Size(42, 13)
        Me.lblBoardTemp.TabIndex = 151
        Me.lblBoardTemp.Text = "55,4 °C"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(358, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "DSP"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(704, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 156
        Me.Label6.Text = "RamDisk"
        '
        'lblFpgaS6
        '
        Me.lblFpgaS6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFpgaS6.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblFpgaS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFpgaS6.Location = New System.Drawing.Point(484, 3)
        Me.lblFpgaS6.Name = "lblFpgaS6"
        Me.lblFpgaS6.PreventMouseWheelScroll = False
        Me.lblFpgaS6.Size = New System.Drawing.Size(38, 14)
        Me.lblFpgaS6.TabIndex = 159
        Me.lblFpgaS6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFpgaS6.TextMarginHorizontal = 0
        Me.lblFpgaS6.TextMarginVertical = 0
        Me.lblFpgaS6.VarName = Nothing
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(432, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "FPGA S6"
        '
        'lblCPLD
        '
        Me.lblCPLD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCPLD.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblCPLD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPLD.Location = New System.Drawing.Point(660, 3)
        Me.lblCPLD.Name = "lblCPLD"
        Me.lblCPLD.PreventMouseWheelScroll = False
        Me.lblCPLD.Size = New System.Drawing.Size(38, 14)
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
        Me.Label3.Location = New System.Drawing.Point(624, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 155
        Me.Label3.Text = "CPLD"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(656, 155)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(55, 13)
        Me.Label42.TabIndex = 522
        Me.Label42.Text = "Enc 1 Out"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(656, 173)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(55, 13)
        Me.Label43.TabIndex = 523
        Me.Label43.Text = "Enc 2 Out"
        '
        'pnlSfnMode
        '
        Me.pnlSfnMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSfnMode.BackColor = System.Drawing.Color.LightYellow
        Me.pnlSfnMode.BackColor2 = System.Drawing.Color.YellowGreen
        Me.pnlSfnMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSfnMode.Curvature = 3
        Me.pnlSfnMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSfnMode.GradientMode = MyControls.LinearGradientMode.Horizontal
        Me.pnlSfnMode.Location = New System.Drawing.Point(569, 254)
        Me.pnlSfnMode.Name = "pnlSfnMode"
        Me.pnlSfnMode.PreventMouseWheelScroll = False
        Me.pnlSfnMode.Size = New System.Drawing.Size(34, 12)
        Me.pnlSfnMode.TabIndex = 697
        Me.pnlSfnMode.Text = "Enable"
        Me.pnlSfnMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlSfnMode.TextMarginHorizontal = 1
        Me.pnlSfnMode.TextMarginVertical = -1
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VScrollBar1.Location = New System.Drawing.Point(882, 1)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 600)
        Me.VScrollBar1.TabIndex = 170
        Me.VScrollBar1.Visible = False
        '
        'UserControl1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Name = "UserControl1"
        Me.Size = New System.Drawing.Size(900, 600)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyPanel7.ResumeLayout(False)
        Me.MyPanel8.ResumeLayout(False)
        Me.MyPanel8.PerformLayout()
        Me.MyPanel10.ResumeLayout(False)
        Me.MyPanel10.PerformLayout()
        Me.MyPanel9.ResumeLayout(False)
        Me.MyPanel6.ResumeLayout(False)
        Me.pnlMPX.ResumeLayout(False)
        Me.pnlEncoder.ResumeLayout(False)
        Me.MyPanel5.ResumeLayout(False)
        Me.MyPanel5.PerformLayout()
        pnlSFN.ResumeLayout(False)
        pnlSFN.PerformLayout()
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
