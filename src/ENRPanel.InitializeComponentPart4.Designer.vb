Partial Class ENRPanel
    Inherits GraphicPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        lblRightLevel1.Location = New System.Drawing.Point(40, 189)
        lblRightLevel1.Name = "lblRightLevel1"
        lblRightLevel1.Size = New System.Drawing.Size(61, 13)
        lblRightLevel1.TabIndex = 406
        lblRightLevel1.Text = "Right Level"
        '
        'ShapeControl11
        '
        ShapeControl11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ShapeControl11.BorderColor = System.Drawing.SystemColors.WindowFrame
        ShapeControl11.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        ShapeControl11.BorderWidth = 4
        ShapeControl11.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ShapeControl11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        ShapeControl11.Location = New System.Drawing.Point(11, 68)
        ShapeControl11.Name = "ShapeControl11"
        ShapeControl11.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        ShapeControl11.Size = New System.Drawing.Size(9, 8)
        ShapeControl11.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ShapeControl11.TabIndex = 467
        ShapeControl11.UseGradient = False
        '
        'pnlEncoder2
        '
        pnlEncoder2.Anchor = System.Windows.Forms.AnchorStyles.Top
        pnlEncoder2.Controls.Add(ShapeControl61)
        pnlEncoder2.Controls.Add(MyShapeControl16)
        pnlEncoder2.Controls.Add(MyPanel12)
        pnlEncoder2.Controls.Add(MyPanel15)
        pnlEncoder2.Controls.Add(MyPanel25)
        pnlEncoder2.Controls.Add(MyShapeControl1)
        pnlEncoder2.Controls.Add(Label43)
        pnlEncoder2.Controls.Add(MyShapeControl17)
        pnlEncoder2.Controls.Add(MyShapeControl3)
        pnlEncoder2.Controls.Add(MyShapeControl18)
        pnlEncoder2.Controls.Add(sbnVideo2Enable)
        pnlEncoder2.Controls.Add(ShapeControl62)
        pnlEncoder2.Controls.Add(sbnAudio2Enable)
        pnlEncoder2.Controls.Add(MyShapeControl19)
        pnlEncoder2.Controls.Add(Label28)
        pnlEncoder2.Controls.Add(MyPanel26)
        pnlEncoder2.Controls.Add(MyShapeControl20)
        pnlEncoder2.Controls.Add(Label29)
        pnlEncoder2.Controls.Add(MyShapeControl40)
        pnlEncoder2.Controls.Add(ShapeControl98)
        pnlEncoder2.Controls.Add(MyShapeControl22)
        pnlEncoder2.Controls.Add(MyShapeControl23)
        pnlEncoder2.Controls.Add(MyShapeControl49)
        pnlEncoder2.Controls.Add(MyShapeControl35)
        pnlEncoder2.Controls.Add(MyShapeControl24)
        pnlEncoder2.Controls.Add(MyShapeControl36)
        pnlEncoder2.Controls.Add(MyShapeControl25)
        pnlEncoder2.Controls.Add(ShapeControl99)
        pnlEncoder2.Controls.Add(Label30)
        pnlEncoder2.Controls.Add(MyShapeControl26)
        pnlEncoder2.Controls.Add(MyShapeControl50)
        pnlEncoder2.Controls.Add(MyShapeControl27)
        pnlEncoder2.Controls.Add(Label31)
        pnlEncoder2.Controls.Add(MyPanel7)
        pnlEncoder2.Controls.Add(MyShapeControl28)
        pnlEncoder2.Controls.Add(MyShapeControl29)
        pnlEncoder2.Controls.Add(MyPanel29)
        pnlEncoder2.Controls.Add(Label36)
        pnlEncoder2.Controls.Add(MyShapeControl30)
        pnlEncoder2.Controls.Add(MyShapeControl21)
        pnlEncoder2.Controls.Add(MyShapeControl31)
        pnlEncoder2.Controls.Add(lblSdi2)
        pnlEncoder2.Controls.Add(MyPanel31)
        pnlEncoder2.Controls.Add(MyShapeControl15)
        pnlEncoder2.Controls.Add(ShapeControl136)
        pnlEncoder2.Controls.Add(MyPanel14)
        pnlEncoder2.Controls.Add(ShapeControl135)
        pnlEncoder2.Controls.Add(ShapeControl72)
        pnlEncoder2.Controls.Add(ShapeControl12)
        pnlEncoder2.Controls.Add(MyPanel13)
        pnlEncoder2.Controls.Add(Label60)
        pnlEncoder2.Controls.Add(ShapeControl100)
        pnlEncoder2.Location = New System.Drawing.Point(86, 117)
        pnlEncoder2.Name = "pnlEncoder2"
        pnlEncoder2.Size = New System.Drawing.Size(755, 481)
        pnlEncoder2.TabIndex = 807
        '
        'ShapeControl61
        '
        ShapeControl61.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ShapeControl61.BorderColor = System.Drawing.SystemColors.WindowFrame
        ShapeControl61.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        ShapeControl61.BorderWidth = 3
        ShapeControl61.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ShapeControl61.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        ShapeControl61.Location = New System.Drawing.Point(1, 152)
        ShapeControl61.Name = "ShapeControl61"
        ShapeControl61.Shape = MyControls.ShapeControl.ShapeType.Line
        ShapeControl61.Size = New System.Drawing.Size(4, 257)
        ShapeControl61.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ShapeControl61.TabIndex = 498
        ShapeControl61.UseGradient = False
        '
        'MyShapeControl16
        '
        MyShapeControl16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl16.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl16.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl16.BorderWidth = 4
        MyShapeControl16.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl16.Location = New System.Drawing.Point(112, 322)
        MyShapeControl16.Name = "MyShapeControl16"
        MyShapeControl16.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        MyShapeControl16.Size = New System.Drawing.Size(9, 8)
        MyShapeControl16.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl16.TabIndex = 806
        MyShapeControl16.UseGradient = False
        '
        'MyPanel12
        '
        MyPanel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyPanel12.BackColor = System.Drawing.Color.LightYellow
        MyPanel12.BlendFactor = 1.0!
        MyPanel12.BlendPosition = 0.5!
        MyPanel12.BorderColor = System.Drawing.SystemColors.WindowText
        MyPanel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        MyPanel12.BorderWidth = 2.0!
        MyPanel12.Controls.Add(rdbAudioTestEnc2)
        MyPanel12.Controls.Add(rdbAes3Enc2)
        MyPanel12.Controls.Add(rdbAnalog2Enc2)
        MyPanel12.Controls.Add(rdbAnalog1Enc2)
        MyPanel12.Controls.Add(rdbSdiEnc2)
        MyPanel12.Location = New System.Drawing.Point(122, 359)
        MyPanel12.Name = "MyPanel12"
        MyPanel12.PreventMouseWheelScroll = False
        MyPanel12.Size = New System.Drawing.Size(26, 106)
        MyPanel12.TabIndex = 773
        MyPanel12.TextAlign = System.Drawing.ContentAlignment.TopLeft
        MyPanel12.TextMarginHorizontal = 0
        MyPanel12.TextMarginVertical = 0
        '
        'rdbAudioTestEnc2
        '
        rdbAudioTestEnc2.AutoSize = True
        rdbAudioTestEnc2.Location = New System.Drawing.Point(7, 86)
        rdbAudioTestEnc2.Name = "rdbAudioTestEnc2"
        rdbAudioTestEnc2.Size = New System.Drawing.Size(14, 13)
        rdbAudioTestEnc2.TabIndex = 723
        rdbAudioTestEnc2.UseVisualStyleBackColor = True
        '
        'rdbAes3Enc2
        '
        rdbAes3Enc2.AutoSize = True
        rdbAes3Enc2.Location = New System.Drawing.Point(7, 66)
        rdbAes3Enc2.Name = "rdbAes3Enc2"
        rdbAes3Enc2.Size = New System.Drawing.Size(14, 13)
        rdbAes3Enc2.TabIndex = 722
        rdbAes3Enc2.UseVisualStyleBackColor = True
        '
        'rdbAnalog2Enc2
        '
        rdbAnalog2Enc2.AutoSize = True
        rdbAnalog2Enc2.Location = New System.Drawing.Point(7, 46)
        rdbAnalog2Enc2.Name = "rdbAnalog2Enc2"
        rdbAnalog2Enc2.Size = New System.Drawing.Size(14, 13)
        rdbAnalog2Enc2.TabIndex = 721
        rdbAnalog2Enc2.UseVisualStyleBackColor = True
        '
        'rdbAnalog1Enc2
        '
        rdbAnalog1Enc2.AutoSize = True
        rdbAnalog1Enc2.Location = New System.Drawing.Point(7, 26)
        rdbAnalog1Enc2.Name = "rdbAnalog1Enc2"
        rdbAnalog1Enc2.Size = New System.Drawing.Size(14, 13)
        rdbAnalog1Enc2.TabIndex = 720
        rdbAnalog1Enc2.UseVisualStyleBackColor = True
        '
        'rdbSdiEnc2
        '
        rdbSdiEnc2.AutoSize = True
        rdbSdiEnc2.Location = New System.Drawing.Point(7, 6)
        rdbSdiEnc2.Name = "rdbSdiEnc2"
        rdbSdiEnc2.Size = New System.Drawing.Size(14, 13)
        rdbSdiEnc2.TabIndex = 719
        rdbSdiEnc2.UseVisualStyleBackColor = True
        '
        'MyPanel15
        '
        MyPanel15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyPanel15.BackColor = System.Drawing.Color.LightYellow
        MyPanel15.BlendFactor = 1.0!
        MyPanel15.BlendPosition = 0.5!
        MyPanel15.BorderColor = System.Drawing.SystemColors.WindowText
        MyPanel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        MyPanel15.BorderWidth = 2.0!
        MyPanel15.Controls.Add(rdbVideoTestHdEnc2)
        MyPanel15.Controls.Add(rdbVideoTestSdEnc2)
        MyPanel15.Controls.Add(rdbSfp4Enc2)
        MyPanel15.Controls.Add(rdbSfp3Enc2)
        MyPanel15.Location = New System.Drawing.Point(122, 254)
        MyPanel15.Name = "MyPanel15"
        MyPanel15.PreventMouseWheelScroll = False
        MyPanel15.Size = New System.Drawing.Size(26, 86)
        MyPanel15.TabIndex = 772
        MyPanel15.TextAlign = System.Drawing.ContentAlignment.TopLeft
        MyPanel15.TextMarginHorizontal = 0
        MyPanel15.TextMarginVertical = 0
        '
        'rdbVideoTestHdEnc2
        '
        rdbVideoTestHdEnc2.AutoSize = True
        rdbVideoTestHdEnc2.Location = New System.Drawing.Point(7, 66)
        rdbVideoTestHdEnc2.Name = "rdbVideoTestHdEnc2"
        rdbVideoTestHdEnc2.Size = New System.Drawing.Size(14, 13)
        rdbVideoTestHdEnc2.TabIndex = 722
        rdbVideoTestHdEnc2.UseVisualStyleBackColor = True
        '
        'rdbVideoTestSdEnc2
        '
        rdbVideoTestSdEnc2.AutoSize = True
        rdbVideoTestSdEnc2.Location = New System.Drawing.Point(7, 46)
        rdbVideoTestSdEnc2.Name = "rdbVideoTestSdEnc2"
        rdbVideoTestSdEnc2.Size = New System.Drawing.Size(14, 13)
        rdbVideoTestSdEnc2.TabIndex = 721
        rdbVideoTestSdEnc2.UseVisualStyleBackColor = True
        '
        'rdbSfp4Enc2
        '
        rdbSfp4Enc2.AutoSize = True
        rdbSfp4Enc2.Location = New System.Drawing.Point(7, 26)
        rdbSfp4Enc2.Name = "rdbSfp4Enc2"
        rdbSfp4Enc2.Size = New System.Drawing.Size(14, 13)
        rdbSfp4Enc2.TabIndex = 720
        rdbSfp4Enc2.UseVisualStyleBackColor = True
        '
        'rdbSfp3Enc2
        '
        rdbSfp3Enc2.AutoSize = True
        rdbSfp3Enc2.Location = New System.Drawing.Point(7, 6)
        rdbSfp3Enc2.Name = "rdbSfp3Enc2"
        rdbSfp3Enc2.Size = New System.Drawing.Size(14, 13)
        rdbSfp3Enc2.TabIndex = 719
        rdbSfp3Enc2.UseVisualStyleBackColor = True
        '
        'MyPanel25
        '
        MyPanel25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyPanel25.BackColor = System.Drawing.Color.Aquamarine
        MyPanel25.BlendFactor = 1.0!
        MyPanel25.BlendPosition = 0.5!
        MyPanel25.BorderColor = System.Drawing.SystemColors.WindowText
        MyPanel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        MyPanel25.Curvature = 4
        MyPanel25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MyPanel25.Location = New System.Drawing.Point(49, 444)
        MyPanel25.Name = "MyPanel25"
        MyPanel25.PreventMouseWheelScroll = False
        MyPanel25.Size = New System.Drawing.Size(43, 17)
        MyPanel25.TabIndex = 771
        MyPanel25.Text = "Test"
        MyPanel25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        MyPanel25.TextMarginHorizontal = -2
        MyPanel25.TextMarginVertical = 0
        '
        'MyShapeControl1
        '
        MyShapeControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl1.BackColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl1.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl1.BorderWidth = 4
        MyShapeControl1.CenterColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl1.Location = New System.Drawing.Point(43, 391)
        MyShapeControl1.Name = "MyShapeControl1"
        MyShapeControl1.Shape = MyControls.ShapeControl.ShapeType.UpArrow
        MyShapeControl1.Size = New System.Drawing.Size(7, 41)
        MyShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl1.TabIndex = 770
        MyShapeControl1.UseGradient = False
        '
        'Label43
        '
        Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label43.AutoSize = True
        Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label43.Location = New System.Drawing.Point(580, 311)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(35, 13)
        Label43.TabIndex = 793
        Label43.Text = "Enc 2"
        '
        'MyShapeControl17
        '
        MyShapeControl17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl17.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl17.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl17.BorderWidth = 3
        MyShapeControl17.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl17.Location = New System.Drawing.Point(98, 326)
        MyShapeControl17.Name = "MyShapeControl17"
        MyShapeControl17.Shape = MyControls.ShapeControl.ShapeType.Line
        MyShapeControl17.Size = New System.Drawing.Size(15, 1)
        MyShapeControl17.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl17.TabIndex = 805
        MyShapeControl17.UseGradient = False
        '
        'MyShapeControl3
        '
        MyShapeControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl3.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl3.BorderWidth = 3
        MyShapeControl3.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl3.Location = New System.Drawing.Point(29, 267)
        MyShapeControl3.Name = "MyShapeControl3"
        MyShapeControl3.Shape = MyControls.ShapeControl.ShapeType.Line
        MyShapeControl3.Size = New System.Drawing.Size(84, 1)
        MyShapeControl3.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl3.TabIndex = 769
        MyShapeControl3.UseGradient = False
        '
        'MyShapeControl18
        '
        MyShapeControl18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl18.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl18.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl18.BorderWidth = 4
        MyShapeControl18.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl18.Location = New System.Drawing.Point(112, 283)
        MyShapeControl18.Name = "MyShapeControl18"
        MyShapeControl18.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        MyShapeControl18.Size = New System.Drawing.Size(9, 8)
        MyShapeControl18.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl18.TabIndex = 765
        MyShapeControl18.UseGradient = False
        '
        'sbnVideo2Enable
        '
        sbnVideo2Enable.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        sbnVideo2Enable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sbnVideo2Enable.Image = My.Resources.Resources.video
        sbnVideo2Enable.ImageSize = New System.Drawing.Size(16, 13)
        sbnVideo2Enable.Location = New System.Drawing.Point(577, 326)
        sbnVideo2Enable.Name = "sbnVideo2Enable"
        sbnVideo2Enable.Size = New System.Drawing.Size(19, 17)
        sbnVideo2Enable.TabIndex = 790
        sbnVideo2Enable.Tag = "Enabled"
        sbnVideo2Enable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        sbnVideo2Enable.TextMarginHorizontal = 0
        sbnVideo2Enable.TextMarginVertical = 0
        '
        'ShapeControl62
        '
        ShapeControl62.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ShapeControl62.BorderColor = System.Drawing.SystemColors.WindowFrame
        ShapeControl62.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        ShapeControl62.BorderWidth = 3
        ShapeControl62.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ShapeControl62.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        ShapeControl62.Location = New System.Drawing.Point(1, 409)
        ShapeControl62.Name = "ShapeControl62"
        ShapeControl62.Shape = MyControls.ShapeControl.ShapeType.Line
        ShapeControl62.Size = New System.Drawing.Size(42, 4)
        ShapeControl62.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ShapeControl62.TabIndex = 499
        ShapeControl62.UseGradient = False
        '
        'sbnAudio2Enable
        '
        sbnAudio2Enable.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        sbnAudio2Enable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sbnAudio2Enable.Image = My.Resources.Resources.audio
        sbnAudio2Enable.ImageSize = New System.Drawing.Size(16, 13)
        sbnAudio2Enable.Location = New System.Drawing.Point(598, 326)
        sbnAudio2Enable.Name = "sbnAudio2Enable"
        sbnAudio2Enable.Size = New System.Drawing.Size(19, 17)
        sbnAudio2Enable.TabIndex = 788
        sbnAudio2Enable.Tag = "Enabled"
        sbnAudio2Enable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        sbnAudio2Enable.TextMarginHorizontal = 0
        sbnAudio2Enable.TextMarginVertical = 0
        '
        'MyShapeControl19
        '
        MyShapeControl19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl19.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl19.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl19.BorderWidth = 3
        MyShapeControl19.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl19.Location = New System.Drawing.Point(16, 287)
        MyShapeControl19.Name = "MyShapeControl19"
        MyShapeControl19.Shape = MyControls.ShapeControl.ShapeType.Line
        MyShapeControl19.Size = New System.Drawing.Size(96, 1)
        MyShapeControl19.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl19.TabIndex = 764
        MyShapeControl19.UseGradient = False
        '
        'Label28
        '
        Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label28.AutoSize = True
        Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.Location = New System.Drawing.Point(74, 274)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(36, 13)
        Label28.TabIndex = 763
        Label28.Text = "SFP 4"
        '
        'MyPanel26
        '
        MyPanel26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyPanel26.BackColor = System.Drawing.Color.Aquamarine
        MyPanel26.BlendFactor = 1.0!
        MyPanel26.BlendPosition = 0.5!
        MyPanel26.BorderColor = System.Drawing.SystemColors.WindowText
        MyPanel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        MyPanel26.Curvature = 4
        MyPanel26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MyPanel26.Location = New System.Drawing.Point(47, 318)
        MyPanel26.Name = "MyPanel26"
        MyPanel26.PreventMouseWheelScroll = False
        MyPanel26.Size = New System.Drawing.Size(51, 17)
        MyPanel26.TabIndex = 804
        MyPanel26.Text = "Test HD"
        MyPanel26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        MyPanel26.TextMarginHorizontal = -1
        MyPanel26.TextMarginVertical = 0
        '
        'MyShapeControl20
        '
        MyShapeControl20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl20.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl20.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl20.BorderWidth = 4
        MyShapeControl20.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl20.Location = New System.Drawing.Point(112, 263)
        MyShapeControl20.Name = "MyShapeControl20"
        MyShapeControl20.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        MyShapeControl20.Size = New System.Drawing.Size(9, 8)
        MyShapeControl20.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl20.TabIndex = 762
        MyShapeControl20.UseGradient = False
        '
        'Label29
        '
        Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label29.AutoSize = True
        Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29.Location = New System.Drawing.Point(74, 254)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(36, 13)
        Label29.TabIndex = 761
        Label29.Text = "SFP 3"
        '
        'MyShapeControl40
        '
        MyShapeControl40.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl40.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl40.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl40.BorderWidth = 3
        MyShapeControl40.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl40.Location = New System.Drawing.Point(621, 318)
        MyShapeControl40.Name = "MyShapeControl40"
        MyShapeControl40.Shape = MyControls.ShapeControl.ShapeType.Line
        MyShapeControl40.Size = New System.Drawing.Size(1, 35)
        MyShapeControl40.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl40.TabIndex = 783
        MyShapeControl40.UseGradient = False
        '
        'MyShapeControl22
        '
        MyShapeControl22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl22.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl22.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl22.BorderWidth = 4
        MyShapeControl22.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl22.Location = New System.Drawing.Point(112, 448)
        MyShapeControl22.Name = "MyShapeControl22"
        MyShapeControl22.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        MyShapeControl22.Size = New System.Drawing.Size(9, 8)
        MyShapeControl22.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl22.TabIndex = 760
        MyShapeControl22.UseGradient = False
        '
        'MyShapeControl23
        '
        MyShapeControl23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl23.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl23.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl23.BorderWidth = 3
        MyShapeControl23.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl23.Location = New System.Drawing.Point(92, 452)
        MyShapeControl23.Name = "MyShapeControl23"
        MyShapeControl23.Shape = MyControls.ShapeControl.ShapeType.Line
        MyShapeControl23.Size = New System.Drawing.Size(21, 1)
        MyShapeControl23.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl23.TabIndex = 759
        MyShapeControl23.UseGradient = False
        '
        'MyShapeControl49
        '
        MyShapeControl49.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl49.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl49.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl49.BorderWidth = 4
        MyShapeControl49.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl49.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl49.Location = New System.Drawing.Point(112, 303)
        MyShapeControl49.Name = "MyShapeControl49"
        MyShapeControl49.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        MyShapeControl49.Size = New System.Drawing.Size(9, 8)
        MyShapeControl49.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl49.TabIndex = 803
        MyShapeControl49.UseGradient = False
        '
        'MyShapeControl35
        '
        MyShapeControl35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl35.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl35.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl35.BorderWidth = 4
        MyShapeControl35.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl35.Location = New System.Drawing.Point(568, 106)
        MyShapeControl35.Name = "MyShapeControl35"
        MyShapeControl35.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        MyShapeControl35.Size = New System.Drawing.Size(9, 8)
        MyShapeControl35.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl35.TabIndex = 778
        MyShapeControl35.UseGradient = False
        '
        'MyShapeControl24
        '
        MyShapeControl24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl24.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl24.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl24.BorderWidth = 4
        MyShapeControl24.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl24.Location = New System.Drawing.Point(112, 428)
        MyShapeControl24.Name = "MyShapeControl24"
        MyShapeControl24.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        MyShapeControl24.Size = New System.Drawing.Size(9, 8)
        MyShapeControl24.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl24.TabIndex = 758
        MyShapeControl24.UseGradient = False
        '
        'MyShapeControl36
        '
        MyShapeControl36.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl36.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl36.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl36.BorderWidth = 3
        MyShapeControl36.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl36.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl36.Location = New System.Drawing.Point(495, 110)
        MyShapeControl36.Name = "MyShapeControl36"
        MyShapeControl36.Shape = MyControls.ShapeControl.ShapeType.Line
        MyShapeControl36.Size = New System.Drawing.Size(73, 1)
        MyShapeControl36.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl36.TabIndex = 776
        MyShapeControl36.UseGradient = False
        '
        'MyShapeControl25
        '
        MyShapeControl25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl25.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl25.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl25.BorderWidth = 3
        MyShapeControl25.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl25.Location = New System.Drawing.Point(50, 432)
        MyShapeControl25.Name = "MyShapeControl25"
        MyShapeControl25.Shape = MyControls.ShapeControl.ShapeType.Line
        MyShapeControl25.Size = New System.Drawing.Size(62, 1)
        MyShapeControl25.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl25.TabIndex = 757
        MyShapeControl25.UseGradient = False
        '
        'Label30
        '
        Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label30.AutoSize = True
        Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.Location = New System.Drawing.Point(51, 418)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(43, 13)
        Label30.TabIndex = 756
        Label30.Text = "AES3 1"
        '
        'MyShapeControl26
        '
        MyShapeControl26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl26.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl26.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl26.BorderWidth = 4
        MyShapeControl26.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl26.Location = New System.Drawing.Point(112, 408)
        MyShapeControl26.Name = "MyShapeControl26"
        MyShapeControl26.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        MyShapeControl26.Size = New System.Drawing.Size(9, 8)
        MyShapeControl26.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl26.TabIndex = 755
        MyShapeControl26.UseGradient = False
        '
        'MyShapeControl50
        '
        MyShapeControl50.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl50.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl50.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl50.BorderWidth = 3
        MyShapeControl50.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl50.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl50.Location = New System.Drawing.Point(98, 307)
        MyShapeControl50.Name = "MyShapeControl50"
        MyShapeControl50.Shape = MyControls.ShapeControl.ShapeType.Line
        MyShapeControl50.Size = New System.Drawing.Size(15, 1)
        MyShapeControl50.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl50.TabIndex = 802
        MyShapeControl50.UseGradient = False
        '
        'MyShapeControl27
        '
        MyShapeControl27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyShapeControl27.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl27.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl27.BorderWidth = 3
        MyShapeControl27.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl27.Location = New System.Drawing.Point(50, 412)
        MyShapeControl27.Name = "MyShapeControl27"
        MyShapeControl27.Shape = MyControls.ShapeControl.ShapeType.Line
        MyShapeControl27.Size = New System.Drawing.Size(62, 1)
        MyShapeControl27.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl27.TabIndex = 754
        MyShapeControl27.UseGradient = False
        '
        'Label31
        '
        Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label31.AutoSize = True
        Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label31.Location = New System.Drawing.Point(51, 398)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(49, 13)
        Label31.TabIndex = 753
        Label31.Text = "Analog 2"
        '
        'MyPanel7
        '
        MyPanel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MyPanel7.BackColor = System.Drawing.Color.Plum
        MyPanel7.BlendFactor = 1.0!
        MyPanel7.BlendPosition = 0.5!
        MyPanel7.BorderColor = System.Drawing.SystemColors.WindowText
        MyPanel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        MyPanel7.BorderWidth = 2.0!
        MyPanel7.Controls.Add(MyShapeControl52)
        MyPanel7.Controls.Add(MyShapeControl51)
        MyPanel7.Controls.Add(vbrAudio2LevR)
        MyPanel7.Controls.Add(vbrAudio2LevL)
        MyPanel7.Controls.Add(sbnMuteEnc2)
        MyPanel7.Controls.Add(MyShapeControl32)
        MyPanel7.Controls.Add(MyPanel8)
        MyPanel7.Controls.Add(MyPanel9)
        MyPanel7.Controls.Add(MyPanel10)
        MyPanel7.Controls.Add(MyShapeControl12)
        MyPanel7.Controls.Add(MyShapeControl13)
        MyPanel7.Controls.Add(lblLeftLevel2)
        MyPanel7.Controls.Add(lblRightLevel2)
        MyPanel7.Controls.Add(MyShapeControl14)
        MyPanel7.Curvature = 4
        MyPanel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MyPanel7.Location = New System.Drawing.Point(169, 225)
        MyPanel7.Name = "MyPanel7"
        MyPanel7.PreventMouseWheelScroll = False
        MyPanel7.Size = New System.Drawing.Size(297, 255)
        MyPanel7.TabIndex = 722
        MyPanel7.Text = "ENCODER 2"
        MyPanel7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        MyPanel7.TextMarginHorizontal = 0
        MyPanel7.TextMarginVertical = 6
        '
        'MyShapeControl52
        '
        MyShapeControl52.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl52.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl52.BorderWidth = 3
        MyShapeControl52.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl52.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl52.Location = New System.Drawing.Point(3, 187)
        MyShapeControl52.Name = "MyShapeControl52"
        MyShapeControl52.Shape = MyControls.ShapeControl.ShapeType.Line
        MyShapeControl52.Size = New System.Drawing.Size(128, 1)
        MyShapeControl52.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl52.TabIndex = 801
        MyShapeControl52.UseGradient = False
        '
        'MyShapeControl51
        '
        MyShapeControl51.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl51.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl51.BorderWidth = 3
        MyShapeControl51.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl51.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl51.Location = New System.Drawing.Point(3, 72)
        MyShapeControl51.Name = "MyShapeControl51"
        MyShapeControl51.Shape = MyControls.ShapeControl.ShapeType.Line
        MyShapeControl51.Size = New System.Drawing.Size(10, 1)
        MyShapeControl51.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl51.TabIndex = 800
        MyShapeControl51.UseGradient = False
        '
        'vbrAudio2LevR
        '
        vbrAudio2LevR.BackColor = System.Drawing.Color.Transparent
        vbrAudio2LevR.BorderColor = System.Drawing.SystemColors.ActiveBorder
        vbrAudio2LevR.DecimalPlaces = 1
        vbrAudio2LevR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        vbrAudio2LevR.Location = New System.Drawing.Point(43, 203)
        vbrAudio2LevR.MaxValue = CDbl(20)
        vbrAudio2LevR.MinValue = CDbl(-90)
        vbrAudio2LevR.Name = "vbrAudio2LevR"
        vbrAudio2LevR.Orientation = MyControls.ValueBar.ValueBarOrientation.Horizontal
        vbrAudio2LevR.Segment2StartThreshold = CDbl(20)
        vbrAudio2LevR.Segment3StartThreshold = CDbl(20)
        vbrAudio2LevR.SegmentCount = MyControls.ValueBar.NeroBarSegments.One
        vbrAudio2LevR.ShowValue = True
        vbrAudio2LevR.Size = New System.Drawing.Size(79, 15)
        vbrAudio2LevR.TabIndex = 799
        vbrAudio2LevR.Unit = ""
        vbrAudio2LevR.Value = CDbl(-90)
        '
        'vbrAudio2LevL
        '
        vbrAudio2LevL.BackColor = System.Drawing.Color.Transparent
        vbrAudio2LevL.BorderColor = System.Drawing.SystemColors.ActiveBorder
        vbrAudio2LevL.DecimalPlaces = 1
        vbrAudio2LevL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        vbrAudio2LevL.Location = New System.Drawing.Point(43, 170)
        vbrAudio2LevL.MaxValue = CDbl(20)
        vbrAudio2LevL.MinValue = CDbl(-90)
        vbrAudio2LevL.Name = "vbrAudio2LevL"
        vbrAudio2LevL.Orientation = MyControls.ValueBar.ValueBarOrientation.Horizontal
        vbrAudio2LevL.Segment2StartThreshold = CDbl(20)
        vbrAudio2LevL.Segment3StartThreshold = CDbl(20)
        vbrAudio2LevL.SegmentCount = MyControls.ValueBar.NeroBarSegments.One
        vbrAudio2LevL.ShowValue = True
        vbrAudio2LevL.Size = New System.Drawing.Size(79, 15)
        vbrAudio2LevL.TabIndex = 798
        vbrAudio2LevL.Unit = ""
        vbrAudio2LevL.Value = CDbl(-90)
        '
        'sbnMuteEnc2
        '
        sbnMuteEnc2.BackColor = System.Drawing.Color.Plum
        sbnMuteEnc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sbnMuteEnc2.Image = My.Resources.Resources.speaker_on
        sbnMuteEnc2.ImageSize = New System.Drawing.Size(14, 11)
        sbnMuteEnc2.Location = New System.Drawing.Point(10, 168)
        sbnMuteEnc2.Name = "sbnMuteEnc2"
        sbnMuteEnc2.Size = New System.Drawing.Size(20, 17)
        sbnMuteEnc2.TabIndex = 601
        sbnMuteEnc2.Tag = "On"
        sbnMuteEnc2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        sbnMuteEnc2.TextMarginHorizontal = 0
        sbnMuteEnc2.TextMarginVertical = 0
        '
        'MyShapeControl32
        '
        MyShapeControl32.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl32.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl32.BorderWidth = 4
        MyShapeControl32.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl32.Location = New System.Drawing.Point(131, 183)
        MyShapeControl32.Name = "MyShapeControl32"
        MyShapeControl32.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        MyShapeControl32.Size = New System.Drawing.Size(9, 8)
        MyShapeControl32.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl32.TabIndex = 600
        MyShapeControl32.UseGradient = False
        '
        'MyPanel8
        '
        MyPanel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        MyPanel8.BackColor = System.Drawing.Color.NavajoWhite
        MyPanel8.BlendFactor = 1.0!
        MyPanel8.BlendPosition = 0.5!
        MyPanel8.BorderColor = System.Drawing.SystemColors.WindowText
        MyPanel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        MyPanel8.BorderWidth = 2.0!
        MyPanel8.Controls.Add(pnlSdi2)
        MyPanel8.Controls.Add(StateLabel2)
        MyPanel8.Controls.Add(sbnAudioEncoder2)
        MyPanel8.Controls.Add(StateLabel3)
        MyPanel8.Controls.Add(Label20)
        MyPanel8.Controls.Add(StateLabel4)
        MyPanel8.Controls.Add(Label21)
        MyPanel8.Curvature = 4
        MyPanel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MyPanel8.Location = New System.Drawing.Point(141, 126)
        MyPanel8.Name = "MyPanel8"
        MyPanel8.PreventMouseWheelScroll = False
        MyPanel8.Size = New System.Drawing.Size(148, 122)
        MyPanel8.TabIndex = 402
        MyPanel8.Text = "Audio Encoder"
        MyPanel8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        MyPanel8.TextMarginHorizontal = 0
        MyPanel8.TextMarginVertical = 7
        '
        'pnlSdi2
        '
        pnlSdi2.Controls.Add(Label7)
        pnlSdi2.Controls.Add(MyShapeControl2)
        pnlSdi2.Controls.Add(Label8)
        pnlSdi2.Controls.Add(slblAudio2Grp)
        pnlSdi2.Controls.Add(StateLabel5)
        pnlSdi2.Controls.Add(StateLabel6)
        pnlSdi2.Controls.Add(Label13)
        pnlSdi2.Controls.Add(Label16)
        pnlSdi2.Location = New System.Drawing.Point(4, 79)
        pnlSdi2.Name = "pnlSdi2"
        pnlSdi2.Size = New System.Drawing.Size(140, 37)
        pnlSdi2.TabIndex = 484
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.Location = New System.Drawing.Point(0, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(25, 13)
        Label7.TabIndex = 410
        Label7.Text = "SDI"
        '
        'MyShapeControl2
        '
        MyShapeControl2.BorderColor = System.Drawing.SystemColors.WindowFrame
        MyShapeControl2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        MyShapeControl2.BorderWidth = 3
        MyShapeControl2.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        MyShapeControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MyShapeControl2.Location = New System.Drawing.Point(27, 6)
        MyShapeControl2.Name = "MyShapeControl2"
        MyShapeControl2.Shape = MyControls.ShapeControl.ShapeType.Line
        MyShapeControl2.Size = New System.Drawing.Size(107, 1)
        MyShapeControl2.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        MyShapeControl2.TabIndex = 482
        MyShapeControl2.UseGradient = False
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.Location = New System.Drawing.Point(29, 8)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(36, 13)
        Label8.TabIndex = 307
        Label8.Text = "Group"
        '
        'slblAudio2Grp
        '
        slblAudio2Grp.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        slblAudio2Grp.BlendFactor = 1.0!
        slblAudio2Grp.BlendPosition = 0.5!
        slblAudio2Grp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        slblAudio2Grp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        slblAudio2Grp.Location = New System.Drawing.Point(32, 22)
        slblAudio2Grp.Name = "slblAudio2Grp"
        slblAudio2Grp.PreventMouseWheelScroll = False
        slblAudio2Grp.ShowAsNormalLabel = False
        slblAudio2Grp.Size = New System.Drawing.Size(30, 14)
        slblAudio2Grp.TabIndex = 310
        slblAudio2Grp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        slblAudio2Grp.TextMarginHorizontal = 0
        slblAudio2Grp.TextMarginVertical = 0
        slblAudio2Grp.VarName = "Audio 2 Grp"
        '
        'StateLabel5
        '
        StateLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        StateLabel5.BlendFactor = 1.0!
        StateLabel5.BlendPosition = 0.5!
        StateLabel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        StateLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        StateLabel5.Location = New System.Drawing.Point(104, 22)
        StateLabel5.Name = "StateLabel5"
        StateLabel5.PreventMouseWheelScroll = False
        StateLabel5.ShowAsNormalLabel = False
        StateLabel5.Size = New System.Drawing.Size(30, 14)
        StateLabel5.TabIndex = 320
        StateLabel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        StateLabel5.TextMarginHorizontal = 0
        StateLabel5.TextMarginVertical = 0
        StateLabel5.VarName = "Audio 2 R"
        '
        'StateLabel6
        '
        StateLabel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        StateLabel6.BlendFactor = 1.0!
        StateLabel6.BlendPosition = 0.5!
        StateLabel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        StateLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        StateLabel6.Location = New System.Drawing.Point(68, 22)
        StateLabel6.Name = "StateLabel6"
        StateLabel6.PreventMouseWheelScroll = False
        StateLabel6.ShowAsNormalLabel = False
        StateLabel6.Size = New System.Drawing.Size(30, 14)
        StateLabel6.TabIndex = 318
    End Sub
End Class
