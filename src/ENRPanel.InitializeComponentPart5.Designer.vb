Partial Class ENRPanel
    Inherits MiveTro.GraphicPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ENRPanel))
        Me.StateLabel6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel6.TextMarginHorizontal = 0
        Me.StateLabel6.TextMarginVertical = 0
        Me.StateLabel6.VarName = "Audio 2 L"
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(66, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 317
        Me.Label13.Text = "Left"
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(101, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 13)
        Me.Label16.TabIndex = 319
        Me.Label16.Text = "Right"
        Me.StateLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel2.BlendFactor = 1.0!
        Me.StateLabel2.BlendPosition = 0.5!
        Me.StateLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel2.Location = New System.Drawing.Point(59, 24)
        Me.StateLabel2.Name = "StateLabel2"
        Me.StateLabel2.PreventMouseWheelScroll = False
        Me.StateLabel2.ShowAsNormalLabel = False
        Me.StateLabel2.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel2.TabIndex = 409
        Me.StateLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel2.TextMarginHorizontal = 0
        Me.StateLabel2.TextMarginVertical = 0
        Me.StateLabel2.VarName = "Audio 2 State"
        Me.sbnAudioEncoder2.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbnAudioEncoder2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbnAudioEncoder2.Image = CType(resources.GetObject("sbnAudioEncoder2.Image"), System.Drawing.Image)
        Me.sbnAudioEncoder2.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbnAudioEncoder2.Location = New System.Drawing.Point(5, 5)
        Me.sbnAudioEncoder2.Name = "sbnAudioEncoder2"
        Me.sbnAudioEncoder2.Size = New System.Drawing.Size(18, 15)
        Me.sbnAudioEncoder2.TabIndex = 316
        Me.sbnAudioEncoder2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbnAudioEncoder2.TextMarginHorizontal = 0
        Me.sbnAudioEncoder2.TextMarginVertical = 0
        Me.StateLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel3.BlendFactor = 1.0!
        Me.StateLabel3.BlendPosition = 0.5!
        Me.StateLabel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel3.Location = New System.Drawing.Point(59, 45)
        Me.StateLabel3.Name = "StateLabel3"
        Me.StateLabel3.PreventMouseWheelScroll = False
        Me.StateLabel3.ShowAsNormalLabel = False
        Me.StateLabel3.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel3.TabIndex = 314
        Me.StateLabel3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel3.TextMarginHorizontal = 0
        Me.StateLabel3.TextMarginVertical = 0
        Me.StateLabel3.VarName = "Audio 2 ES BR"
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(4, 45)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 13)
        Me.Label20.TabIndex = 313
        Me.Label20.Text = "Bit Rate"
        Me.StateLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel4.BlendFactor = 1.0!
        Me.StateLabel4.BlendPosition = 0.5!
        Me.StateLabel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel4.Location = New System.Drawing.Point(59, 62)
        Me.StateLabel4.Name = "StateLabel4"
        Me.StateLabel4.PreventMouseWheelScroll = False
        Me.StateLabel4.ShowAsNormalLabel = False
        Me.StateLabel4.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel4.TabIndex = 312
        Me.StateLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel4.TextMarginHorizontal = 0
        Me.StateLabel4.TextMarginVertical = 0
        Me.StateLabel4.VarName = "Audio 2 Pid"
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(4, 62)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 13)
        Me.Label21.TabIndex = 311
        Me.Label21.Text = "Audio PID"
        Me.MyPanel9.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.MyPanel9.BackColor = System.Drawing.Color.NavajoWhite
        Me.MyPanel9.BlendFactor = 1.0!
        Me.MyPanel9.BlendPosition = 0.5!
        Me.MyPanel9.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel9.BorderWidth = 2.0!
        Me.MyPanel9.Controls.Add(Me.sbnVideoencoder2)
        Me.MyPanel9.Controls.Add(Me.StateLabel7)
        Me.MyPanel9.Controls.Add(Me.Label23)
        Me.MyPanel9.Controls.Add(Me.StateLabel8)
        Me.MyPanel9.Controls.Add(Me.Label25)
        Me.MyPanel9.Controls.Add(Me.StateLabel9)
        Me.MyPanel9.Controls.Add(Me.StateLabel10)
        Me.MyPanel9.Controls.Add(Me.Label26)
        Me.MyPanel9.Curvature = 4
        Me.MyPanel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel9.Location = New System.Drawing.Point(141, 22)
        Me.MyPanel9.Name = "MyPanel9"
        Me.MyPanel9.PreventMouseWheelScroll = False
        Me.MyPanel9.Size = New System.Drawing.Size(148, 101)
        Me.MyPanel9.TabIndex = 307
        Me.MyPanel9.Text = "Video Encoder"
        Me.MyPanel9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel9.TextMarginHorizontal = 0
        Me.MyPanel9.TextMarginVertical = 7
        Me.sbnVideoencoder2.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbnVideoencoder2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbnVideoencoder2.Image = CType(resources.GetObject("sbnVideoencoder2.Image"), System.Drawing.Image)
        Me.sbnVideoencoder2.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbnVideoencoder2.Location = New System.Drawing.Point(5, 5)
        Me.sbnVideoencoder2.Name = "sbnVideoencoder2"
        Me.sbnVideoencoder2.Size = New System.Drawing.Size(18, 15)
        Me.sbnVideoencoder2.TabIndex = 316
        Me.sbnVideoencoder2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbnVideoencoder2.TextMarginHorizontal = 0
        Me.sbnVideoencoder2.TextMarginVertical = 0
        Me.StateLabel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel7.BlendFactor = 1.0!
        Me.StateLabel7.BlendPosition = 0.5!
        Me.StateLabel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel7.Location = New System.Drawing.Point(59, 45)
        Me.StateLabel7.Name = "StateLabel7"
        Me.StateLabel7.PreventMouseWheelScroll = False
        Me.StateLabel7.ShowAsNormalLabel = False
        Me.StateLabel7.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel7.TabIndex = 314
        Me.StateLabel7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel7.TextMarginHorizontal = 0
        Me.StateLabel7.TextMarginVertical = 0
        Me.StateLabel7.VarName = "Video 2 BR"
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(4, 45)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 13)
        Me.Label23.TabIndex = 313
        Me.Label23.Text = "Bit Rate"
        Me.StateLabel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel8.BlendFactor = 1.0!
        Me.StateLabel8.BlendPosition = 0.5!
        Me.StateLabel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel8.Location = New System.Drawing.Point(59, 62)
        Me.StateLabel8.Name = "StateLabel8"
        Me.StateLabel8.PreventMouseWheelScroll = False
        Me.StateLabel8.ShowAsNormalLabel = False
        Me.StateLabel8.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel8.TabIndex = 312
        Me.StateLabel8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel8.TextMarginHorizontal = 0
        Me.StateLabel8.TextMarginVertical = 0
        Me.StateLabel8.VarName = "Video 2 Pid"
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(4, 62)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(55, 13)
        Me.Label25.TabIndex = 311
        Me.Label25.Text = "Video PID"
        Me.StateLabel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel9.BlendFactor = 1.0!
        Me.StateLabel9.BlendPosition = 0.5!
        Me.StateLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel9.Location = New System.Drawing.Point(59, 25)
        Me.StateLabel9.Name = "StateLabel9"
        Me.StateLabel9.PreventMouseWheelScroll = False
        Me.StateLabel9.ShowAsNormalLabel = False
        Me.StateLabel9.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel9.TabIndex = 399
        Me.StateLabel9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel9.TextMarginHorizontal = 0
        Me.StateLabel9.TextMarginVertical = 0
        Me.StateLabel9.VarName = "Video 2 State"
        Me.StateLabel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel10.BlendFactor = 1.0!
        Me.StateLabel10.BlendPosition = 0.5!
        Me.StateLabel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel10.Location = New System.Drawing.Point(59, 79)
        Me.StateLabel10.Name = "StateLabel10"
        Me.StateLabel10.PreventMouseWheelScroll = False
        Me.StateLabel10.ShowAsNormalLabel = False
        Me.StateLabel10.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel10.TabIndex = 310
        Me.StateLabel10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel10.TextMarginHorizontal = 0
        Me.StateLabel10.TextMarginVertical = 0
        Me.StateLabel10.VarName = "Pcr 2 Pid"
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(4, 79)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 13)
        Me.Label26.TabIndex = 307
        Me.Label26.Text = "PCR PID"
        Me.MyPanel10.BackColor = System.Drawing.Color.NavajoWhite
        Me.MyPanel10.BlendFactor = 1.0!
        Me.MyPanel10.BlendPosition = 0.5!
        Me.MyPanel10.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel10.BorderWidth = 2.0!
        Me.MyPanel10.Controls.Add(Me.sbnScaler2)
        Me.MyPanel10.Controls.Add(Me.StateLabel11)
        Me.MyPanel10.Curvature = 4
        Me.MyPanel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel10.Location = New System.Drawing.Point(20, 31)
        Me.MyPanel10.Name = "MyPanel10"
        Me.MyPanel10.PreventMouseWheelScroll = False
        Me.MyPanel10.Size = New System.Drawing.Size(102, 82)
        Me.MyPanel10.TabIndex = 308
        Me.MyPanel10.Text = "Scaler"
        Me.MyPanel10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel10.TextMarginHorizontal = 1
        Me.MyPanel10.TextMarginVertical = 7
        Me.sbnScaler2.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbnScaler2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbnScaler2.Image = CType(resources.GetObject("sbnScaler2.Image"), System.Drawing.Image)
        Me.sbnScaler2.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbnScaler2.Location = New System.Drawing.Point(5, 5)
        Me.sbnScaler2.Name = "sbnScaler2"
        Me.sbnScaler2.Size = New System.Drawing.Size(18, 15)
        Me.sbnScaler2.TabIndex = 316
        Me.sbnScaler2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbnScaler2.TextMarginHorizontal = 0
        Me.sbnScaler2.TextMarginVertical = 0
        Me.StateLabel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel11.BlendFactor = 1.0!
        Me.StateLabel11.BlendPosition = 0.5!
        Me.StateLabel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel11.Location = New System.Drawing.Point(12, 34)
        Me.StateLabel11.Name = "StateLabel11"
        Me.StateLabel11.PreventMouseWheelScroll = False
        Me.StateLabel11.ShowAsNormalLabel = False
        Me.StateLabel11.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel11.TabIndex = 314
        Me.StateLabel11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel11.TextMarginHorizontal = 0
        Me.StateLabel11.TextMarginVertical = 0
        Me.StateLabel11.VarName = "Scaler 2 State"
        Me.MyShapeControl12.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl12.BorderWidth = 3
        Me.MyShapeControl12.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl12.Location = New System.Drawing.Point(122, 72)
        Me.MyShapeControl12.Name = "MyShapeControl12"
        Me.MyShapeControl12.Shape = MyControls.ShapeControl.ShapeType.Line_Horizontal
        Me.MyShapeControl12.Size = New System.Drawing.Size(10, 1)
        Me.MyShapeControl12.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl12.TabIndex = 598
        Me.MyShapeControl12.UseGradient = False
        Me.MyShapeControl13.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl13.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl13.BorderWidth = 4
        Me.MyShapeControl13.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl13.Location = New System.Drawing.Point(132, 68)
        Me.MyShapeControl13.Name = "MyShapeControl13"
        Me.MyShapeControl13.Shape = MyControls.ShapeControl.ShapeType.Triangle_Right
        Me.MyShapeControl13.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl13.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl13.TabIndex = 599
        Me.MyShapeControl13.UseGradient = False
        Me.lblLeftLevel2.AutoSize = True
        Me.lblLeftLevel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftLevel2.Location = New System.Drawing.Point(40, 157)
        Me.lblLeftLevel2.Name = "lblLeftLevel2"
        Me.lblLeftLevel2.Size = New System.Drawing.Size(54, 13)
        Me.lblLeftLevel2.TabIndex = 405
        Me.lblLeftLevel2.Text = "Left Level"
        Me.lblRightLevel2.AutoSize = True
        Me.lblRightLevel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightLevel2.Location = New System.Drawing.Point(40, 189)
        Me.lblRightLevel2.Name = "lblRightLevel2"
        Me.lblRightLevel2.Size = New System.Drawing.Size(61, 13)
        Me.lblRightLevel2.TabIndex = 406
        Me.lblRightLevel2.Text = "Right Level"
        Me.MyShapeControl14.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl14.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl14.BorderWidth = 4
        Me.MyShapeControl14.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl14.Location = New System.Drawing.Point(11, 68)
        Me.MyShapeControl14.Name = "MyShapeControl14"
        Me.MyShapeControl14.Shape = MyControls.ShapeControl.ShapeType.Triangle_Right
        Me.MyShapeControl14.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl14.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl14.TabIndex = 467
        Me.MyShapeControl14.UseGradient = False
        Me.MyShapeControl28.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl28.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl28.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl28.BorderWidth = 4
        Me.MyShapeControl28.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl28.Location = New System.Drawing.Point(112, 388)
        Me.MyShapeControl28.Name = "MyShapeControl28"
        Me.MyShapeControl28.Shape = MyControls.ShapeControl.ShapeType.Triangle_Right
        Me.MyShapeControl28.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl28.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl28.TabIndex = 752
        Me.MyShapeControl28.UseGradient = False
        Me.MyShapeControl29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl29.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl29.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl29.BorderWidth = 3
        Me.MyShapeControl29.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl29.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl29.Location = New System.Drawing.Point(50, 392)
        Me.MyShapeControl29.Name = "MyShapeControl29"
        Me.MyShapeControl29.Shape = MyControls.ShapeControl.ShapeType.Line_Horizontal
        Me.MyShapeControl29.Size = New System.Drawing.Size(62, 1)
        Me.MyShapeControl29.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl29.TabIndex = 751
        Me.MyShapeControl29.UseGradient = False
        Me.MyPanel29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MyPanel29.BackColor = System.Drawing.Color.Aquamarine
        Me.MyPanel29.BlendFactor = 1.0!
        Me.MyPanel29.BlendPosition = 0.5!
        Me.MyPanel29.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel29.Curvature = 4
        Me.MyPanel29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel29.Location = New System.Drawing.Point(47, 298)
        Me.MyPanel29.Name = "MyPanel29"
        Me.MyPanel29.PreventMouseWheelScroll = False
        Me.MyPanel29.Size = New System.Drawing.Size(51, 17)
        Me.MyPanel29.TabIndex = 801
        Me.MyPanel29.Text = "Test SD"
        Me.MyPanel29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel29.TextMarginHorizontal = -1
        Me.MyPanel29.TextMarginVertical = 0
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(51, 378)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(49, 13)
        Me.Label36.TabIndex = 750
        Me.Label36.Text = "Analog 1"
        Me.MyShapeControl30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl30.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl30.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl30.BorderWidth = 4
        Me.MyShapeControl30.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl30.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl30.Location = New System.Drawing.Point(112, 368)
        Me.MyShapeControl30.Name = "MyShapeControl30"
        Me.MyShapeControl30.Shape = MyControls.ShapeControl.ShapeType.Triangle_Right
        Me.MyShapeControl30.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl30.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl30.TabIndex = 749
        Me.MyShapeControl30.UseGradient = False
        Me.MyShapeControl21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl21.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl21.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl21.BorderWidth = 3
        Me.MyShapeControl21.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl21.Location = New System.Drawing.Point(147, 412)
        Me.MyShapeControl21.Name = "MyShapeControl21"
        Me.MyShapeControl21.Shape = MyControls.ShapeControl.ShapeType.Line_Horizontal
        Me.MyShapeControl21.Size = New System.Drawing.Size(22, 1)
        Me.MyShapeControl21.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl21.TabIndex = 737
        Me.MyShapeControl21.UseGradient = False
        Me.MyShapeControl31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl31.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl31.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl31.BorderWidth = 3
        Me.MyShapeControl31.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl31.Location = New System.Drawing.Point(50, 372)
        Me.MyShapeControl31.Name = "MyShapeControl31"
        Me.MyShapeControl31.Shape = MyControls.ShapeControl.ShapeType.Line_Horizontal
        Me.MyShapeControl31.Size = New System.Drawing.Size(62, 1)
        Me.MyShapeControl31.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl31.TabIndex = 748
        Me.MyShapeControl31.UseGradient = False
        Me.lblSdi2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSdi2.AutoSize = True
        Me.lblSdi2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSdi2.Location = New System.Drawing.Point(51, 358)
        Me.lblSdi2.Name = "lblSdi2"
        Me.lblSdi2.Size = New System.Drawing.Size(25, 13)
        Me.lblSdi2.TabIndex = 747
        Me.lblSdi2.Text = "SDI"
        Me.MyPanel31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MyPanel31.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.MyPanel31.BlendFactor = 1.0!
        Me.MyPanel31.BlendPosition = 0.5!
        Me.MyPanel31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel31.Curvature = 3
        Me.MyPanel31.Location = New System.Drawing.Point(492, 349)
        Me.MyPanel31.Name = "MyPanel31"
        Me.MyPanel31.PreventMouseWheelScroll = False
        Me.MyPanel31.Size = New System.Drawing.Size(6, 6)
        Me.MyPanel31.TabIndex = 643
        Me.MyPanel31.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel31.TextMarginHorizontal = 0
        Me.MyPanel31.TextMarginVertical = 0
        Me.MyShapeControl15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl15.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl15.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl15.BorderWidth = 3
        Me.MyShapeControl15.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl15.Location = New System.Drawing.Point(147, 297)
        Me.MyShapeControl15.Name = "MyShapeControl15"
        Me.MyShapeControl15.Shape = MyControls.ShapeControl.ShapeType.Line_Horizontal
        Me.MyShapeControl15.Size = New System.Drawing.Size(22, 1)
        Me.MyShapeControl15.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl15.TabIndex = 746
        Me.MyShapeControl15.UseGradient = False
        Me.ShapeControl136.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ShapeControl136.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl136.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl136.BorderWidth = 3
        Me.ShapeControl136.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl136.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl136.Location = New System.Drawing.Point(494, 110)
        Me.ShapeControl136.Name = "ShapeControl136"
        Me.ShapeControl136.Shape = MyControls.ShapeControl.ShapeType.Line_Horizontal
        Me.ShapeControl136.Size = New System.Drawing.Size(1, 242)
        Me.ShapeControl136.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl136.TabIndex = 642
        Me.ShapeControl136.UseGradient = False
        Me.MyPanel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MyPanel14.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.MyPanel14.BlendFactor = 1.0!
        Me.MyPanel14.BlendPosition = 0.5!
        Me.MyPanel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel14.Curvature = 3
        Me.MyPanel14.Location = New System.Drawing.Point(14, 23)
        Me.MyPanel14.Name = "MyPanel14"
        Me.MyPanel14.PreventMouseWheelScroll = False
        Me.MyPanel14.Size = New System.Drawing.Size(6, 6)
        Me.MyPanel14.TabIndex = 485
        Me.MyPanel14.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel14.TextMarginHorizontal = 0
        Me.MyPanel14.TextMarginVertical = 0
        Me.ShapeControl135.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ShapeControl135.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl135.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl135.BorderWidth = 4
        Me.ShapeControl135.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl135.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl135.Location = New System.Drawing.Point(617, 309)
        Me.ShapeControl135.Name = "ShapeControl135"
        Me.ShapeControl135.Shape = MyControls.ShapeControl.ShapeType.Arrow_Left
        Me.ShapeControl135.Size = New System.Drawing.Size(8, 9)
        Me.ShapeControl135.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl135.TabIndex = 641
        Me.ShapeControl135.UseGradient = False
        Me.ShapeControl72.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ShapeControl72.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl72.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl72.BorderWidth = 3
        Me.ShapeControl72.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl72.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl72.Location = New System.Drawing.Point(16, 27)
        Me.ShapeControl72.Name = "ShapeControl72"
        Me.ShapeControl72.Shape = MyControls.ShapeControl.ShapeType.Line_Horizontal
        Me.ShapeControl72.Size = New System.Drawing.Size(1, 120)
        Me.ShapeControl72.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl72.TabIndex = 482
        Me.ShapeControl72.UseGradient = False
        Me.ShapeControl12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ShapeControl12.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl12.BorderWidth = 3
        Me.ShapeControl12.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl12.Location = New System.Drawing.Point(29, 7)
        Me.ShapeControl12.Name = "ShapeControl12"
        Me.ShapeControl12.Shape = MyControls.ShapeControl.ShapeType.Line_Horizontal
        Me.ShapeControl12.Size = New System.Drawing.Size(1, 140)
        Me.ShapeControl12.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl12.TabIndex = 483
        Me.ShapeControl12.UseGradient = False
        Me.MyPanel13.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.MyPanel13.BlendFactor = 1.0!
        Me.MyPanel13.BlendPosition = 0.5!
        Me.MyPanel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel13.Curvature = 3
        Me.MyPanel13.Location = New System.Drawing.Point(27, 3)
        Me.MyPanel13.Name = "MyPanel13"
        Me.MyPanel13.PreventMouseWheelScroll = False
        Me.MyPanel13.Size = New System.Drawing.Size(6, 6)
        Me.MyPanel13.TabIndex = 484
        Me.MyPanel13.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel13.TextMarginHorizontal = 0
        Me.MyPanel13.TextMarginVertical = 0
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(513, 97)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(55, 13)
        Me.Label60.TabIndex = 645
        Me.Label60.Text = "Enc 2 Out"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tmrPaintConnections.Interval = 25
        Me.tmrCancelDoingSet.Interval = 4000
        Me.Panel1.Controls.Add(Me.ShapeControl36)
        Me.Panel1.Controls.Add(Me.MyPanel1)
        Me.Panel1.Controls.Add(Me.MyShapeControl47)
        Me.Panel1.Controls.Add(Me.MyShapeControl48)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.ShapeControl65)
        Me.Panel1.Controls.Add(Me.MyPanel27)
        Me.Panel1.Controls.Add(Me.ShapeControl64)
        Me.Panel1.Controls.Add(Me.MyShapeControl46)
        Me.Panel1.Controls.Add(Me.ShapeControl66)
        Me.Panel1.Controls.Add(Me.pnlEncoder)
        Me.Panel1.Controls.Add(Me.ShapeControl63)
        Me.Panel1.Controls.Add(Me.MyShapeControl45)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.MyPanel18)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.MyShapeControl39)
        Me.Panel1.Controls.Add(Me.ShapeControl67)
        Me.Panel1.Controls.Add(Me.MyPanel2)
        Me.Panel1.Controls.Add(Me.ShapeControl57)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.ShapeControl68)
        Me.Panel1.Controls.Add(Me.MyPanel4)
        Me.Panel1.Controls.Add(Me.ShapeControl56)
        Me.Panel1.Controls.Add(Me.sbnVideo1Enable)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.MyPanel3)
        Me.Panel1.Controls.Add(Me.ShapeControl76)
        Me.Panel1.Controls.Add(Me.sbnAudio1Enable)
        Me.Panel1.Controls.Add(Me.MyPanel21)
        Me.Panel1.Controls.Add(Me.lblSdi1)
        Me.Panel1.Controls.Add(Me.ShapeControl77)
        Me.Panel1.Controls.Add(Me.MyShapeControl44)
        Me.Panel1.Controls.Add(Me.MyPanel22)
        Me.Panel1.Controls.Add(Me.ShapeControl35)
        Me.Panel1.Controls.Add(Me.ShapeControl78)
        Me.Panel1.Controls.Add(Me.MyShapeControl43)
        Me.Panel1.Controls.Add(Me.MyPanel19)
        Me.Panel1.Controls.Add(Me.ShapeControl34)
        Me.Panel1.Controls.Add(Me.ShapeControl79)
        Me.Panel1.Controls.Add(Me.MyShapeControl42)
        Me.Panel1.Controls.Add(Me.MyPanel20)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.ShapeControl80)
        Me.Panel1.Controls.Add(Me.MyShapeControl41)
        Me.Panel1.Controls.Add(Me.MyPanel11)
        Me.Panel1.Controls.Add(Me.ShapeControl33)
        Me.Panel1.Controls.Add(Me.ShapeControl81)
        Me.Panel1.Controls.Add(Me.MyShapeControl38)
        Me.Panel1.Controls.Add(Me.ShapeControl59)
        Me.Panel1.Controls.Add(Me.ShapeControl32)
        Me.Panel1.Controls.Add(Me.ShapeControl82)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.ShapeControl58)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.ShapeControl101)
        Me.Panel1.Controls.Add(Me.MyShapeControl37)
        Me.Panel1.Controls.Add(Me.MyPanel17)
        Me.Panel1.Controls.Add(Me.ShapeControl31)
        Me.Panel1.Controls.Add(Me.MyPanel23)
        Me.Panel1.Controls.Add(Me.MyShapeControl34)
        Me.Panel1.Controls.Add(Me.ShapeControl30)
        Me.Panel1.Controls.Add(Me.ShapeControl104)
        Me.Panel1.Controls.Add(Me.MyShapeControl33)
        Me.Panel1.Controls.Add(Me.ShapeControl40)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.ShapeControl122)
        Me.Panel1.Controls.Add(Me.MyPanel24)
        Me.Panel1.Controls.Add(Me.ShapeControl29)
        Me.Panel1.Controls.Add(Me.ShapeControl134)
        Me.Panel1.Controls.Add(Me.MyPanel28)
        Me.Panel1.Controls.Add(Me.ShapeControl37)
        Me.Panel1.Controls.Add(Me.ShapeControl28)
        Me.Panel1.Controls.Add(Me.MyPanel30)
        Me.Panel1.Controls.Add(Me.MyShapeControl11)
        Me.Panel1.Controls.Add(Me.ShapeControl38)
        Me.Panel1.Controls.Add(Me.ShapeControl27)
        Me.Panel1.Controls.Add(Me.Label59)
        Me.Panel1.Controls.Add(Me.MyShapeControl10)
        Me.Panel1.Controls.Add(Me.MyPanel16)
        Me.Panel1.Controls.Add(Me.ShapeControl26)
        Me.Panel1.Controls.Add(Me.Label61)
        Me.Panel1.Controls.Add(Me.MyShapeControl9)
        Me.Panel1.Controls.Add(Me.ShapeControl45)
        Me.Panel1.Controls.Add(Me.ShapeControl25)
        Me.Panel1.Controls.Add(Me.MyShapeControl6)
        Me.Panel1.Controls.Add(Me.MyShapeControl8)
        Me.Panel1.Controls.Add(Me.ShapeControl46)
        Me.Panel1.Controls.Add(Me.ShapeControl24)
        Me.Panel1.Controls.Add(Me.pnlRouter)
        Me.Panel1.Controls.Add(Me.MyShapeControl7)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.MyShapeControl4)
        Me.Panel1.Controls.Add(Me.MyShapeControl5)
        Me.Panel1.Controls.Add(Me.ShapeControl47)
        Me.Panel1.Controls.Add(Me.pnlMUX)
        Me.Panel1.Controls.Add(Me.pnlEncoder2)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 600)
        Me.Panel1.TabIndex = 808
        '
        'ENRPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ENRPanel"
        Me.MyPanel24.ResumeLayout(False)
        Me.MyPanel24.PerformLayout()
        Me.MyPanel28.ResumeLayout(False)
        Me.MyPanel28.PerformLayout()
        Me.pnlRouter.ResumeLayout(False)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.pnlEncoder.ResumeLayout(False)
        Me.pnlEncoder.PerformLayout()
        Me.MyPanel5.ResumeLayout(False)
        Me.MyPanel5.PerformLayout()
        Me.pnlSdi1.ResumeLayout(False)
        Me.pnlSdi1.PerformLayout()
        Me.pnlSFN.ResumeLayout(False)
        Me.pnlSFN.PerformLayout()
        Me.MyPanel6.ResumeLayout(False)
        Me.pnlEncoder2.ResumeLayout(False)
        Me.pnlEncoder2.PerformLayout()
        Me.MyPanel12.ResumeLayout(False)
        Me.MyPanel12.PerformLayout()
        Me.MyPanel15.ResumeLayout(False)
        Me.MyPanel15.PerformLayout()
        Me.MyPanel7.ResumeLayout(False)
        Me.MyPanel7.PerformLayout()
        Me.MyPanel8.ResumeLayout(False)
        Me.MyPanel8.PerformLayout()
        Me.pnlSdi2.ResumeLayout(False)
        Me.pnlSdi2.PerformLayout()
        Me.MyPanel9.ResumeLayout(False)
        Me.MyPanel9.PerformLayout()
        Me.MyPanel10.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
