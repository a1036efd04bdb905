Partial Class UserControl1
    Inherits System.Windows.Forms.UserControl


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Me.ShapeControl93.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl93.BorderWidth = 4
        Me.ShapeControl93.CenterColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl93.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl93.Location = New System.Drawing.Point(649, 477)
        Me.ShapeControl93.Name = "ShapeControl93"
        Me.ShapeControl93.Shape = MyControls.ShapeControl.ShapeType.VerticalLineOnly
        Me.ShapeControl93.Size = New System.Drawing.Size(7, 56)
        Me.ShapeControl93.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl93.TabIndex = 677
        Me.ShapeControl93.UseGradient = False
        '
        'ShapeControl95
        '
        Me.ShapeControl95.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl95.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl95.BorderWidth = 3
        Me.ShapeControl95.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl95.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl95.Location = New System.Drawing.Point(656, 585)
        Me.ShapeControl95.Name = "ShapeControl95"
        Me.ShapeControl95.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl95.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl95.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl95.TabIndex = 676
        Me.ShapeControl95.UseGradient = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(656, 572)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(47, 13)
        Me.Label52.TabIndex = 675
        Me.Label52.Text = "Mux Out"
        '
        'ShapeControl97
        '
        Me.ShapeControl97.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl97.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl97.BorderWidth = 3
        Me.ShapeControl97.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl97.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl97.Location = New System.Drawing.Point(656, 567)
        Me.ShapeControl97.Name = "ShapeControl97"
        Me.ShapeControl97.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl97.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl97.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl97.TabIndex = 674
        Me.ShapeControl97.UseGradient = False
        '
        'ShapeControl102
        '
        Me.ShapeControl102.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl102.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl102.BorderWidth = 3
        Me.ShapeControl102.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl102.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl102.Location = New System.Drawing.Point(656, 532)
        Me.ShapeControl102.Name = "ShapeControl102"
        Me.ShapeControl102.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl102.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl102.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl102.TabIndex = 671
        Me.ShapeControl102.UseGradient = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(656, 519)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(46, 13)
        Me.Label53.TabIndex = 670
        Me.Label53.Text = "INT 2 In"
        '
        'ShapeControl103
        '
        Me.ShapeControl103.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl103.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl103.BorderWidth = 3
        Me.ShapeControl103.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl103.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl103.Location = New System.Drawing.Point(656, 514)
        Me.ShapeControl103.Name = "ShapeControl103"
        Me.ShapeControl103.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl103.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl103.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl103.TabIndex = 669
        Me.ShapeControl103.UseGradient = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(656, 501)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(46, 13)
        Me.Label54.TabIndex = 668
        Me.Label54.Text = "INT 1 In"
        '
        'ShapeControl106
        '
        Me.ShapeControl106.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl106.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl106.BorderWidth = 3
        Me.ShapeControl106.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl106.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl106.Location = New System.Drawing.Point(656, 496)
        Me.ShapeControl106.Name = "ShapeControl106"
        Me.ShapeControl106.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl106.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl106.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl106.TabIndex = 667
        Me.ShapeControl106.UseGradient = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(656, 483)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(48, 13)
        Me.Label55.TabIndex = 666
        Me.Label55.Text = "SFP 2 In"
        '
        'ShapeControl108
        '
        Me.ShapeControl108.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl108.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl108.BorderWidth = 3
        Me.ShapeControl108.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl108.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl108.Location = New System.Drawing.Point(656, 478)
        Me.ShapeControl108.Name = "ShapeControl108"
        Me.ShapeControl108.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl108.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl108.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl108.TabIndex = 665
        Me.ShapeControl108.UseGradient = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(656, 465)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 13)
        Me.Label56.TabIndex = 664
        Me.Label56.Text = "SFP 1 In"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(656, 536)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(55, 13)
        Me.Label57.TabIndex = 672
        Me.Label57.Text = "Enc 1 Out"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(656, 554)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(55, 13)
        Me.Label58.TabIndex = 673
        Me.Label58.Text = "Enc 2 Out"
        '
        'ShapeControl2
        '
        Me.ShapeControl2.BackColor = System.Drawing.Color.LightYellow
        Me.ShapeControl2.BorderColor = System.Drawing.Color.Black
        Me.ShapeControl2.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl2.BorderWidth = 2
        Me.ShapeControl2.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl2.Location = New System.Drawing.Point(153, 225)
        Me.ShapeControl2.Name = "ShapeControl2"
        Me.ShapeControl2.Shape = MyControls.ShapeControl.ShapeType.PolyLine
        Me.ShapeControl2.Size = New System.Drawing.Size(22, 97)
        Me.ShapeControl2.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl2.TabIndex = 443
        Me.ShapeControl2.UseGradient = False
        '
        'ShapeControl8
        '
        Me.ShapeControl8.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl8.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl8.BorderWidth = 3
        Me.ShapeControl8.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl8.Location = New System.Drawing.Point(656, 311)
        Me.ShapeControl8.Name = "ShapeControl8"
        Me.ShapeControl8.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl8.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl8.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl8.TabIndex = 662
        Me.ShapeControl8.UseGradient = False
        '
        'ShapeControl10
        '
        Me.ShapeControl10.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl10.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl10.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl10.BorderWidth = 4
        Me.ShapeControl10.CenterColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl10.Location = New System.Drawing.Point(649, 239)
        Me.ShapeControl10.Name = "ShapeControl10"
        Me.ShapeControl10.Shape = MyControls.ShapeControl.ShapeType.VerticalLineOnly
        Me.ShapeControl10.Size = New System.Drawing.Size(7, 56)
        Me.ShapeControl10.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl10.TabIndex = 661
        Me.ShapeControl10.UseGradient = False
        '
        'ShapeControl39
        '
        Me.ShapeControl39.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl39.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl39.BorderWidth = 3
        Me.ShapeControl39.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl39.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl39.Location = New System.Drawing.Point(656, 347)
        Me.ShapeControl39.Name = "ShapeControl39"
        Me.ShapeControl39.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl39.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl39.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl39.TabIndex = 660
        Me.ShapeControl39.UseGradient = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(656, 334)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(47, 13)
        Me.Label45.TabIndex = 659
        Me.Label45.Text = "Mux Out"
        '
        'ShapeControl41
        '
        Me.ShapeControl41.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl41.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl41.BorderWidth = 3
        Me.ShapeControl41.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl41.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl41.Location = New System.Drawing.Point(656, 329)
        Me.ShapeControl41.Name = "ShapeControl41"
        Me.ShapeControl41.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl41.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl41.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl41.TabIndex = 658
        Me.ShapeControl41.UseGradient = False
        '
        'ShapeControl42
        '
        Me.ShapeControl42.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl42.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl42.BorderWidth = 3
        Me.ShapeControl42.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl42.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl42.Location = New System.Drawing.Point(656, 294)
        Me.ShapeControl42.Name = "ShapeControl42"
        Me.ShapeControl42.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl42.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl42.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl42.TabIndex = 655
        Me.ShapeControl42.UseGradient = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(656, 281)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(46, 13)
        Me.Label46.TabIndex = 654
        Me.Label46.Text = "INT 2 In"
        '
        'ShapeControl55
        '
        Me.ShapeControl55.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl55.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl55.BorderWidth = 3
        Me.ShapeControl55.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl55.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl55.Location = New System.Drawing.Point(656, 276)
        Me.ShapeControl55.Name = "ShapeControl55"
        Me.ShapeControl55.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl55.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl55.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl55.TabIndex = 653
        Me.ShapeControl55.UseGradient = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(656, 263)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(46, 13)
        Me.Label47.TabIndex = 652
        Me.Label47.Text = "INT 1 In"
        '
        'ShapeControl84
        '
        Me.ShapeControl84.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl84.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl84.BorderWidth = 3
        Me.ShapeControl84.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl84.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl84.Location = New System.Drawing.Point(656, 258)
        Me.ShapeControl84.Name = "ShapeControl84"
        Me.ShapeControl84.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl84.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl84.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl84.TabIndex = 651
        Me.ShapeControl84.UseGradient = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(656, 245)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(48, 13)
        Me.Label48.TabIndex = 650
        Me.Label48.Text = "SFP 2 In"
        '
        'ShapeControl86
        '
        Me.ShapeControl86.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl86.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl86.BorderWidth = 3
        Me.ShapeControl86.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl86.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl86.Location = New System.Drawing.Point(656, 240)
        Me.ShapeControl86.Name = "ShapeControl86"
        Me.ShapeControl86.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl86.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl86.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl86.TabIndex = 649
        Me.ShapeControl86.UseGradient = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(656, 227)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(48, 13)
        Me.Label49.TabIndex = 648
        Me.Label49.Text = "SFP 1 In"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(656, 298)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(55, 13)
        Me.Label50.TabIndex = 656
        Me.Label50.Text = "Enc 1 Out"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(656, 316)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(55, 13)
        Me.Label51.TabIndex = 657
        Me.Label51.Text = "Enc 2 Out"
        '
        'ShapeControl9
        '
        Me.ShapeControl9.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl9.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl9.BorderWidth = 3
        Me.ShapeControl9.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl9.Location = New System.Drawing.Point(640, 122)
        Me.ShapeControl9.Name = "ShapeControl9"
        Me.ShapeControl9.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl9.Size = New System.Drawing.Size(9, 4)
        Me.ShapeControl9.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl9.TabIndex = 647
        Me.ShapeControl9.UseGradient = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(588, 325)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(47, 13)
        Me.Label61.TabIndex = 646
        Me.Label61.Text = "Mux Out"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(530, 475)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(55, 13)
        Me.Label60.TabIndex = 645
        Me.Label60.Text = "Enc 2 Out"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(530, 197)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(55, 13)
        Me.Label59.TabIndex = 644
        Me.Label59.Text = "Enc 1 Out"
        '
        'MyPanel31
        '
        Me.MyPanel31.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.MyPanel31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel31.Curvature = 3
        Me.MyPanel31.Location = New System.Drawing.Point(560, 468)
        Me.MyPanel31.Name = "MyPanel31"
        Me.MyPanel31.PreventMouseWheelScroll = False
        Me.MyPanel31.Size = New System.Drawing.Size(6, 6)
        Me.MyPanel31.TabIndex = 643
        Me.MyPanel31.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel31.TextMarginHorizontal = 0
        Me.MyPanel31.TextMarginVertical = 0
        '
        'ShapeControl136
        '
        Me.ShapeControl136.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl136.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl136.BorderWidth = 3
        Me.ShapeControl136.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl136.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl136.Location = New System.Drawing.Point(562, 422)
        Me.ShapeControl136.Name = "ShapeControl136"
        Me.ShapeControl136.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl136.Size = New System.Drawing.Size(1, 63)
        Me.ShapeControl136.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl136.TabIndex = 642
        Me.ShapeControl136.UseGradient = False
        '
        'ShapeControl135
        '
        Me.ShapeControl135.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl135.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl135.BorderWidth = 4
        Me.ShapeControl135.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl135.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl135.Location = New System.Drawing.Point(558, 413)
        Me.ShapeControl135.Name = "ShapeControl135"
        Me.ShapeControl135.Shape = MyControls.ShapeControl.ShapeType.CircleTopOnly
        Me.ShapeControl135.Size = New System.Drawing.Size(8, 9)
        Me.ShapeControl135.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl135.TabIndex = 641
        Me.ShapeControl135.UseGradient = False
        '
        'MyPanel30
        '
        Me.MyPanel30.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.MyPanel30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel30.Curvature = 3
        Me.MyPanel30.Location = New System.Drawing.Point(560, 210)
        Me.MyPanel30.Name = "MyPanel30"
        Me.MyPanel30.PreventMouseWheelScroll = False
        Me.MyPanel30.Size = New System.Drawing.Size(6, 6)
        Me.MyPanel30.TabIndex = 640
        Me.MyPanel30.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel30.TextMarginHorizontal = 0
        Me.MyPanel30.TextMarginVertical = 0
        '
        'ShapeControl134
        '
        Me.ShapeControl134.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl134.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl134.BorderWidth = 3
        Me.ShapeControl134.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl134.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl134.Location = New System.Drawing.Point(562, 214)
        Me.ShapeControl134.Name = "ShapeControl134"
        Me.ShapeControl134.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl134.Size = New System.Drawing.Size(1, 48)
        Me.ShapeControl134.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl134.TabIndex = 639
        Me.ShapeControl134.UseGradient = False
        '
        'ShapeControl133
        '
        Me.ShapeControl133.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl133.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl133.BorderWidth = 4
        Me.ShapeControl133.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl133.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl133.Location = New System.Drawing.Point(558, 260)
        Me.ShapeControl133.Name = "ShapeControl133"
        Me.ShapeControl133.Shape = MyControls.ShapeControl.ShapeType.CircleLeftOnly
        Me.ShapeControl133.Size = New System.Drawing.Size(8, 9)
        Me.ShapeControl133.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl133.TabIndex = 638
        Me.ShapeControl133.UseGradient = False
        '
        'ShapeControl122
        '
        Me.ShapeControl122.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl122.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl122.BorderWidth = 3
        Me.ShapeControl122.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl122.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl122.Location = New System.Drawing.Point(586, 342)
        Me.ShapeControl122.Name = "ShapeControl122"
        Me.ShapeControl122.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl122.Size = New System.Drawing.Size(22, 1)
        Me.ShapeControl122.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl122.TabIndex = 627
        Me.ShapeControl122.UseGradient = False
        '
        'ShapeControl120
        '
        Me.ShapeControl120.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl120.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl120.BorderWidth = 3
        Me.ShapeControl120.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl120.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl120.Location = New System.Drawing.Point(656, 168)
        Me.ShapeControl120.Name = "ShapeControl120"
        Me.ShapeControl120.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl120.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl120.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl120.TabIndex = 626
        Me.ShapeControl120.UseGradient = False
        '
        'ShapeControl5
        '
        Me.ShapeControl5.BackColor = System.Drawing.Color.LightYellow
        Me.ShapeControl5.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl5.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl5.BorderWidth = 4
        Me.ShapeControl5.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl5.Location = New System.Drawing.Point(357, 412)
        Me.ShapeControl5.Name = "ShapeControl5"
        Me.ShapeControl5.Shape = MyControls.ShapeControl.ShapeType.Square
        Me.ShapeControl5.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl5.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl5.TabIndex = 602
        Me.ShapeControl5.UseGradient = False
        '
        'MyPanel7
        '
        Me.MyPanel7.BackColor = System.Drawing.Color.Plum
        Me.MyPanel7.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel7.BorderWidth = 2.0!
        Me.MyPanel7.Controls.Add(Me.MyPanel8)
        Me.MyPanel7.Controls.Add(Me.MyPanel10)
        Me.MyPanel7.Curvature = 4
        Me.MyPanel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel7.Location = New System.Drawing.Point(366, 344)
        Me.MyPanel7.Name = "MyPanel7"
        Me.MyPanel7.PreventMouseWheelScroll = False
        Me.MyPanel7.Size = New System.Drawing.Size(164, 254)
        Me.MyPanel7.TabIndex = 600
        Me.MyPanel7.Text = "ENCODER 2"
        Me.MyPanel7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel7.TextMarginHorizontal = 0
        Me.MyPanel7.TextMarginVertical = 6
        '
        'MyPanel8
        '
        Me.MyPanel8.BackColor = System.Drawing.Color.NavajoWhite
        Me.MyPanel8.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel8.BorderWidth = 2.0!
        Me.MyPanel8.Controls.Add(Me.ShapeControl113)
        Me.MyPanel8.Controls.Add(Me.Label19)
        Me.MyPanel8.Controls.Add(Me.StateLabel1)
        Me.MyPanel8.Controls.Add(Me.Label20)
        Me.MyPanel8.Controls.Add(Me.Label23)
        Me.MyPanel8.Controls.Add(Me.StateLabel5)
        Me.MyPanel8.Controls.Add(Me.StateLabel8)
        Me.MyPanel8.Controls.Add(Me.Label63)
        Me.MyPanel8.Controls.Add(Me.StateLabel4)
        Me.MyPanel8.Controls.Add(Me.SetButton1)
        Me.MyPanel8.Controls.Add(Me.StateLabel6)
        Me.MyPanel8.Controls.Add(Me.Label21)
        Me.MyPanel8.Controls.Add(Me.StateLabel7)
        Me.MyPanel8.Controls.Add(Me.Label22)
        Me.MyPanel8.Curvature = 4
        Me.MyPanel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel8.Location = New System.Drawing.Point(8, 126)
        Me.MyPanel8.Name = "MyPanel8"
        Me.MyPanel8.PreventMouseWheelScroll = False
        Me.MyPanel8.Size = New System.Drawing.Size(148, 121)
        Me.MyPanel8.TabIndex = 402
        Me.MyPanel8.Text = "Audio Encoder"
        Me.MyPanel8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel8.TextMarginHorizontal = 0
        Me.MyPanel8.TextMarginVertical = 7
        '
        'ShapeControl113
        '
        Me.ShapeControl113.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl113.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl113.BorderWidth = 3
        Me.ShapeControl113.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl113.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl113.Location = New System.Drawing.Point(31, 84)
        Me.ShapeControl113.Name = "ShapeControl113"
        Me.ShapeControl113.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl113.Size = New System.Drawing.Size(107, 1)
        Me.ShapeControl113.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl113.TabIndex = 490
        Me.ShapeControl113.UseGradient = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 78)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(25, 13)
        Me.Label19.TabIndex = 489
        Me.Label19.Text = "SDI"
        '
        'StateLabel1
        '
        Me.StateLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel1.Location = New System.Drawing.Point(108, 100)
        Me.StateLabel1.Name = "StateLabel1"
        Me.StateLabel1.PreventMouseWheelScroll = False
        Me.StateLabel1.Size = New System.Drawing.Size(30, 14)
        Me.StateLabel1.TabIndex = 488
        Me.StateLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel1.TextMarginHorizontal = 0
        Me.StateLabel1.TextMarginVertical = 0
        Me.StateLabel1.VarName = "Audio 2 R"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(105, 86)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 13)
        Me.Label20.TabIndex = 487
        Me.Label20.Text = "Right"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(70, 86)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(25, 13)
        Me.Label23.TabIndex = 485
        Me.Label23.Text = "Left"
        '
        'StateLabel5
        '
        Me.StateLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel5.Location = New System.Drawing.Point(72, 100)
        Me.StateLabel5.Name = "StateLabel5"
        Me.StateLabel5.PreventMouseWheelScroll = False
        Me.StateLabel5.Size = New System.Drawing.Size(30, 14)
        Me.StateLabel5.TabIndex = 486
        Me.StateLabel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel5.TextMarginHorizontal = 0
        Me.StateLabel5.TextMarginVertical = 0
        Me.StateLabel5.VarName = "Audio 2 L"
        '
        'StateLabel8
        '
        Me.StateLabel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel8.Location = New System.Drawing.Point(36, 100)
        Me.StateLabel8.Name = "StateLabel8"
        Me.StateLabel8.PreventMouseWheelScroll = False
        Me.StateLabel8.Size = New System.Drawing.Size(30, 14)
        Me.StateLabel8.TabIndex = 484
        Me.StateLabel8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel8.TextMarginHorizontal = 0
        Me.StateLabel8.TextMarginVertical = 0
        Me.StateLabel8.VarName = "Audio 2 Grp"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(33, 86)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(36, 13)
        Me.Label63.TabIndex = 483
        Me.Label63.Text = "Group"
        '
        'StateLabel4
        '
        Me.StateLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel4.Location = New System.Drawing.Point(59, 24)
        Me.StateLabel4.Name = "StateLabel4"
        Me.StateLabel4.PreventMouseWheelScroll = False
        Me.StateLabel4.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel4.TabIndex = 409
        Me.StateLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel4.TextMarginHorizontal = 0
        Me.StateLabel4.TextMarginVertical = 0
        Me.StateLabel4.VarName = "Audio 2 State"
        '
        'SetButton1
        '
        Me.SetButton1.Location = New System.Drawing.Point(5, 5)
        Me.SetButton1.Name = "SetButton1"
        Me.SetButton1.Size = New System.Drawing.Size(18, 15)
        Me.SetButton1.TabIndex = 316
        '
        'StateLabel6
        '
        Me.StateLabel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel6.Location = New System.Drawing.Point(59, 45)
        Me.StateLabel6.Name = "StateLabel6"
        Me.StateLabel6.PreventMouseWheelScroll = False
        Me.StateLabel6.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel6.TabIndex = 314
        Me.StateLabel6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel6.TextMarginHorizontal = 0
        Me.StateLabel6.TextMarginVertical = 0
        Me.StateLabel6.VarName = "Audio 2 ES BR"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(4, 45)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 13)
        Me.Label21.TabIndex = 313
        Me.Label21.Text = "Bit Rate"
        '
        'StateLabel7
        '
        Me.StateLabel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel7.Location = New System.Drawing.Point(59, 62)
        Me.StateLabel7.Name = "StateLabel7"
        Me.StateLabel7.PreventMouseWheelScroll = False
        Me.StateLabel7.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel7.TabIndex = 312
        Me.StateLabel7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel7.TextMarginHorizontal = 0
        Me.StateLabel7.TextMarginVertical = 0
        Me.StateLabel7.VarName = "Audio 2 Pid"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(4, 62)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 13)
        Me.Label22.TabIndex = 311
        Me.Label22.Text = "Audio PID"
        '
        'MyPanel10
        '
        Me.MyPanel10.BackColor = System.Drawing.Color.NavajoWhite
        Me.MyPanel10.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel10.BorderWidth = 2.0!
        Me.MyPanel10.Controls.Add(Me.SetButton3)
        Me.MyPanel10.Controls.Add(Me.StateLabel9)
        Me.MyPanel10.Controls.Add(Me.Label25)
        Me.MyPanel10.Controls.Add(Me.StateLabel11)
        Me.MyPanel10.Controls.Add(Me.Label26)
        Me.MyPanel10.Controls.Add(Me.StateLabel12)
        Me.MyPanel10.Controls.Add(Me.StateLabel13)
        Me.MyPanel10.Controls.Add(Me.Label27)
        Me.MyPanel10.Curvature = 4
        Me.MyPanel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel10.Location = New System.Drawing.Point(8, 22)
        Me.MyPanel10.Name = "MyPanel10"
        Me.MyPanel10.PreventMouseWheelScroll = False
        Me.MyPanel10.Size = New System.Drawing.Size(148, 101)
        Me.MyPanel10.TabIndex = 307
        Me.MyPanel10.Text = "Video Encoder"
        Me.MyPanel10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel10.TextMarginHorizontal = 0
        Me.MyPanel10.TextMarginVertical = 7
        '
        'SetButton3
        '
        Me.SetButton3.Location = New System.Drawing.Point(5, 5)
        Me.SetButton3.Name = "SetButton3"
        Me.SetButton3.Size = New System.Drawing.Size(18, 15)
        Me.SetButton3.TabIndex = 316
        '
        'StateLabel9
        '
        Me.StateLabel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel9.Location = New System.Drawing.Point(59, 45)
        Me.StateLabel9.Name = "StateLabel9"
        Me.StateLabel9.PreventMouseWheelScroll = False
        Me.StateLabel9.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel9.TabIndex = 314
        Me.StateLabel9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel9.TextMarginHorizontal = 0
        Me.StateLabel9.TextMarginVertical = 0
        Me.StateLabel9.VarName = "Video 2 BR"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(4, 45)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 13)
        Me.Label25.TabIndex = 313
        Me.Label25.Text = "Bit Rate"
        '
        'StateLabel11
        '
        Me.StateLabel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel11.Location = New System.Drawing.Point(59, 62)
        Me.StateLabel11.Name = "StateLabel11"
        Me.StateLabel11.PreventMouseWheelScroll = False
        Me.StateLabel11.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel11.TabIndex = 312
        Me.StateLabel11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel11.TextMarginHorizontal = 0
        Me.StateLabel11.TextMarginVertical = 0
        Me.StateLabel11.VarName = "Video 2 Pid"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(4, 62)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 13)
        Me.Label26.TabIndex = 311
        Me.Label26.Text = "Video PID"
        '
        'StateLabel12
        '
        Me.StateLabel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel12.Location = New System.Drawing.Point(59, 25)
        Me.StateLabel12.Name = "StateLabel12"
        Me.StateLabel12.PreventMouseWheelScroll = False
        Me.StateLabel12.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel12.TabIndex = 399
        Me.StateLabel12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel12.TextMarginHorizontal = 0
        Me.StateLabel12.TextMarginVertical = 0
        Me.StateLabel12.VarName = "Video 2 State"
        '
        'StateLabel13
        '
        Me.StateLabel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel13.Location = New System.Drawing.Point(59, 79)
        Me.StateLabel13.Name = "StateLabel13"
        Me.StateLabel13.PreventMouseWheelScroll = False
        Me.StateLabel13.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel13.TabIndex = 310
        Me.StateLabel13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel13.TextMarginHorizontal = 0
        Me.StateLabel13.TextMarginVertical = 0
        Me.StateLabel13.VarName = "Pcr 2 Pid"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(4, 79)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 13)
        Me.Label27.TabIndex = 307
        Me.Label27.Text = "PCR PID"
        '
        'ShapeControl4
        '
        Me.ShapeControl4.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl4.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl4.BorderWidth = 4
        Me.ShapeControl4.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl4.Location = New System.Drawing.Point(357, 155)
        Me.ShapeControl4.Name = "ShapeControl4"
        Me.ShapeControl4.Shape = MyControls.ShapeControl.ShapeType.Square
        Me.ShapeControl4.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl4.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl4.TabIndex = 599
        Me.ShapeControl4.UseGradient = False
        '
        'ShapeControl3
        '
        Me.ShapeControl3.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl3.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl3.BorderWidth = 3
        Me.ShapeControl3.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl3.Location = New System.Drawing.Point(347, 159)
        Me.ShapeControl3.Name = "ShapeControl3"
        Me.ShapeControl3.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl3.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl3.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl3.TabIndex = 598
        Me.ShapeControl3.UseGradient = False
        '
        'ShapeControl104
        '
        Me.ShapeControl104.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl104.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl104.BorderWidth = 4
        Me.ShapeControl104.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl104.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl104.Location = New System.Drawing.Point(816, 527)
        Me.ShapeControl104.Name = "ShapeControl104"
        Me.ShapeControl104.Shape = MyControls.ShapeControl.ShapeType.Square
        Me.ShapeControl104.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl104.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl104.TabIndex = 596
        Me.ShapeControl104.UseGradient = False
        '
        'MyComboBox7
        '
        Me.MyComboBox7.BackColor = System.Drawing.SystemColors.Window
        Me.MyComboBox7.Location = New System.Drawing.Point(746, 515)
        Me.MyComboBox7.Name = "MyComboBox7"
        Me.MyComboBox7.SelectedIndex = -1
        Me.MyComboBox7.SelectedItem = Nothing
        Me.MyComboBox7.SelectionLength = 0
        Me.MyComboBox7.Size = New System.Drawing.Size(64, 15)
        Me.MyComboBox7.TabIndex = 595
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(262, 532)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 13)
        Me.Label16.TabIndex = 406
        Me.Label16.Text = "Right Level"
        '
        'ShapeControl105
        '
        Me.ShapeControl105.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl105.BorderStyle = System.Drawing.Drawing2D.DashStyle.[Solid]
        Me.ShapeControl105.BorderWidth = 3
        Me.ShapeControl105.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl105.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl105.Location = New System.Drawing.Point(742, 531)
        Me.ShapeControl105.Name = "ShapeControl105"
        Me.ShapeControl105.Shape = MyControls.ShapeControl.ShapeType.HorizontalLine
        Me.ShapeControl105.Size = New System.Drawing.Size(76, 1)
        Me.ShapeControl105.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl105.TabIndex = 594
        Me.ShapeControl105.UseGradient = False
        '
        'StateLabel2
        '
        Me.StateLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel2.Location = New System.Drawing.Point(265, 546)
        Me.StateLabel2.Name = "StateLabel2"
        Me.StateLabel2.PreventMouseWheelScroll = False
        Me.StateLabel2.Size = New System.Drawing.Size(75, 14)
        Me.StateLabel2.TabIndex = 404
        Me.StateLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel2.TextMarginHorizontal = 0
        Me.StateLabel2.TextMarginVertical = 0
        Me.StateLabel2.VarName = "Audio 2 Lev R"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(262, 501)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 13)
        Me.Label17.TabIndex = 405
        Me.Label17.Text = "Left Level"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(262, 274)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 13)
        Me.Label8.TabIndex = 406
        Me.Label8.Text = "Right Level"
        '
        'StateLabel3
        '
        Me.StateLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel3.Location = New System.Drawing.Point(265, 515)
        Me.StateLabel3.Name = "StateLabel3"
        Me.StateLabel3.PreventMouseWheelScroll = False
        Me.StateLabel3.Size = New System.Drawing.Size(75, 14)
    End Sub

End Class
