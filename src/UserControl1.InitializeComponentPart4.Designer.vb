Partial Class UserControl1
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.MyPanel12.TextMarginHorizontal = -2
        Me.MyPanel12.TextMarginVertical = 0
        '
        'MyPanel11
        '
        Me.MyPanel11.BackColor = System.Drawing.Color.Aquamarine
        Me.MyPanel11.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel11.Curvature = 4
        Me.MyPanel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel11.Location = New System.Drawing.Point(93, 299)
        Me.MyPanel11.Name = "MyPanel11"
        Me.MyPanel11.PreventMouseWheelScroll = False
        Me.MyPanel11.Size = New System.Drawing.Size(43, 17)
        Me.MyPanel11.TabIndex = 500
        Me.MyPanel11.Text = "Test"
        Me.MyPanel11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel11.TextMarginHorizontal = -2
        Me.MyPanel11.TextMarginVertical = 0
        '
        'ShapeControl62
        '
        Me.ShapeControl62.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl62.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl62.BorderWidth = 3
        Me.ShapeControl62.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl62.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl62.Location = New System.Drawing.Point(63, 529)
        Me.ShapeControl62.Name = "ShapeControl62"
        Me.ShapeControl62.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl62.Size = New System.Drawing.Size(29, 4)
        Me.ShapeControl62.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl62.TabIndex = 499
        Me.ShapeControl62.UseGradient = False
        '
        'ShapeControl61
        '
        Me.ShapeControl61.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl61.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl61.BorderWidth = 3
        Me.ShapeControl61.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl61.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl61.Location = New System.Drawing.Point(63, 275)
        Me.ShapeControl61.Name = "ShapeControl61"
        Me.ShapeControl61.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl61.Size = New System.Drawing.Size(4, 254)
        Me.ShapeControl61.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl61.TabIndex = 498
        Me.ShapeControl61.UseGradient = False
        '
        'ShapeControl60
        '
        Me.ShapeControl60.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl60.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl60.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl60.BorderWidth = 4
        Me.ShapeControl60.CenterColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl60.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl60.Location = New System.Drawing.Point(89, 512)
        Me.ShapeControl60.Name = "ShapeControl60"
        Me.ShapeControl60.Shape = MyControls.ShapeControl.ShapeType.RoundedRectangleHoriz
        Me.ShapeControl60.Size = New System.Drawing.Size(7, 38)
        Me.ShapeControl60.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl60.TabIndex = 497
        Me.ShapeControl60.UseGradient = False
        '
        'ShapeControl59
        '
        Me.ShapeControl59.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl59.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl59.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl59.BorderWidth = 4
        Me.ShapeControl59.CenterColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl59.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl59.Location = New System.Drawing.Point(89, 254)
        Me.ShapeControl59.Name = "ShapeControl59"
        Me.ShapeControl59.Shape = MyControls.ShapeControl.ShapeType.RoundedRectangleHoriz
        Me.ShapeControl59.Size = New System.Drawing.Size(7, 38)
        Me.ShapeControl59.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl59.TabIndex = 496
        Me.ShapeControl59.UseGradient = False
        '
        'ShapeControl58
        '
        Me.ShapeControl58.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl58.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl58.BorderWidth = 3
        Me.ShapeControl58.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl58.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl58.Location = New System.Drawing.Point(56, 272)
        Me.ShapeControl58.Name = "ShapeControl58"
        Me.ShapeControl58.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl58.Size = New System.Drawing.Size(33, 4)
        Me.ShapeControl58.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl58.TabIndex = 495
        Me.ShapeControl58.UseGradient = False
        '
        'MyPanel17
        '
        Me.MyPanel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel17.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel17.Curvature = 8
        Me.MyPanel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel17.Location = New System.Drawing.Point(4, 266)
        Me.MyPanel17.Name = "MyPanel17"
        Me.MyPanel17.PreventMouseWheelScroll = False
        Me.MyPanel17.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel17.TabIndex = 494
        Me.MyPanel17.Text = "AUDIO"
        Me.MyPanel17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel17.TextMarginHorizontal = -2
        Me.MyPanel17.TextMarginVertical = 0
        '
        'pnlMPX
        '
        Me.pnlMPX.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlMPX.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlMPX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMPX.BorderWidth = 2.0!
        Me.pnlMPX.Controls.Add(Me.SetButton4)
        Me.pnlMPX.Curvature = 4
        Me.pnlMPX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMPX.Location = New System.Drawing.Point(537, 269)
        Me.pnlMPX.Name = "pnlMPX"
        Me.pnlMPX.PreventMouseWheelScroll = False
        Me.pnlMPX.Size = New System.Drawing.Size(50, 146)
        Me.pnlMPX.TabIndex = 486
        Me.pnlMPX.Text = "MUX"
        Me.pnlMPX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlMPX.TextMarginHorizontal = 0
        Me.pnlMPX.TextMarginVertical = 0
        '
        'SetButton4
        '
        Me.SetButton4.Location = New System.Drawing.Point(4, 4)
        Me.SetButton4.Name = "SetButton4"
        Me.SetButton4.Size = New System.Drawing.Size(18, 15)
        Me.SetButton4.TabIndex = 699
        '
        'MyPanel14
        '
        Me.MyPanel14.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.MyPanel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel14.Curvature = 3
        Me.MyPanel14.Location = New System.Drawing.Point(71, 156)
        Me.MyPanel14.Name = "MyPanel14"
        Me.MyPanel14.PreventMouseWheelScroll = False
        Me.MyPanel14.Size = New System.Drawing.Size(6, 6)
        Me.MyPanel14.TabIndex = 485
        Me.MyPanel14.Text = "MyPanel14"
        Me.MyPanel14.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel14.TextMarginHorizontal = 0
        Me.MyPanel14.TextMarginVertical = 0
        '
        'MyPanel13
        '
        Me.MyPanel13.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.MyPanel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel13.Curvature = 3
        Me.MyPanel13.Location = New System.Drawing.Point(77, 138)
        Me.MyPanel13.Name = "MyPanel13"
        Me.MyPanel13.PreventMouseWheelScroll = False
        Me.MyPanel13.Size = New System.Drawing.Size(6, 6)
        Me.MyPanel13.TabIndex = 484
        Me.MyPanel13.Text = "MyPanel13"
        Me.MyPanel13.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel13.TextMarginHorizontal = 0
        Me.MyPanel13.TextMarginVertical = 0
        '
        'ShapeControl12
        '
        Me.ShapeControl12.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl12.BorderWidth = 3
        Me.ShapeControl12.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl12.Location = New System.Drawing.Point(79, 140)
        Me.ShapeControl12.Name = "ShapeControl12"
        Me.ShapeControl12.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl12.Size = New System.Drawing.Size(1, 131)
        Me.ShapeControl12.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl12.TabIndex = 483
        Me.ShapeControl12.UseGradient = False
        '
        'ShapeControl72
        '
        Me.ShapeControl72.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl72.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl72.BorderWidth = 3
        Me.ShapeControl72.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl72.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl72.Location = New System.Drawing.Point(73, 158)
        Me.ShapeControl72.Name = "ShapeControl72"
        Me.ShapeControl72.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl72.Size = New System.Drawing.Size(1, 113)
        Me.ShapeControl72.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl72.TabIndex = 482
        Me.ShapeControl72.UseGradient = False
        '
        'ShapeControl43
        '
        Me.ShapeControl43.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl43.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl43.BorderWidth = 3
        Me.ShapeControl43.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl43.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl43.Location = New System.Drawing.Point(79, 398)
        Me.ShapeControl43.Name = "ShapeControl43"
        Me.ShapeControl43.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl43.Size = New System.Drawing.Size(68, 1)
        Me.ShapeControl43.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl43.TabIndex = 481
        Me.ShapeControl43.UseGradient = False
        '
        'ShapeControl44
        '
        Me.ShapeControl44.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl44.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl44.BorderWidth = 4
        Me.ShapeControl44.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl44.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl44.Location = New System.Drawing.Point(249, 412)
        Me.ShapeControl44.Name = "ShapeControl44"
        Me.ShapeControl44.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl44.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl44.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl44.TabIndex = 480
        Me.ShapeControl44.UseGradient = False
        '
        'MyComboBox4
        '
        Me.MyComboBox4.BackColor = System.Drawing.SystemColors.Window
        Me.MyComboBox4.Location = New System.Drawing.Point(179, 400)
        Me.MyComboBox4.Name = "MyComboBox4"
        Me.MyComboBox4.SelectedIndex = -1
        Me.MyComboBox4.SelectedItem = Nothing
        Me.MyComboBox4.SelectionLength = 0
        Me.MyComboBox4.Size = New System.Drawing.Size(64, 15)
        Me.MyComboBox4.TabIndex = 479
        '
        'ShapeControl48
        '
        Me.ShapeControl48.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl48.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl48.BorderWidth = 3
        Me.ShapeControl48.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl48.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl48.Location = New System.Drawing.Point(175, 416)
        Me.ShapeControl48.Name = "ShapeControl48"
        Me.ShapeControl48.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl48.Size = New System.Drawing.Size(76, 1)
        Me.ShapeControl48.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl48.TabIndex = 478
        Me.ShapeControl48.UseGradient = False
        '
        'ShapeControl49
        '
        Me.ShapeControl49.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl49.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl49.BorderWidth = 4
        Me.ShapeControl49.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl49.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl49.Location = New System.Drawing.Point(144, 430)
        Me.ShapeControl49.Name = "ShapeControl49"
        Me.ShapeControl49.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl49.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl49.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl49.TabIndex = 477
        Me.ShapeControl49.UseGradient = False
        '
        'ShapeControl50
        '
        Me.ShapeControl50.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl50.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl50.BorderWidth = 3
        Me.ShapeControl50.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl50.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl50.Location = New System.Drawing.Point(136, 434)
        Me.ShapeControl50.Name = "ShapeControl50"
        Me.ShapeControl50.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl50.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl50.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl50.TabIndex = 476
        Me.ShapeControl50.UseGradient = False
        '
        'ShapeControl51
        '
        Me.ShapeControl51.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl51.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl51.BorderWidth = 4
        Me.ShapeControl51.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl51.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl51.Location = New System.Drawing.Point(144, 412)
        Me.ShapeControl51.Name = "ShapeControl51"
        Me.ShapeControl51.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl51.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl51.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl51.TabIndex = 473
        Me.ShapeControl51.UseGradient = False
        '
        'ShapeControl52
        '
        Me.ShapeControl52.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl52.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl52.BorderWidth = 3
        Me.ShapeControl52.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl52.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl52.Location = New System.Drawing.Point(73, 416)
        Me.ShapeControl52.Name = "ShapeControl52"
        Me.ShapeControl52.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl52.Size = New System.Drawing.Size(76, 1)
        Me.ShapeControl52.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl52.TabIndex = 472
        Me.ShapeControl52.UseGradient = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(109, 403)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(36, 13)
        Me.Label36.TabIndex = 471
        Me.Label36.Text = "SFP 4"
        '
        'ShapeControl53
        '
        Me.ShapeControl53.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl53.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl53.BorderWidth = 4
        Me.ShapeControl53.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl53.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl53.Location = New System.Drawing.Point(144, 394)
        Me.ShapeControl53.Name = "ShapeControl53"
        Me.ShapeControl53.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl53.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl53.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl53.TabIndex = 470
        Me.ShapeControl53.UseGradient = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(109, 385)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(36, 13)
        Me.Label37.TabIndex = 469
        Me.Label37.Text = "SFP 3"
        '
        'ShapeControl40
        '
        Me.ShapeControl40.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl40.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl40.BorderWidth = 3
        Me.ShapeControl40.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl40.Location = New System.Drawing.Point(56, 141)
        Me.ShapeControl40.Name = "ShapeControl40"
        Me.ShapeControl40.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl40.Size = New System.Drawing.Size(90, 1)
        Me.ShapeControl40.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl40.TabIndex = 468
        Me.ShapeControl40.UseGradient = False
        '
        'ShapeControl11
        '
        Me.ShapeControl11.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl11.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl11.BorderWidth = 4
        Me.ShapeControl11.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl11.Location = New System.Drawing.Point(249, 155)
        Me.ShapeControl11.Name = "ShapeControl11"
        Me.ShapeControl11.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl11.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl11.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl11.TabIndex = 467
        Me.ShapeControl11.UseGradient = False
        '
        'MyComboBox3
        '
        Me.MyComboBox3.BackColor = System.Drawing.SystemColors.Window
        Me.MyComboBox3.Location = New System.Drawing.Point(179, 143)
        Me.MyComboBox3.Name = "MyComboBox3"
        Me.MyComboBox3.SelectedIndex = -1
        Me.MyComboBox3.SelectedItem = Nothing
        Me.MyComboBox3.SelectionLength = 0
        Me.MyComboBox3.Size = New System.Drawing.Size(64, 15)
        Me.MyComboBox3.TabIndex = 466
        '
        'ShapeControl36
        '
        Me.ShapeControl36.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl36.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl36.BorderWidth = 3
        Me.ShapeControl36.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl36.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl36.Location = New System.Drawing.Point(175, 159)
        Me.ShapeControl36.Name = "ShapeControl36"
        Me.ShapeControl36.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl36.Size = New System.Drawing.Size(76, 1)
        Me.ShapeControl36.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl36.TabIndex = 465
        Me.ShapeControl36.UseGradient = False
        '
        'ShapeControl37
        '
        Me.ShapeControl37.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl37.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl37.BorderWidth = 4
        Me.ShapeControl37.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl37.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl37.Location = New System.Drawing.Point(144, 173)
        Me.ShapeControl37.Name = "ShapeControl37"
        Me.ShapeControl37.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl37.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl37.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl37.TabIndex = 464
        Me.ShapeControl37.UseGradient = False
        '
        'ShapeControl38
        '
        Me.ShapeControl38.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl38.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl38.BorderWidth = 3
        Me.ShapeControl38.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl38.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl38.Location = New System.Drawing.Point(136, 177)
        Me.ShapeControl38.Name = "ShapeControl38"
        Me.ShapeControl38.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl38.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl38.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl38.TabIndex = 463
        Me.ShapeControl38.UseGradient = False
        '
        'MyPanel16
        '
        Me.MyPanel16.BackColor = System.Drawing.Color.Aquamarine
        Me.MyPanel16.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel16.Curvature = 4
        Me.MyPanel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel16.Location = New System.Drawing.Point(93, 168)
        Me.MyPanel16.Name = "MyPanel16"
        Me.MyPanel16.PreventMouseWheelScroll = False
        Me.MyPanel16.Size = New System.Drawing.Size(43, 17)
        Me.MyPanel16.TabIndex = 461
        Me.MyPanel16.Text = "Test"
        Me.MyPanel16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel16.TextMarginHorizontal = -2
        Me.MyPanel16.TextMarginVertical = 0
        '
        'ShapeControl45
        '
        Me.ShapeControl45.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl45.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl45.BorderWidth = 4
        Me.ShapeControl45.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl45.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl45.Location = New System.Drawing.Point(144, 155)
        Me.ShapeControl45.Name = "ShapeControl45"
        Me.ShapeControl45.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl45.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl45.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl45.TabIndex = 454
        Me.ShapeControl45.UseGradient = False
        '
        'ShapeControl46
        '
        Me.ShapeControl46.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl46.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl46.BorderWidth = 3
        Me.ShapeControl46.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl46.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl46.Location = New System.Drawing.Point(56, 159)
        Me.ShapeControl46.Name = "ShapeControl46"
        Me.ShapeControl46.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl46.Size = New System.Drawing.Size(90, 1)
        Me.ShapeControl46.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl46.TabIndex = 453
        Me.ShapeControl46.UseGradient = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(109, 146)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(36, 13)
        Me.Label38.TabIndex = 452
        Me.Label38.Text = "SFP 4"
        '
        'ShapeControl47
        '
        Me.ShapeControl47.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl47.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl47.BorderWidth = 4
        Me.ShapeControl47.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl47.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl47.Location = New System.Drawing.Point(144, 137)
        Me.ShapeControl47.Name = "ShapeControl47"
        Me.ShapeControl47.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl47.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl47.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl47.TabIndex = 451
        Me.ShapeControl47.UseGradient = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(109, 128)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(36, 13)
        Me.Label39.TabIndex = 449
        Me.Label39.Text = "SFP 3"
        '
        'ShapeControl24
        '
        Me.ShapeControl24.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl24.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl24.BorderWidth = 4
        Me.ShapeControl24.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl24.Location = New System.Drawing.Point(357, 269)
        Me.ShapeControl24.Name = "ShapeControl24"
        Me.ShapeControl24.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl24.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl24.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl24.TabIndex = 448
        Me.ShapeControl24.UseGradient = False
        '
        'MyComboBox2
        '
        Me.MyComboBox2.BackColor = System.Drawing.SystemColors.Window
        Me.MyComboBox2.Location = New System.Drawing.Point(179, 257)
        Me.MyComboBox2.Name = "MyComboBox2"
        Me.MyComboBox2.SelectedIndex = -1
        Me.MyComboBox2.SelectedItem = Nothing
        Me.MyComboBox2.SelectionLength = 0
        Me.MyComboBox2.Size = New System.Drawing.Size(64, 15)
        Me.MyComboBox2.TabIndex = 447
        '
        'ShapeControl25
        '
        Me.ShapeControl25.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl25.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl25.BorderWidth = 3
        Me.ShapeControl25.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl25.Location = New System.Drawing.Point(175, 273)
        Me.ShapeControl25.Name = "ShapeControl25"
        Me.ShapeControl25.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl25.Size = New System.Drawing.Size(182, 1)
        Me.ShapeControl25.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl25.TabIndex = 446
        Me.ShapeControl25.UseGradient = False
        '
        'ShapeControl26
        '
        Me.ShapeControl26.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl26.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl26.BorderWidth = 4
        Me.ShapeControl26.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl26.Location = New System.Drawing.Point(144, 304)
        Me.ShapeControl26.Name = "ShapeControl26"
        Me.ShapeControl26.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl26.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl26.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl26.TabIndex = 445
        Me.ShapeControl26.UseGradient = False
        '
        'ShapeControl27
        '
        Me.ShapeControl27.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl27.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl27.BorderWidth = 3
        Me.ShapeControl27.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl27.Location = New System.Drawing.Point(136, 308)
        Me.ShapeControl27.Name = "ShapeControl27"
        Me.ShapeControl27.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl27.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl27.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl27.TabIndex = 444
        Me.ShapeControl27.UseGradient = False
        '
        'ShapeControl28
        '
        Me.ShapeControl28.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl28.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl28.BorderWidth = 4
        Me.ShapeControl28.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl28.Location = New System.Drawing.Point(144, 287)
        Me.ShapeControl28.Name = "ShapeControl28"
        Me.ShapeControl28.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl28.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl28.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl28.TabIndex = 441
        Me.ShapeControl28.UseGradient = False
        '
        'ShapeControl29
        '
        Me.ShapeControl29.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl29.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl29.BorderWidth = 3
        Me.ShapeControl29.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl29.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl29.Location = New System.Drawing.Point(96, 291)
        Me.ShapeControl29.Name = "ShapeControl29"
        Me.ShapeControl29.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl29.Size = New System.Drawing.Size(50, 1)
        Me.ShapeControl29.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl29.TabIndex = 440
        Me.ShapeControl29.UseGradient = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(95, 277)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(43, 13)
        Me.Label32.TabIndex = 439
        Me.Label32.Text = "AES3 1"
        '
        'ShapeControl30
        '
        Me.ShapeControl30.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl30.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl30.BorderWidth = 4
        Me.ShapeControl30.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl30.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl30.Location = New System.Drawing.Point(144, 269)
        Me.ShapeControl30.Name = "ShapeControl30"
        Me.ShapeControl30.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl30.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl30.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl30.TabIndex = 438
        Me.ShapeControl30.UseGradient = False
        '
        'ShapeControl31
        '
        Me.ShapeControl31.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl31.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl31.BorderWidth = 3
        Me.ShapeControl31.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl31.Location = New System.Drawing.Point(96, 273)
        Me.ShapeControl31.Name = "ShapeControl31"
        Me.ShapeControl31.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl31.Size = New System.Drawing.Size(50, 1)
        Me.ShapeControl31.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl31.TabIndex = 437
        Me.ShapeControl31.UseGradient = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(95, 259)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(49, 13)
        Me.Label33.TabIndex = 436
        Me.Label33.Text = "Analog 2"
        '
        'ShapeControl32
        '
        Me.ShapeControl32.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl32.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl32.BorderWidth = 4
        Me.ShapeControl32.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl32.Location = New System.Drawing.Point(144, 251)
        Me.ShapeControl32.Name = "ShapeControl32"
        Me.ShapeControl32.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl32.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl32.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl32.TabIndex = 435
        Me.ShapeControl32.UseGradient = False
        '
        'ShapeControl33
        '
        Me.ShapeControl33.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl33.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl33.BorderWidth = 3
        Me.ShapeControl33.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl33.Location = New System.Drawing.Point(96, 255)
        Me.ShapeControl33.Name = "ShapeControl33"
        Me.ShapeControl33.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl33.Size = New System.Drawing.Size(50, 1)
        Me.ShapeControl33.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl33.TabIndex = 434
        Me.ShapeControl33.UseGradient = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(95, 241)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(49, 13)
        Me.Label34.TabIndex = 433
        Me.Label34.Text = "Analog 1"
        '
        'ShapeControl34
        '
        Me.ShapeControl34.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl34.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl34.BorderWidth = 4
        Me.ShapeControl34.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl34.Location = New System.Drawing.Point(144, 233)
        Me.ShapeControl34.Name = "ShapeControl34"
        Me.ShapeControl34.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl34.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl34.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl34.TabIndex = 432
        Me.ShapeControl34.UseGradient = False
        '
        'ShapeControl35
        '
        Me.ShapeControl35.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl35.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl35.BorderWidth = 3
        Me.ShapeControl35.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl35.Location = New System.Drawing.Point(96, 237)
        Me.ShapeControl35.Name = "ShapeControl35"
        Me.ShapeControl35.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl35.Size = New System.Drawing.Size(50, 1)
        Me.ShapeControl35.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl35.TabIndex = 431
        Me.ShapeControl35.UseGradient = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(95, 223)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(25, 13)
        Me.Label35.TabIndex = 430
        Me.Label35.Text = "SDI"
        '
        'MyComboBox1
        '
        Me.MyComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.MyComboBox1.Location = New System.Drawing.Point(179, 515)
        Me.MyComboBox1.Name = "MyComboBox1"
        Me.MyComboBox1.SelectedIndex = -1
        Me.MyComboBox1.SelectedItem = Nothing
        Me.MyComboBox1.SelectionLength = 0
        Me.MyComboBox1.Size = New System.Drawing.Size(64, 15)
        Me.MyComboBox1.TabIndex = 428
        '
        'ShapeControl23
        '
        Me.ShapeControl23.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl23.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl23.BorderWidth = 3
        Me.ShapeControl23.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl23.Location = New System.Drawing.Point(175, 531)
        Me.ShapeControl23.Name = "ShapeControl23"
        Me.ShapeControl23.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl23.Size = New System.Drawing.Size(182, 1)
        Me.ShapeControl23.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl23.TabIndex = 426
        Me.ShapeControl23.UseGradient = False
        '
        'ShapeControl22
        '
        Me.ShapeControl22.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl22.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl22.BorderWidth = 4
        Me.ShapeControl22.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl22.Location = New System.Drawing.Point(144, 562)
        Me.ShapeControl22.Name = "ShapeControl22"
        Me.ShapeControl22.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl22.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl22.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl22.TabIndex = 425
        Me.ShapeControl22.UseGradient = False
        '
        'ShapeControl21
        '
        Me.ShapeControl21.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl21.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl21.BorderWidth = 3
        Me.ShapeControl21.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl21.Location = New System.Drawing.Point(136, 566)
        Me.ShapeControl21.Name = "ShapeControl21"
        Me.ShapeControl21.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl21.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl21.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl21.TabIndex = 424
        Me.ShapeControl21.UseGradient = False
        '
        'ShapeControl1
        '
        Me.ShapeControl1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl1.BorderWidth = 4
        Me.ShapeControl1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl1.Location = New System.Drawing.Point(357, 527)
        Me.ShapeControl1.Name = "ShapeControl1"
        Me.ShapeControl1.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl1.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl1.TabIndex = 429
        Me.ShapeControl1.UseGradient = False
        '
        'ShapeControl19
        '
        Me.ShapeControl19.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl19.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl19.BorderWidth = 4
        Me.ShapeControl19.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl19.Location = New System.Drawing.Point(144, 545)
        Me.ShapeControl19.Name = "ShapeControl19"
        Me.ShapeControl19.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl19.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl19.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl19.TabIndex = 421
        Me.ShapeControl19.UseGradient = False
        '
        'ShapeControl20
        '
        Me.ShapeControl20.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl20.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl20.BorderWidth = 3
        Me.ShapeControl20.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl20.Location = New System.Drawing.Point(96, 549)
        Me.ShapeControl20.Name = "ShapeControl20"
        Me.ShapeControl20.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl20.Size = New System.Drawing.Size(50, 1)
        Me.ShapeControl20.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl20.TabIndex = 420
        Me.ShapeControl20.UseGradient = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(95, 535)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 13)
        Me.Label31.TabIndex = 419
        Me.Label31.Text = "AES3 2"
        '
        'ShapeControl17
        '
        Me.ShapeControl17.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl17.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl17.BorderWidth = 4
        Me.ShapeControl17.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl17.Location = New System.Drawing.Point(144, 527)
        Me.ShapeControl17.Name = "ShapeControl17"
        Me.ShapeControl17.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl17.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl17.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl17.TabIndex = 418
        Me.ShapeControl17.UseGradient = False
        '
        'ShapeControl18
        '
        Me.ShapeControl18.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl18.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl18.BorderWidth = 3
        Me.ShapeControl18.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl18.Location = New System.Drawing.Point(96, 531)
        Me.ShapeControl18.Name = "ShapeControl18"
        Me.ShapeControl18.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl18.Size = New System.Drawing.Size(50, 1)
        Me.ShapeControl18.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl18.TabIndex = 417
        Me.ShapeControl18.UseGradient = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(95, 517)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(49, 13)
        Me.Label30.TabIndex = 416
        Me.Label30.Text = "Analog 2"
        '
        'ShapeControl15
        '
        Me.ShapeControl15.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl15.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl15.BorderWidth = 4
        Me.ShapeControl15.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl15.Location = New System.Drawing.Point(144, 509)
        Me.ShapeControl15.Name = "ShapeControl15"
        Me.ShapeControl15.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl15.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl15.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl15.TabIndex = 415
        Me.ShapeControl15.UseGradient = False
        '
        'ShapeControl16
        '
        Me.ShapeControl16.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl16.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl16.BorderWidth = 3
        Me.ShapeControl16.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl16.Location = New System.Drawing.Point(96, 513)
        Me.ShapeControl16.Name = "ShapeControl16"
        Me.ShapeControl16.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl16.Size = New System.Drawing.Size(50, 1)
        Me.ShapeControl16.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl16.TabIndex = 414
        Me.ShapeControl16.UseGradient = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(95, 499)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(49, 13)
        Me.Label29.TabIndex = 413
        Me.Label29.Text = "Analog 1"
        '
        'ShapeControl14
        '
        Me.ShapeControl14.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl14.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl14.BorderWidth = 4
        Me.ShapeControl14.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl14.Location = New System.Drawing.Point(144, 491)
        Me.ShapeControl14.Name = "ShapeControl14"
        Me.ShapeControl14.Shape = MyControls.ShapeControl.ShapeType.Ellipse
        Me.ShapeControl14.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl14.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl14.TabIndex = 412
        Me.ShapeControl14.UseGradient = False
        '
        'ShapeControl13
        '
        Me.ShapeControl13.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl13.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl13.BorderWidth = 3
        Me.ShapeControl13.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl13.Location = New System.Drawing.Point(96, 495)
        Me.ShapeControl13.Name = "ShapeControl13"
        Me.ShapeControl13.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl13.Size = New System.Drawing.Size(50, 1)
        Me.ShapeControl13.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl13.TabIndex = 411
        Me.ShapeControl13.UseGradient = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(95, 481)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(25, 13)
        Me.Label28.TabIndex = 410
        Me.Label28.Text = "SDI"
        '
        'pnlEncoder
        '
        Me.pnlEncoder.BackColor = System.Drawing.Color.SandyBrown
        Me.pnlEncoder.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlEncoder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEncoder.BorderWidth = 2.0!
        Me.pnlEncoder.Controls.Add(Me.MyPanel5)
        Me.pnlEncoder.Controls.Add(Me.pnlSFN)
        Me.pnlEncoder.Curvature = 4
        Me.pnlEncoder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlEncoder.Location = New System.Drawing.Point(366, 86)
        Me.pnlEncoder.Name = "pnlEncoder"
        Me.pnlEncoder.PreventMouseWheelScroll = False
        Me.pnlEncoder.Size = New System.Drawing.Size(164, 255)
    End Sub
End Class
