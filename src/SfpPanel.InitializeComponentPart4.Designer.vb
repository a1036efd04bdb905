Partial Class SfpPanel
	Inherits GraphicPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        lblMpaIn1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        lblMpaIn1.AutoSize = True
        lblMpaIn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblMpaIn1.Location = New System.Drawing.Point(5, 25)
        lblMpaIn1.Name = "lblMpaIn1"
        lblMpaIn1.Size = New System.Drawing.Size(22, 13)
        lblMpaIn1.TabIndex = 5
        lblMpaIn1.Text = "In1"
        '
        'Label5
        '
        Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Label5.AutoSize = True
        Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.Location = New System.Drawing.Point(161, 65)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(24, 13)
        Label5.TabIndex = 4
        Label5.Text = "Out"
        '
        'lblSfpTx1State
        '
        lblSfpTx1State.Anchor = System.Windows.Forms.AnchorStyles.Top
        lblSfpTx1State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        lblSfpTx1State.BlendFactor = 1.0!
        lblSfpTx1State.BlendPosition = 0.5!
        lblSfpTx1State.BorderWidth = 1.0!
        lblSfpTx1State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblSfpTx1State.Location = New System.Drawing.Point(735, 37)
        lblSfpTx1State.Name = "lblSfpTx1State"
        lblSfpTx1State.PreventMouseWheelScroll = False
        lblSfpTx1State.ShowAsNormalLabel = False
        lblSfpTx1State.Size = New System.Drawing.Size(79, 14)
        lblSfpTx1State.TabIndex = 96
        lblSfpTx1State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lblSfpTx1State.TextMarginHorizontal = 0
        lblSfpTx1State.TextMarginVertical = 0
        lblSfpTx1State.VarName = "Tx1 State"
        '
        'lblInt2StateRx
        '
        lblInt2StateRx.Anchor = System.Windows.Forms.AnchorStyles.Top
        lblInt2StateRx.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        lblInt2StateRx.BlendFactor = 1.0!
        lblInt2StateRx.BlendPosition = 0.5!
        lblInt2StateRx.BorderWidth = 1.0!
        lblInt2StateRx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInt2StateRx.Location = New System.Drawing.Point(260, 142)
        lblInt2StateRx.Name = "lblInt2StateRx"
        lblInt2StateRx.PreventMouseWheelScroll = False
        lblInt2StateRx.ShowAsNormalLabel = False
        lblInt2StateRx.Size = New System.Drawing.Size(79, 14)
        lblInt2StateRx.TabIndex = 115
        lblInt2StateRx.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lblInt2StateRx.TextMarginHorizontal = 0
        lblInt2StateRx.TextMarginVertical = 0
        lblInt2StateRx.VarName = "Int2 State"
        '
        'lblInt1StateRx
        '
        lblInt1StateRx.Anchor = System.Windows.Forms.AnchorStyles.Top
        lblInt1StateRx.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        lblInt1StateRx.BlendFactor = 1.0!
        lblInt1StateRx.BlendPosition = 0.5!
        lblInt1StateRx.BorderWidth = 1.0!
        lblInt1StateRx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInt1StateRx.Location = New System.Drawing.Point(260, 123)
        lblInt1StateRx.Name = "lblInt1StateRx"
        lblInt1StateRx.PreventMouseWheelScroll = False
        lblInt1StateRx.ShowAsNormalLabel = False
        lblInt1StateRx.Size = New System.Drawing.Size(79, 14)
        lblInt1StateRx.TabIndex = 114
        lblInt1StateRx.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lblInt1StateRx.TextMarginHorizontal = 0
        lblInt1StateRx.TextMarginVertical = 0
        lblInt1StateRx.VarName = "Int1 State"
        '
        'lblSfpRx4State
        '
        lblSfpRx4State.Anchor = System.Windows.Forms.AnchorStyles.Top
        lblSfpRx4State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        lblSfpRx4State.BlendFactor = 1.0!
        lblSfpRx4State.BlendPosition = 0.5!
        lblSfpRx4State.BorderWidth = 1.0!
        lblSfpRx4State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblSfpRx4State.Location = New System.Drawing.Point(260, 94)
        lblSfpRx4State.Name = "lblSfpRx4State"
        lblSfpRx4State.PreventMouseWheelScroll = False
        lblSfpRx4State.ShowAsNormalLabel = False
        lblSfpRx4State.Size = New System.Drawing.Size(79, 14)
        lblSfpRx4State.TabIndex = 87
        lblSfpRx4State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lblSfpRx4State.TextMarginHorizontal = 0
        lblSfpRx4State.TextMarginVertical = 0
        lblSfpRx4State.VarName = "Rx4 State"
        '
        'lblSfpRx3State
        '
        lblSfpRx3State.Anchor = System.Windows.Forms.AnchorStyles.Top
        lblSfpRx3State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        lblSfpRx3State.BlendFactor = 1.0!
        lblSfpRx3State.BlendPosition = 0.5!
        lblSfpRx3State.BorderWidth = 1.0!
        lblSfpRx3State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblSfpRx3State.Location = New System.Drawing.Point(260, 75)
        lblSfpRx3State.Name = "lblSfpRx3State"
        lblSfpRx3State.PreventMouseWheelScroll = False
        lblSfpRx3State.ShowAsNormalLabel = False
        lblSfpRx3State.Size = New System.Drawing.Size(79, 14)
        lblSfpRx3State.TabIndex = 86
        lblSfpRx3State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lblSfpRx3State.TextMarginHorizontal = 0
        lblSfpRx3State.TextMarginVertical = 0
        lblSfpRx3State.VarName = "Rx3 State"
        '
        'lblSfpRx2State
        '
        lblSfpRx2State.Anchor = System.Windows.Forms.AnchorStyles.Top
        lblSfpRx2State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        lblSfpRx2State.BlendFactor = 1.0!
        lblSfpRx2State.BlendPosition = 0.5!
        lblSfpRx2State.BorderWidth = 1.0!
        lblSfpRx2State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblSfpRx2State.Location = New System.Drawing.Point(260, 56)
        lblSfpRx2State.Name = "lblSfpRx2State"
        lblSfpRx2State.PreventMouseWheelScroll = False
        lblSfpRx2State.ShowAsNormalLabel = False
        lblSfpRx2State.Size = New System.Drawing.Size(79, 14)
        lblSfpRx2State.TabIndex = 82
        lblSfpRx2State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lblSfpRx2State.TextMarginHorizontal = 0
        lblSfpRx2State.TextMarginVertical = 0
        lblSfpRx2State.VarName = "Rx2 State"
        '
        'lblSfpRx1State
        '
        lblSfpRx1State.Anchor = System.Windows.Forms.AnchorStyles.Top
        lblSfpRx1State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        lblSfpRx1State.BlendFactor = 1.0!
        lblSfpRx1State.BlendPosition = 0.5!
        lblSfpRx1State.BorderWidth = 1.0!
        lblSfpRx1State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblSfpRx1State.Location = New System.Drawing.Point(260, 37)
        lblSfpRx1State.Name = "lblSfpRx1State"
        lblSfpRx1State.PreventMouseWheelScroll = False
        lblSfpRx1State.ShowAsNormalLabel = False
        lblSfpRx1State.Size = New System.Drawing.Size(79, 14)
        lblSfpRx1State.TabIndex = 81
        lblSfpRx1State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lblSfpRx1State.TextMarginHorizontal = 0
        lblSfpRx1State.TextMarginVertical = 0
        lblSfpRx1State.VarName = "Rx1 State"
        '
        'MyPanel16
        '
        MyPanel16.Anchor = System.Windows.Forms.AnchorStyles.Top
        MyPanel16.BackColor = System.Drawing.SystemColors.WindowFrame
        MyPanel16.BlendFactor = 1.0!
        MyPanel16.BlendPosition = 0.5!
        MyPanel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        MyPanel16.BorderWidth = 1.0!
        MyPanel16.Curvature = 3
        MyPanel16.Location = New System.Drawing.Point(814, 154)
        MyPanel16.Name = "MyPanel16"
        MyPanel16.PreventMouseWheelScroll = False
        MyPanel16.Size = New System.Drawing.Size(6, 6)
        MyPanel16.TabIndex = 137
        MyPanel16.Text = "MyPanel16"
        MyPanel16.TextAlign = System.Drawing.ContentAlignment.TopLeft
        MyPanel16.TextMarginHorizontal = 0
        MyPanel16.TextMarginVertical = 0
        '
        '_ShapeControl96
        '
        _ShapeControl96.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl96.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl96.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl96.BorderWidth = 3
        _ShapeControl96.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl96.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl96.Location = New System.Drawing.Point(270, 201)
        _ShapeControl96.Name = "_ShapeControl96"
        _ShapeControl96.Shape = CType(0, MyControls.ShapeControl.ShapeType)
        _ShapeControl96.Size = New System.Drawing.Size(85, 1)
        _ShapeControl96.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl96.TabIndex = 136
        _ShapeControl96.UseGradient = False
        '
        '_ShapeControl94
        '
        _ShapeControl94.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl94.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl94.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl94.BorderWidth = 3
        _ShapeControl94.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl94.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl94.Location = New System.Drawing.Point(270, 201)
        _ShapeControl94.Name = "_ShapeControl94"
        _ShapeControl94.Shape = CType(0, MyControls.ShapeControl.ShapeType)
        _ShapeControl94.Size = New System.Drawing.Size(1, 422)
        _ShapeControl94.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl94.TabIndex = 135
        _ShapeControl94.UseGradient = False
        '
        '_ShapeControl93
        '
        _ShapeControl93.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl93.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl93.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl93.BorderWidth = 3
        _ShapeControl93.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl93.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl93.Location = New System.Drawing.Point(817, 158)
        _ShapeControl93.Name = "_ShapeControl93"
        _ShapeControl93.Shape = CType(0, MyControls.ShapeControl.ShapeType)
        _ShapeControl93.Size = New System.Drawing.Size(1, 465)
        _ShapeControl93.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl93.TabIndex = 132
        _ShapeControl93.UseGradient = False
        '
        '_ShapeControl47
        '
        _ShapeControl47.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl47.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl47.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl47.BorderWidth = 3
        _ShapeControl47.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl47.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl47.Location = New System.Drawing.Point(535, 274)
        _ShapeControl47.Name = "_ShapeControl47"
        _ShapeControl47.Shape = CType(0, MyControls.ShapeControl.ShapeType)
        _ShapeControl47.Size = New System.Drawing.Size(10, 1)
        _ShapeControl47.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl47.TabIndex = 56
        _ShapeControl47.UseGradient = False
        '
        '_ShapeControl48
        '
        _ShapeControl48.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl48.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl48.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl48.BorderWidth = 3
        _ShapeControl48.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl48.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl48.Location = New System.Drawing.Point(535, 257)
        _ShapeControl48.Name = "_ShapeControl48"
        _ShapeControl48.Shape = CType(0, MyControls.ShapeControl.ShapeType)
        _ShapeControl48.Size = New System.Drawing.Size(10, 1)
        _ShapeControl48.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl48.TabIndex = 57
        _ShapeControl48.UseGradient = False
        '
        '_ShapeControl49
        '
        _ShapeControl49.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl49.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl49.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl49.BorderWidth = 3
        _ShapeControl49.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl49.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl49.Location = New System.Drawing.Point(535, 240)
        _ShapeControl49.Name = "_ShapeControl49"
        _ShapeControl49.Shape = CType(0, MyControls.ShapeControl.ShapeType)
        _ShapeControl49.Size = New System.Drawing.Size(10, 1)
        _ShapeControl49.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl49.TabIndex = 58
        _ShapeControl49.UseGradient = False
        '
        '_ShapeControl54
        '
        _ShapeControl54.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl54.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl54.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl54.BorderWidth = 4
        _ShapeControl54.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl54.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl54.Location = New System.Drawing.Point(346, 363)
        _ShapeControl54.Name = "_ShapeControl54"
        _ShapeControl54.Shape = CType(7, MyControls.ShapeControl.ShapeType)
        _ShapeControl54.Size = New System.Drawing.Size(9, 8)
        _ShapeControl54.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl54.TabIndex = 62
        _ShapeControl54.UseGradient = False
        '
        '_ShapeControl53
        '
        _ShapeControl53.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl53.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl53.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl53.BorderWidth = 3
        _ShapeControl53.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl53.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl53.Location = New System.Drawing.Point(295, 367)
        _ShapeControl53.Name = "_ShapeControl53"
        _ShapeControl53.Shape = CType(0, MyControls.ShapeControl.ShapeType)
        _ShapeControl53.Size = New System.Drawing.Size(51, 1)
        _ShapeControl53.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl53.TabIndex = 63
        _ShapeControl53.UseGradient = False
        '
        '_ShapeControl55
        '
        _ShapeControl55.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl55.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl55.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl55.BorderWidth = 3
        _ShapeControl55.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl55.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl55.Location = New System.Drawing.Point(294, 367)
        _ShapeControl55.Name = "_ShapeControl55"
        _ShapeControl55.Shape = CType(0, MyControls.ShapeControl.ShapeType)
        _ShapeControl55.Size = New System.Drawing.Size(1, 233)
        _ShapeControl55.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl55.TabIndex = 64
        _ShapeControl55.UseGradient = False
        '
        '_ShapeControl56
        '
        _ShapeControl56.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl56.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl56.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl56.BorderWidth = 3
        _ShapeControl56.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl56.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl56.Location = New System.Drawing.Point(282, 611)
        _ShapeControl56.Name = "_ShapeControl56"
        _ShapeControl56.Shape = CType(0, MyControls.ShapeControl.ShapeType)
        _ShapeControl56.Size = New System.Drawing.Size(511, 1)
        _ShapeControl56.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl56.TabIndex = 65
        _ShapeControl56.UseGradient = False
        '
        '_ShapeControl58
        '
        _ShapeControl58.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl58.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl58.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl58.BorderWidth = 4
        _ShapeControl58.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl58.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl58.Location = New System.Drawing.Point(346, 239)
        _ShapeControl58.Name = "_ShapeControl58"
        _ShapeControl58.Shape = CType(7, MyControls.ShapeControl.ShapeType)
        _ShapeControl58.Size = New System.Drawing.Size(9, 8)
        _ShapeControl58.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl58.TabIndex = 66
        _ShapeControl58.UseGradient = False
        '
        '_ShapeControl57
        '
        _ShapeControl57.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl57.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl57.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl57.BorderWidth = 3
        _ShapeControl57.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl57.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl57.Location = New System.Drawing.Point(283, 243)
        _ShapeControl57.Name = "_ShapeControl57"
        _ShapeControl57.Shape = CType(0, MyControls.ShapeControl.ShapeType)
        _ShapeControl57.Size = New System.Drawing.Size(63, 1)
        _ShapeControl57.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl57.TabIndex = 67
        _ShapeControl57.UseGradient = False
        '
        '_ShapeControl59
        '
        _ShapeControl59.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl59.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl59.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl59.BorderWidth = 3
        _ShapeControl59.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl59.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl59.Location = New System.Drawing.Point(282, 243)
        _ShapeControl59.Name = "_ShapeControl59"
        _ShapeControl59.Shape = CType(0, MyControls.ShapeControl.ShapeType)
        _ShapeControl59.Size = New System.Drawing.Size(1, 369)
        _ShapeControl59.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl59.TabIndex = 68
        _ShapeControl59.UseGradient = False
        '
        '_ShapeControl60
        '
        _ShapeControl60.Anchor = System.Windows.Forms.AnchorStyles.Top
        _ShapeControl60.BorderColor = System.Drawing.SystemColors.WindowFrame
        _ShapeControl60.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        _ShapeControl60.BorderWidth = 3
        _ShapeControl60.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        _ShapeControl60.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        _ShapeControl60.Location = New System.Drawing.Point(741, 256)
        _ShapeControl60.Name = "_ShapeControl60"
        _ShapeControl60.Shape = CType(0, MyControls.ShapeControl.ShapeType)
        _ShapeControl60.Size = New System.Drawing.Size(52, 1)
        _ShapeControl60.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        _ShapeControl60.TabIndex = 69
        _ShapeControl60.UseGradient = False
        '
        'Label7
        '
        Label7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Label7.AutoSize = True
        Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.Location = New System.Drawing.Point(315, 230)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(32, 13)
        Label7.TabIndex = 398
        Label7.Text = "ASW"
        '
        'SfpRx1Interface
        '
        SfpRx1Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        SfpRx1Interface.InterfaceName = "Rx1"
        SfpRx1Interface.Location = New System.Drawing.Point(18, 44)
        SfpRx1Interface.Name = "SfpRx1Interface"
        SfpRx1Interface.PortName = "SFP 1"
        SfpRx1Interface.ReadOnly = False
        SfpRx1Interface.Size = New System.Drawing.Size(338, 17)
        SfpRx1Interface.TabIndex = 400
        SfpRx1Interface.VCText = ""
        SfpRx1Interface.VCVisible = False
        '
        'SfpRx2Interface
        '
        SfpRx2Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        SfpRx2Interface.InterfaceName = "Rx2"
        SfpRx2Interface.Location = New System.Drawing.Point(18, 63)
        SfpRx2Interface.Name = "SfpRx2Interface"
        SfpRx2Interface.PortName = "SFP 2"
        SfpRx2Interface.ReadOnly = False
        SfpRx2Interface.Size = New System.Drawing.Size(338, 17)
        SfpRx2Interface.TabIndex = 401
        SfpRx2Interface.VCText = ""
        SfpRx2Interface.VCVisible = False
        '
        'SfpRx3Interface
        '
        SfpRx3Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        SfpRx3Interface.InterfaceName = "Rx3"
        SfpRx3Interface.Location = New System.Drawing.Point(18, 82)
        SfpRx3Interface.Name = "SfpRx3Interface"
        SfpRx3Interface.PortName = "SFP 3"
        SfpRx3Interface.ReadOnly = False
        SfpRx3Interface.Size = New System.Drawing.Size(338, 17)
        SfpRx3Interface.TabIndex = 402
        SfpRx3Interface.VCText = ""
        SfpRx3Interface.VCVisible = False
        '
        'SfpRx4Interface
        '
        SfpRx4Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        SfpRx4Interface.InterfaceName = "Rx4"
        SfpRx4Interface.Location = New System.Drawing.Point(18, 101)
        SfpRx4Interface.Name = "SfpRx4Interface"
        SfpRx4Interface.PortName = "SFP 4"
        SfpRx4Interface.ReadOnly = False
        SfpRx4Interface.Size = New System.Drawing.Size(338, 17)
        SfpRx4Interface.TabIndex = 403
        SfpRx4Interface.VCText = ""
        SfpRx4Interface.VCVisible = False
        '
        'IntRx1Interface
        '
        IntRx1Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        IntRx1Interface.InterfaceName = "Int1"
        IntRx1Interface.Location = New System.Drawing.Point(18, 130)
        IntRx1Interface.Name = "IntRx1Interface"
        IntRx1Interface.PortName = "INT 1"
        IntRx1Interface.ReadOnly = False
        IntRx1Interface.Size = New System.Drawing.Size(338, 17)
        IntRx1Interface.TabIndex = 404
        IntRx1Interface.VCText = ""
        IntRx1Interface.VCVisible = False
        '
        'IntRx2Interface
        '
        IntRx2Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        IntRx2Interface.InterfaceName = "Int2"
        IntRx2Interface.Location = New System.Drawing.Point(18, 149)
        IntRx2Interface.Name = "IntRx2Interface"
        IntRx2Interface.PortName = "INT 2"
        IntRx2Interface.ReadOnly = False
        IntRx2Interface.Size = New System.Drawing.Size(338, 17)
        IntRx2Interface.TabIndex = 405
        IntRx2Interface.VCText = ""
        IntRx2Interface.VCVisible = False
        '
        'IntRx3Interface
        '
        IntRx3Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        IntRx3Interface.InterfaceName = "Int3"
        IntRx3Interface.Location = New System.Drawing.Point(18, 168)
        IntRx3Interface.Name = "IntRx3Interface"
        IntRx3Interface.PortName = "INT 3"
        IntRx3Interface.ReadOnly = False
        IntRx3Interface.Size = New System.Drawing.Size(338, 17)
        IntRx3Interface.TabIndex = 406
        IntRx3Interface.VCText = ""
        IntRx3Interface.VCVisible = False
        IntRx3Interface.Visible = False
        '
        'SfpTx1Interface
        '
        SfpTx1Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        SfpTx1Interface.InterfaceName = "Tx1"
        SfpTx1Interface.Location = New System.Drawing.Point(535, 44)
        SfpTx1Interface.Name = "SfpTx1Interface"
        SfpTx1Interface.PortName = "SFP 1"
        SfpTx1Interface.ReadOnly = False
        SfpTx1Interface.Size = New System.Drawing.Size(348, 17)
        SfpTx1Interface.TabIndex = 407
        SfpTx1Interface.VCText = ""
        SfpTx1Interface.VCVisible = False
        '
        'SfpTx2Interface
        '
        SfpTx2Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        SfpTx2Interface.InterfaceName = "Tx2"
        SfpTx2Interface.Location = New System.Drawing.Point(535, 63)
        SfpTx2Interface.Name = "SfpTx2Interface"
        SfpTx2Interface.PortName = "SFP 2"
        SfpTx2Interface.ReadOnly = False
        SfpTx2Interface.Size = New System.Drawing.Size(348, 17)
        SfpTx2Interface.TabIndex = 408
        SfpTx2Interface.VCText = ""
        SfpTx2Interface.VCVisible = False
        '
        'SfpTx3Interface
        '
        SfpTx3Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        SfpTx3Interface.InterfaceName = "Tx3"
        SfpTx3Interface.Location = New System.Drawing.Point(535, 82)
        SfpTx3Interface.Name = "SfpTx3Interface"
        SfpTx3Interface.PortName = "SFP 3"
        SfpTx3Interface.ReadOnly = False
        SfpTx3Interface.Size = New System.Drawing.Size(348, 17)
        SfpTx3Interface.TabIndex = 409
        SfpTx3Interface.VCText = ""
        SfpTx3Interface.VCVisible = False
        '
        'SfpTx4Interface
        '
        SfpTx4Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        SfpTx4Interface.InterfaceName = "Tx4"
        SfpTx4Interface.Location = New System.Drawing.Point(535, 101)
        SfpTx4Interface.Name = "SfpTx4Interface"
        SfpTx4Interface.PortName = "SFP 4"
        SfpTx4Interface.ReadOnly = False
        SfpTx4Interface.Size = New System.Drawing.Size(348, 17)
        SfpTx4Interface.TabIndex = 410
        SfpTx4Interface.VCText = ""
        SfpTx4Interface.VCVisible = True
        '
        'IntTx1Interface
        '
        IntTx1Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        IntTx1Interface.InterfaceName = "Int1"
        IntTx1Interface.Location = New System.Drawing.Point(535, 130)
        IntTx1Interface.Name = "IntTx1Interface"
        IntTx1Interface.PortName = "INT 1"
        IntTx1Interface.ReadOnly = False
        IntTx1Interface.Size = New System.Drawing.Size(348, 17)
        IntTx1Interface.TabIndex = 411
        IntTx1Interface.VCText = ""
        IntTx1Interface.VCVisible = False
        '
        'IntTx2Interface
        '
        IntTx2Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        IntTx2Interface.InterfaceName = "Int2"
        IntTx2Interface.Location = New System.Drawing.Point(535, 149)
        IntTx2Interface.Name = "IntTx2Interface"
        IntTx2Interface.PortName = "INT 2"
        IntTx2Interface.ReadOnly = False
        IntTx2Interface.Size = New System.Drawing.Size(348, 17)
        IntTx2Interface.TabIndex = 412
        IntTx2Interface.VCText = ""
        IntTx2Interface.VCVisible = False
        '
        'IntTx3Interface
        '
        IntTx3Interface.Anchor = System.Windows.Forms.AnchorStyles.Top
        IntTx3Interface.InterfaceName = "Int3"
        IntTx3Interface.Location = New System.Drawing.Point(535, 168)
        IntTx3Interface.Name = "IntTx3Interface"
        IntTx3Interface.PortName = "INT 3"
        IntTx3Interface.ReadOnly = False
        IntTx3Interface.Size = New System.Drawing.Size(348, 17)
        IntTx3Interface.TabIndex = 413
        IntTx3Interface.VCText = ""
        IntTx3Interface.VCVisible = False
        IntTx3Interface.Visible = False
        '
        'StateLabel3
        '
        StateLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        StateLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        StateLabel3.BlendFactor = 1.0!
        StateLabel3.BlendPosition = 0.5!
        StateLabel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        StateLabel3.BorderWidth = 1.0!
        StateLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        StateLabel3.Location = New System.Drawing.Point(26, 21)
        StateLabel3.Name = "StateLabel3"
        StateLabel3.PreventMouseWheelScroll = False
        StateLabel3.ShowAsNormalLabel = False
        StateLabel3.Size = New System.Drawing.Size(70, 15)
        StateLabel3.TabIndex = 304
        StateLabel3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        StateLabel3.TextMarginHorizontal = 0
        StateLabel3.TextMarginVertical = 0
        StateLabel3.VarName = ""
        '
        'tmrPaintConnections
        '
        tmrPaintConnections.Interval = 25
        '
        'Panel1
        '
        Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Panel1.Controls.Add(MyPanel1)
        Panel1.Controls.Add(pnlLaser4)
        Panel1.Controls.Add(pnlTxGbE4)
        Panel1.Controls.Add(pnlRxGbE4)
        Panel1.Controls.Add(pnlTxGbE2)
        Panel1.Controls.Add(pnlTxGbE3)
        Panel1.Controls.Add(pnlRxGbE2)
        Panel1.Controls.Add(pnlRxGbE3)
        Panel1.Controls.Add(pnlLaser3)
        Panel1.Controls.Add(pnlLaser2)
        Panel1.Controls.Add(pnlLaser1)
        Panel1.Controls.Add(MyShapeControl16)
        Panel1.Controls.Add(MyShapeControl15)
        Panel1.Controls.Add(MyShapeControl14)
        Panel1.Controls.Add(MyShapeControl13)
        Panel1.Controls.Add(_ShapeControl33)
        Panel1.Controls.Add(Label12)
        Panel1.Controls.Add(_ShapeControl34)
        Panel1.Controls.Add(MyShapeControl11)
        Panel1.Controls.Add(_ShapeControl32)
        Panel1.Controls.Add(MyShapeControl12)
        Panel1.Controls.Add(_ShapeControl35)
        Panel1.Controls.Add(Label7)
        Panel1.Controls.Add(_ShapeControl31)
        Panel1.Controls.Add(sbtPCL)
        Panel1.Controls.Add(_ShapeControl38)
        Panel1.Controls.Add(_ShapeControl60)
        Panel1.Controls.Add(_ShapeControl15)
        Panel1.Controls.Add(MyShapeControl9)
        Panel1.Controls.Add(_ShapeControl37)
        Panel1.Controls.Add(_ShapeControl59)
        Panel1.Controls.Add(_ShapeControl97)
        Panel1.Controls.Add(MyShapeControl10)
        Panel1.Controls.Add(_ShapeControl36)
        Panel1.Controls.Add(_ShapeControl57)
        Panel1.Controls.Add(_ShapeControl52)
        Panel1.Controls.Add(pnlPCL)
        Panel1.Controls.Add(_ShapeControl58)
        Panel1.Controls.Add(_ShapeControl51)
        Panel1.Controls.Add(MyShapeControl7)
        Panel1.Controls.Add(pnlGbE)
        Panel1.Controls.Add(_ShapeControl56)
        Panel1.Controls.Add(_ShapeControl50)
        Panel1.Controls.Add(sbtDma)
        Panel1.Controls.Add(lblInt3StateTx)
        Panel1.Controls.Add(_ShapeControl55)
        Panel1.Controls.Add(_ShapeControl40)
        Panel1.Controls.Add(MyShapeControl8)
        Panel1.Controls.Add(lblInt3StateRx)
        Panel1.Controls.Add(_ShapeControl53)
        Panel1.Controls.Add(_ShapeControl39)
        Panel1.Controls.Add(lblDMA)
        Panel1.Controls.Add(_ShapeControl95)
        Panel1.Controls.Add(_ShapeControl54)
        Panel1.Controls.Add(_ShapeControl16)
        Panel1.Controls.Add(MyShapeControl4)
        Panel1.Controls.Add(pnlRouter)
        Panel1.Controls.Add(_ShapeControl49)
        Panel1.Controls.Add(_ShapeControl19)
        Panel1.Controls.Add(MyShapeControl5)
        Panel1.Controls.Add(lblInt2StateTx)
        Panel1.Controls.Add(_ShapeControl48)
        Panel1.Controls.Add(_ShapeControl20)
        Panel1.Controls.Add(MyShapeControl6)
        Panel1.Controls.Add(lblInt1StateTx)
        Panel1.Controls.Add(_ShapeControl47)
        Panel1.Controls.Add(_ShapeControl21)
        Panel1.Controls.Add(MyShapeControl3)
        Panel1.Controls.Add(lblSfpTx4State)
        Panel1.Controls.Add(_ShapeControl93)
        Panel1.Controls.Add(pnlGPS)
        Panel1.Controls.Add(MyShapeControl2)
        Panel1.Controls.Add(lblSfpTx3State)
        Panel1.Controls.Add(_ShapeControl94)
        Panel1.Controls.Add(MyPanel18)
        Panel1.Controls.Add(MyShapeControl1)
        Panel1.Controls.Add(lblSfpTx2State)
        Panel1.Controls.Add(_ShapeControl96)
        Panel1.Controls.Add(_ShapeControl41)
        Panel1.Controls.Add(pnlDMA)
        Panel1.Controls.Add(MyPanel16)
        Panel1.Controls.Add(_ShapeControl42)
        Panel1.Controls.Add(pnlEthStatistics)
        Panel1.Controls.Add(lblSfpTx1State)
        Panel1.Controls.Add(lblSfpRx1State)
        Panel1.Controls.Add(Label4)
        Panel1.Controls.Add(sbtMPA)
        Panel1.Controls.Add(lblInt2StateRx)
        Panel1.Controls.Add(lblSfpRx2State)
        Panel1.Controls.Add(Label8)
        Panel1.Controls.Add(sbtAsiSwitch)
        Panel1.Controls.Add(lblInt1StateRx)
        Panel1.Controls.Add(lblSfpRx3State)
        Panel1.Controls.Add(pnlRxGbE1)
        Panel1.Controls.Add(pnlTxGbE1)
        Panel1.Controls.Add(lblSfpRx4State)
        Panel1.Controls.Add(SfpRx1Interface)
        Panel1.Controls.Add(SfpRx2Interface)
        Panel1.Controls.Add(SfpRx3Interface)
        Panel1.Controls.Add(SfpRx4Interface)
        Panel1.Controls.Add(IntRx1Interface)
        Panel1.Controls.Add(IntRx2Interface)
        Panel1.Controls.Add(IntRx3Interface)
        Panel1.Controls.Add(SfpTx1Interface)
        Panel1.Controls.Add(SfpTx2Interface)
        Panel1.Controls.Add(SfpTx3Interface)
        Panel1.Controls.Add(SfpTx4Interface)
        Panel1.Controls.Add(IntTx1Interface)
        Panel1.Controls.Add(IntTx2Interface)
        Panel1.Controls.Add(IntTx3Interface)
        Panel1.Controls.Add(pnlASW)
        Panel1.Controls.Add(pnlMPA)
        Panel1.Location = New System.Drawing.Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(900, 633)
        Panel1.TabIndex = 441
        '
        'SfpRx1Port
        '
        SfpRx1Port.BackColor = System.Drawing.Color.LightYellow
        SfpRx1Port.Connected = False
        SfpRx1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SfpRx1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        SfpRx1Port.Location = New System.Drawing.Point(2, 17)
        SfpRx1Port.Name = "SfpRx1Port"
        SfpRx1Port.PortColor = System.Drawing.Color.DodgerBlue
        SfpRx1Port.PortColored = False
        SfpRx1Port.PortName = "SFP Rx1"
        SfpRx1Port.Size = New System.Drawing.Size(20, 10)
        SfpRx1Port.TabIndex = 14
        '
        'SfpRx2Port
        '
        SfpRx2Port.BackColor = System.Drawing.Color.LightYellow
        SfpRx2Port.Connected = False
        SfpRx2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SfpRx2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        SfpRx2Port.Location = New System.Drawing.Point(2, 36)
        SfpRx2Port.Name = "SfpRx2Port"
        SfpRx2Port.PortColor = System.Drawing.Color.Teal
        SfpRx2Port.PortColored = False
        SfpRx2Port.PortName = "SFP Rx2"
        SfpRx2Port.Size = New System.Drawing.Size(20, 10)
        SfpRx2Port.TabIndex = 16
        '
        'SfpRx3Port
        '
        SfpRx3Port.BackColor = System.Drawing.Color.LightYellow
        SfpRx3Port.Connected = False
        SfpRx3Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SfpRx3Port.LineColor = System.Drawing.SystemColors.WindowFrame
        SfpRx3Port.Location = New System.Drawing.Point(2, 55)
        SfpRx3Port.Name = "SfpRx3Port"
        SfpRx3Port.PortColor = System.Drawing.Color.HotPink
        SfpRx3Port.PortColored = False
        SfpRx3Port.PortName = "SFP Rx3"
        SfpRx3Port.Size = New System.Drawing.Size(20, 10)
        SfpRx3Port.TabIndex = 17
        '
        'SfpRx4Port
        '
        SfpRx4Port.BackColor = System.Drawing.Color.LightYellow
        SfpRx4Port.Connected = False
        SfpRx4Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SfpRx4Port.LineColor = System.Drawing.SystemColors.WindowFrame
        SfpRx4Port.Location = New System.Drawing.Point(2, 74)
        SfpRx4Port.Name = "SfpRx4Port"
        SfpRx4Port.PortColor = System.Drawing.Color.LimeGreen
        SfpRx4Port.PortColored = False
        SfpRx4Port.PortName = "SFP Rx4"
        SfpRx4Port.Size = New System.Drawing.Size(20, 10)
        SfpRx4Port.TabIndex = 18
        '
        'IntRx1Port
        '
        IntRx1Port.BackColor = System.Drawing.Color.LightYellow
        IntRx1Port.Connected = False
        IntRx1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        IntRx1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        IntRx1Port.Location = New System.Drawing.Point(2, 103)
        IntRx1Port.Name = "IntRx1Port"
        IntRx1Port.PortColor = System.Drawing.Color.Sienna
        IntRx1Port.PortColored = False
        IntRx1Port.PortName = "Int Rx1"
        IntRx1Port.Size = New System.Drawing.Size(20, 10)
        IntRx1Port.TabIndex = 22
        '
        'IntRx2Port
        '
        IntRx2Port.BackColor = System.Drawing.Color.LightYellow
        IntRx2Port.Connected = False
        IntRx2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        IntRx2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        IntRx2Port.Location = New System.Drawing.Point(2, 122)
        IntRx2Port.Name = "IntRx2Port"
        IntRx2Port.PortColor = System.Drawing.Color.Orange
        IntRx2Port.PortColored = False
        IntRx2Port.PortName = "Int Rx2"
        IntRx2Port.Size = New System.Drawing.Size(20, 10)
        IntRx2Port.TabIndex = 23
        '
        'AswOutPort
        '
        AswOutPort.BackColor = System.Drawing.Color.LightYellow
        AswOutPort.Connected = False
        AswOutPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AswOutPort.LineColor = System.Drawing.SystemColors.WindowFrame
        AswOutPort.Location = New System.Drawing.Point(2, 208)
        AswOutPort.Name = "AswOutPort"
        AswOutPort.PortColor = System.Drawing.Color.DarkSeaGreen
        AswOutPort.PortColored = False
        AswOutPort.PortName = "ASW"
        AswOutPort.Size = New System.Drawing.Size(20, 10)
        AswOutPort.TabIndex = 36
        '
        'MpaOutPort
        '
        MpaOutPort.BackColor = System.Drawing.Color.LightYellow
        MpaOutPort.Connected = False
        MpaOutPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MpaOutPort.LineColor = System.Drawing.SystemColors.WindowFrame
        MpaOutPort.Location = New System.Drawing.Point(2, 332)
        MpaOutPort.Name = "MpaOutPort"
        MpaOutPort.PortColor = System.Drawing.Color.SlateBlue
        MpaOutPort.PortColored = False
        MpaOutPort.PortName = "MPA"
        MpaOutPort.Size = New System.Drawing.Size(20, 10)
        MpaOutPort.TabIndex = 37
        '
        'IntTx2InPort
        '
        IntTx2InPort.BackColor = System.Drawing.Color.LightYellow
        IntTx2InPort.Connected = False
        IntTx2InPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        IntTx2InPort.LineColor = System.Drawing.SystemColors.WindowFrame
        IntTx2InPort.Location = New System.Drawing.Point(2, 166)
        IntTx2InPort.Name = "IntTx2InPort"
        IntTx2InPort.PortColor = System.Drawing.Color.Violet
        IntTx2InPort.PortColored = False
        IntTx2InPort.PortName = "Int Tx2"
        IntTx2InPort.Size = New System.Drawing.Size(20, 10)
        IntTx2InPort.TabIndex = 38
        '
        'IntRx3Port
        '
        IntRx3Port.BackColor = System.Drawing.Color.LightYellow
        IntRx3Port.Connected = False
        IntRx3Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        IntRx3Port.LineColor = System.Drawing.SystemColors.WindowFrame
        IntRx3Port.Location = New System.Drawing.Point(2, 141)
        IntRx3Port.Name = "IntRx3Port"
        IntRx3Port.PortColor = System.Drawing.Color.Peru
        IntRx3Port.PortColored = False
        IntRx3Port.PortName = "Int Rx3"
        IntRx3Port.Size = New System.Drawing.Size(20, 10)
        IntRx3Port.TabIndex = 40
        IntRx3Port.Visible = False
        '
        'DmaOutPort
        '
        DmaOutPort.BackColor = System.Drawing.Color.LightYellow
        DmaOutPort.Connected = False
        DmaOutPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DmaOutPort.LineColor = System.Drawing.SystemColors.WindowFrame
        DmaOutPort.Location = New System.Drawing.Point(2, 427)
        DmaOutPort.Name = "DmaOutPort"
        DmaOutPort.PortColor = System.Drawing.Color.DarkRed
        DmaOutPort.PortColored = False
        DmaOutPort.PortName = "DMA"
        DmaOutPort.Size = New System.Drawing.Size(20, 10)
        DmaOutPort.TabIndex = 43
        '
        'PclOutPort
        '
        PclOutPort.BackColor = System.Drawing.Color.LightYellow
        PclOutPort.Connected = False
        PclOutPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PclOutPort.LineColor = System.Drawing.SystemColors.WindowFrame
        PclOutPort.Location = New System.Drawing.Point(2, 466)
        PclOutPort.Name = "PclOutPort"
        PclOutPort.PortColor = System.Drawing.Color.DarkRed
        PclOutPort.PortColored = False
        PclOutPort.PortName = "PCL"
        PclOutPort.Size = New System.Drawing.Size(20, 10)
        PclOutPort.TabIndex = 429
        '
        'SfpPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Panel1)
        Me.Name = "SfpPanel"
        Me.Size = New System.Drawing.Size(900, 633)
        pnlLaser4.ResumeLayout(False)
        CType(PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        pnlLaser3.ResumeLayout(False)
        CType(TransparentPictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        pnlLaser2.ResumeLayout(False)
        CType(TransparentPictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        pnlLaser1.ResumeLayout(False)
        CType(TransparentPictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        pnlPCL.ResumeLayout(False)
        pnlPCL.PerformLayout()
        pnlDMA.ResumeLayout(False)
        pnlDMA.PerformLayout()
        pnlEthStatistics.ResumeLayout(False)
        MyPanel3.ResumeLayout(False)
        pnlGPS.ResumeLayout(False)
        pnlGPS.PerformLayout()
        pnlASW.ResumeLayout(False)
        pnlASW.PerformLayout()
        pnlGbE.ResumeLayout(False)
        MyPanel1.ResumeLayout(False)
        MyPanel1.PerformLayout()
        pnlRouter.ResumeLayout(False)
        pnlMPA.ResumeLayout(False)
        pnlMPA.PerformLayout()
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
