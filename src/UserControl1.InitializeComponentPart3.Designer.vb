Partial Class UserControl1
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'StateLabel3
        '
        Me.StateLabel3.TabIndex = 403
        Me.StateLabel3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel3.TextMarginHorizontal = 0
        Me.StateLabel3.TextMarginVertical = 0
        Me.StateLabel3.VarName = "Audio 2 Lev L"
        '
        'slblLevR
        '
        Me.slblLevR.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblLevR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblLevR.Location = New System.Drawing.Point(265, 288)
        Me.slblLevR.Name = "slblLevR"
        Me.slblLevR.PreventMouseWheelScroll = False
        Me.slblLevR.Size = New System.Drawing.Size(75, 14)
        Me.slblLevR.TabIndex = 404
        Me.slblLevR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblLevR.TextMarginHorizontal = 0
        Me.slblLevR.TextMarginVertical = 0
        Me.slblLevR.VarName = "Audio 1 Lev R"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(262, 243)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 405
        Me.Label7.Text = "Left Level"
        '
        'ShapeControl107
        '
        Me.ShapeControl107.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl107.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl107.BorderWidth = 4
        Me.ShapeControl107.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl107.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl107.Location = New System.Drawing.Point(711, 581)
        Me.ShapeControl107.Name = "ShapeControl107"
        Me.ShapeControl107.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl107.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl107.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl107.TabIndex = 592
        Me.ShapeControl107.UseGradient = False
        '
        'slblLevL
        '
        Me.slblLevL.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblLevL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblLevL.Location = New System.Drawing.Point(265, 257)
        Me.slblLevL.Name = "slblLevL"
        Me.slblLevL.PreventMouseWheelScroll = False
        Me.slblLevL.Size = New System.Drawing.Size(75, 14)
        Me.slblLevL.TabIndex = 403
        Me.slblLevL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblLevL.TextMarginHorizontal = 0
        Me.slblLevL.TextMarginVertical = 0
        Me.slblLevL.VarName = "Audio 1 Lev L"
        '
        'ShapeControl109
        '
        Me.ShapeControl109.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl109.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl109.BorderWidth = 4
        Me.ShapeControl109.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl109.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl109.Location = New System.Drawing.Point(711, 563)
        Me.ShapeControl109.Name = "ShapeControl109"
        Me.ShapeControl109.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl109.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl109.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl109.TabIndex = 589
        Me.ShapeControl109.UseGradient = False
        '
        'MyPanel9
        '
        Me.MyPanel9.BackColor = System.Drawing.Color.NavajoWhite
        Me.MyPanel9.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel9.BorderWidth = 2.0!
        Me.MyPanel9.Controls.Add(Me.SetButton2)
        Me.MyPanel9.Controls.Add(Me.StateLabel10)
        Me.MyPanel9.Curvature = 4
        Me.MyPanel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel9.Location = New System.Drawing.Point(258, 375)
        Me.MyPanel9.Name = "MyPanel9"
        Me.MyPanel9.PreventMouseWheelScroll = False
        Me.MyPanel9.Size = New System.Drawing.Size(89, 82)
        Me.MyPanel9.TabIndex = 308
        Me.MyPanel9.Text = "Scaler"
        Me.MyPanel9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel9.TextMarginHorizontal = 1
        Me.MyPanel9.TextMarginVertical = 7
        '
        'SetButton2
        '
        Me.SetButton2.Location = New System.Drawing.Point(5, 5)
        Me.SetButton2.Name = "SetButton2"
        Me.SetButton2.Size = New System.Drawing.Size(18, 15)
        Me.SetButton2.TabIndex = 316
        '
        'StateLabel10
        '
        Me.StateLabel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel10.Location = New System.Drawing.Point(5, 34)
        Me.StateLabel10.Name = "StateLabel10"
        Me.StateLabel10.PreventMouseWheelScroll = False
        Me.StateLabel10.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel10.TabIndex = 314
        Me.StateLabel10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel10.TextMarginHorizontal = 0
        Me.StateLabel10.TextMarginVertical = 0
        Me.StateLabel10.VarName = "Scaler 2 State"
        '
        'MyPanel6
        '
        Me.MyPanel6.BackColor = System.Drawing.Color.NavajoWhite
        Me.MyPanel6.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel6.BorderWidth = 2.0!
        Me.MyPanel6.Controls.Add(Me.sbnScaler1)
        Me.MyPanel6.Controls.Add(Me.slblScalerState)
        Me.MyPanel6.Curvature = 4
        Me.MyPanel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel6.Location = New System.Drawing.Point(258, 118)
        Me.MyPanel6.Name = "MyPanel6"
        Me.MyPanel6.PreventMouseWheelScroll = False
        Me.MyPanel6.Size = New System.Drawing.Size(89, 82)
        Me.MyPanel6.TabIndex = 308
        Me.MyPanel6.Text = "Scaler"
        Me.MyPanel6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel6.TextMarginHorizontal = 1
        Me.MyPanel6.TextMarginVertical = 7
        '
        'sbnScaler1
        '
        Me.sbnScaler1.Location = New System.Drawing.Point(5, 5)
        Me.sbnScaler1.Name = "sbnScaler1"
        Me.sbnScaler1.Size = New System.Drawing.Size(18, 15)
        Me.sbnScaler1.TabIndex = 316
        '
        'slblScalerState
        '
        Me.slblScalerState.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblScalerState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblScalerState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblScalerState.Location = New System.Drawing.Point(5, 34)
        Me.slblScalerState.Name = "slblScalerState"
        Me.slblScalerState.PreventMouseWheelScroll = False
        Me.slblScalerState.Size = New System.Drawing.Size(79, 14)
        Me.slblScalerState.TabIndex = 314
        Me.slblScalerState.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblScalerState.TextMarginHorizontal = 0
        Me.slblScalerState.TextMarginVertical = 0
        Me.slblScalerState.VarName = "Scaler 1 State"
        '
        'ShapeControl111
        '
        Me.ShapeControl111.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl111.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl111.BorderWidth = 4
        Me.ShapeControl111.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl111.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl111.Location = New System.Drawing.Point(711, 545)
        Me.ShapeControl111.Name = "ShapeControl111"
        Me.ShapeControl111.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl111.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl111.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl111.TabIndex = 585
        Me.ShapeControl111.UseGradient = False
        '
        'ShapeControl7
        '
        Me.ShapeControl7.BackColor = System.Drawing.Color.LightYellow
        Me.ShapeControl7.BorderColor = System.Drawing.Color.Black
        Me.ShapeControl7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl7.BorderWidth = 2
        Me.ShapeControl7.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl7.Location = New System.Drawing.Point(720, 467)
        Me.ShapeControl7.Name = "ShapeControl7"
        Me.ShapeControl7.Shape = MyControls.ShapeControl.ShapeType.ClosedPolygon
        Me.ShapeControl7.Size = New System.Drawing.Size(22, 129)
        Me.ShapeControl7.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl7.TabIndex = 584
        Me.ShapeControl7.UseGradient = False
        '
        'ShapeControl112
        '
        Me.ShapeControl112.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl112.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl112.BorderWidth = 4
        Me.ShapeControl112.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl112.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl112.Location = New System.Drawing.Point(711, 528)
        Me.ShapeControl112.Name = "ShapeControl112"
        Me.ShapeControl112.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl112.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl112.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl112.TabIndex = 583
        Me.ShapeControl112.UseGradient = False
        '
        'ShapeControl114
        '
        Me.ShapeControl114.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl114.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl114.BorderWidth = 4
        Me.ShapeControl114.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl114.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl114.Location = New System.Drawing.Point(711, 510)
        Me.ShapeControl114.Name = "ShapeControl114"
        Me.ShapeControl114.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl114.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl114.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl114.TabIndex = 580
        Me.ShapeControl114.UseGradient = False
        '
        'ShapeControl116
        '
        Me.ShapeControl116.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl116.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl116.BorderWidth = 4
        Me.ShapeControl116.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl116.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl116.Location = New System.Drawing.Point(711, 492)
        Me.ShapeControl116.Name = "ShapeControl116"
        Me.ShapeControl116.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl116.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl116.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl116.TabIndex = 577
        Me.ShapeControl116.UseGradient = False
        '
        'ShapeControl118
        '
        Me.ShapeControl118.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl118.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl118.BorderWidth = 4
        Me.ShapeControl118.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl118.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl118.Location = New System.Drawing.Point(711, 474)
        Me.ShapeControl118.Name = "ShapeControl118"
        Me.ShapeControl118.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl118.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl118.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl118.TabIndex = 574
        Me.ShapeControl118.UseGradient = False
        '
        'MyPanel23
        '
        Me.MyPanel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel23.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel23.Curvature = 8
        Me.MyPanel23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel23.Location = New System.Drawing.Point(824, 523)
        Me.MyPanel23.Name = "MyPanel23"
        Me.MyPanel23.PreventMouseWheelScroll = False
        Me.MyPanel23.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel23.TabIndex = 571
        Me.MyPanel23.Text = "INT"
        Me.MyPanel23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel23.TextMarginHorizontal = -2
        Me.MyPanel23.TextMarginVertical = 0
        '
        'ShapeControl101
        '
        Me.ShapeControl101.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl101.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl101.BorderWidth = 3
        Me.ShapeControl101.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl101.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl101.Location = New System.Drawing.Point(530, 213)
        Me.ShapeControl101.Name = "ShapeControl101"
        Me.ShapeControl101.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl101.Size = New System.Drawing.Size(54, 1)
        Me.ShapeControl101.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl101.TabIndex = 569
        Me.ShapeControl101.UseGradient = False
        '
        'ShapeControl100
        '
        Me.ShapeControl100.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl100.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl100.BorderWidth = 3
        Me.ShapeControl100.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl100.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl100.Location = New System.Drawing.Point(530, 471)
        Me.ShapeControl100.Name = "ShapeControl100"
        Me.ShapeControl100.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl100.Size = New System.Drawing.Size(54, 1)
        Me.ShapeControl100.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl100.TabIndex = 568
        Me.ShapeControl100.UseGradient = False
        '
        'ShapeControl99
        '
        Me.ShapeControl99.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl99.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl99.BorderWidth = 3
        Me.ShapeControl99.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl99.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl99.Location = New System.Drawing.Point(79, 277)
        Me.ShapeControl99.Name = "ShapeControl99"
        Me.ShapeControl99.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl99.Size = New System.Drawing.Size(1, 122)
        Me.ShapeControl99.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl99.TabIndex = 567
        Me.ShapeControl99.UseGradient = False
        '
        'ShapeControl98
        '
        Me.ShapeControl98.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl98.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl98.BorderWidth = 3
        Me.ShapeControl98.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl98.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl98.Location = New System.Drawing.Point(73, 277)
        Me.ShapeControl98.Name = "ShapeControl98"
        Me.ShapeControl98.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl98.Size = New System.Drawing.Size(1, 139)
        Me.ShapeControl98.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl98.TabIndex = 566
        Me.ShapeControl98.UseGradient = False
        '
        'MyComboBox6
        '
        Me.MyComboBox6.BackColor = System.Drawing.SystemColors.Window
        Me.MyComboBox6.Location = New System.Drawing.Point(746, 277)
        Me.MyComboBox6.Name = "MyComboBox6"
        Me.MyComboBox6.SelectedIndex = -1
        Me.MyComboBox6.SelectedItem = Nothing
        Me.MyComboBox6.SelectionLength = 0
        Me.MyComboBox6.Size = New System.Drawing.Size(64, 15)
        Me.MyComboBox6.TabIndex = 563
        '
        'ShapeControl83
        '
        Me.ShapeControl83.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl83.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl83.BorderWidth = 3
        Me.ShapeControl83.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl83.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl83.Location = New System.Drawing.Point(742, 293)
        Me.ShapeControl83.Name = "ShapeControl83"
        Me.ShapeControl83.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl83.Size = New System.Drawing.Size(76, 1)
        Me.ShapeControl83.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl83.TabIndex = 562
        Me.ShapeControl83.UseGradient = False
        '
        'ShapeControl85
        '
        Me.ShapeControl85.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl85.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl85.BorderWidth = 4
        Me.ShapeControl85.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl85.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl85.Location = New System.Drawing.Point(711, 343)
        Me.ShapeControl85.Name = "ShapeControl85"
        Me.ShapeControl85.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl85.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl85.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl85.TabIndex = 560
        Me.ShapeControl85.UseGradient = False
        '
        'ShapeControl87
        '
        Me.ShapeControl87.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl87.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl87.BorderWidth = 4
        Me.ShapeControl87.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl87.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl87.Location = New System.Drawing.Point(711, 325)
        Me.ShapeControl87.Name = "ShapeControl87"
        Me.ShapeControl87.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl87.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl87.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl87.TabIndex = 557
        Me.ShapeControl87.UseGradient = False
        '
        'ShapeControl89
        '
        Me.ShapeControl89.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl89.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl89.BorderWidth = 4
        Me.ShapeControl89.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl89.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl89.Location = New System.Drawing.Point(711, 307)
        Me.ShapeControl89.Name = "ShapeControl89"
        Me.ShapeControl89.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl89.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl89.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl89.TabIndex = 553
        Me.ShapeControl89.UseGradient = False
        '
        'ShapeControl6
        '
        Me.ShapeControl6.BackColor = System.Drawing.Color.LightYellow
        Me.ShapeControl6.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl6.BorderWidth = 3
        Me.ShapeControl6.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl6.Location = New System.Drawing.Point(347, 416)
        Me.ShapeControl6.Name = "ShapeControl6"
        Me.ShapeControl6.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl6.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl6.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl6.TabIndex = 601
        Me.ShapeControl6.UseGradient = False
        '
        'ShapeControl90
        '
        Me.ShapeControl90.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl90.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl90.BorderWidth = 4
        Me.ShapeControl90.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl90.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl90.Location = New System.Drawing.Point(711, 290)
        Me.ShapeControl90.Name = "ShapeControl90"
        Me.ShapeControl90.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl90.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl90.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl90.TabIndex = 551
        Me.ShapeControl90.UseGradient = False
        '
        'ShapeControl92
        '
        Me.ShapeControl92.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl92.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl92.BorderWidth = 4
        Me.ShapeControl92.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl92.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl92.Location = New System.Drawing.Point(711, 272)
        Me.ShapeControl92.Name = "ShapeControl92"
        Me.ShapeControl92.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl92.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl92.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl92.TabIndex = 548
        Me.ShapeControl92.UseGradient = False
        '
        'ShapeControl94
        '
        Me.ShapeControl94.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl94.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl94.BorderWidth = 4
        Me.ShapeControl94.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl94.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl94.Location = New System.Drawing.Point(711, 254)
        Me.ShapeControl94.Name = "ShapeControl94"
        Me.ShapeControl94.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl94.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl94.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl94.TabIndex = 545
        Me.ShapeControl94.UseGradient = False
        '
        'ShapeControl96
        '
        Me.ShapeControl96.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl96.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl96.BorderWidth = 4
        Me.ShapeControl96.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl96.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl96.Location = New System.Drawing.Point(711, 236)
        Me.ShapeControl96.Name = "ShapeControl96"
        Me.ShapeControl96.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl96.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl96.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl96.TabIndex = 542
        Me.ShapeControl96.UseGradient = False
        '
        'ShapeControl82
        '
        Me.ShapeControl82.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl82.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl82.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl82.BorderWidth = 4
        Me.ShapeControl82.CenterColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl82.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl82.Location = New System.Drawing.Point(649, 96)
        Me.ShapeControl82.Name = "ShapeControl82"
        Me.ShapeControl82.Shape = MyControls.ShapeControl.ShapeType.RoundedRectangle
        Me.ShapeControl82.Size = New System.Drawing.Size(7, 56)
        Me.ShapeControl82.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl82.TabIndex = 539
        Me.ShapeControl82.UseGradient = False
        '
        'ShapeControl81
        '
        Me.ShapeControl81.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl81.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl81.BorderWidth = 3
        Me.ShapeControl81.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl81.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl81.Location = New System.Drawing.Point(74, 66)
        Me.ShapeControl81.Name = "ShapeControl81"
        Me.ShapeControl81.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl81.Size = New System.Drawing.Size(16, 4)
        Me.ShapeControl81.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl81.TabIndex = 538
        Me.ShapeControl81.UseGradient = False
        '
        'ShapeControl80
        '
        Me.ShapeControl80.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl80.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl80.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl80.BorderWidth = 4
        Me.ShapeControl80.CenterColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl80.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl80.Location = New System.Drawing.Point(67, 37)
        Me.ShapeControl80.Name = "ShapeControl80"
        Me.ShapeControl80.Shape = MyControls.ShapeControl.ShapeType.CurvedC
        Me.ShapeControl80.Size = New System.Drawing.Size(7, 62)
        Me.ShapeControl80.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl80.TabIndex = 537
        Me.ShapeControl80.UseGradient = False
        '
        'ShapeControl79
        '
        Me.ShapeControl79.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl79.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl79.BorderWidth = 3
        Me.ShapeControl79.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl79.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl79.Location = New System.Drawing.Point(57, 99)
        Me.ShapeControl79.Name = "ShapeControl79"
        Me.ShapeControl79.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl79.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl79.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl79.TabIndex = 536
        Me.ShapeControl79.UseGradient = False
        '
        'ShapeControl78
        '
        Me.ShapeControl78.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl78.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl78.BorderWidth = 3
        Me.ShapeControl78.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl78.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl78.Location = New System.Drawing.Point(57, 81)
        Me.ShapeControl78.Name = "ShapeControl78"
        Me.ShapeControl78.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl78.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl78.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl78.TabIndex = 535
        Me.ShapeControl78.UseGradient = False
        '
        'ShapeControl77
        '
        Me.ShapeControl77.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl77.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl77.BorderWidth = 3
        Me.ShapeControl77.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl77.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl77.Location = New System.Drawing.Point(57, 56)
        Me.ShapeControl77.Name = "ShapeControl77"
        Me.ShapeControl77.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl77.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl77.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl77.TabIndex = 534
        Me.ShapeControl77.UseGradient = False
        '
        'ShapeControl76
        '
        Me.ShapeControl76.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl76.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl76.BorderWidth = 3
        Me.ShapeControl76.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl76.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl76.Location = New System.Drawing.Point(57, 38)
        Me.ShapeControl76.Name = "ShapeControl76"
        Me.ShapeControl76.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl76.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl76.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl76.TabIndex = 533
        Me.ShapeControl76.UseGradient = False
        '
        'ShapeControl74
        '
        Me.ShapeControl74.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl74.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl74.BorderWidth = 4
        Me.ShapeControl74.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl74.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl74.Location = New System.Drawing.Point(816, 146)
        Me.ShapeControl74.Name = "ShapeControl74"
        Me.ShapeControl74.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl74.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl74.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl74.TabIndex = 532
        Me.ShapeControl74.UseGradient = False
        '
        'MyComboBox5
        '
        Me.MyComboBox5.BackColor = System.Drawing.SystemColors.Window
        Me.MyComboBox5.Location = New System.Drawing.Point(746, 134)
        Me.MyComboBox5.Name = "MyComboBox5"
        Me.MyComboBox5.SelectedIndex = -1
        Me.MyComboBox5.SelectedItem = Nothing
        Me.MyComboBox5.SelectionLength = 0
        Me.MyComboBox5.Size = New System.Drawing.Size(64, 15)
        Me.MyComboBox5.TabIndex = 531
        '
        'ShapeControl75
        '
        Me.ShapeControl75.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl75.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl75.BorderWidth = 3
        Me.ShapeControl75.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl75.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl75.Location = New System.Drawing.Point(742, 150)
        Me.ShapeControl75.Name = "ShapeControl75"
        Me.ShapeControl75.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl75.Size = New System.Drawing.Size(76, 1)
        Me.ShapeControl75.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl75.TabIndex = 530
        Me.ShapeControl75.UseGradient = False
        '
        'ShapeControl71
        '
        Me.ShapeControl71.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl71.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl71.BorderWidth = 3
        Me.ShapeControl71.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl71.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl71.Location = New System.Drawing.Point(656, 204)
        Me.ShapeControl71.Name = "ShapeControl71"
        Me.ShapeControl71.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl71.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl71.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl71.TabIndex = 529
        Me.ShapeControl71.UseGradient = False
        '
        'ShapeControl73
        '
        Me.ShapeControl73.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl73.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl73.BorderWidth = 4
        Me.ShapeControl73.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl73.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl73.Location = New System.Drawing.Point(711, 200)
        Me.ShapeControl73.Name = "ShapeControl73"
        Me.ShapeControl73.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl73.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl73.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl73.TabIndex = 528
        Me.ShapeControl73.UseGradient = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(656, 191)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(47, 13)
        Me.Label44.TabIndex = 527
        Me.Label44.Text = "Mux Out"
        '
        'ShapeControl70
        '
        Me.ShapeControl70.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl70.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl70.BorderWidth = 3
        Me.ShapeControl70.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl70.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl70.Location = New System.Drawing.Point(656, 186)
        Me.ShapeControl70.Name = "ShapeControl70"
        Me.ShapeControl70.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl70.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl70.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl70.TabIndex = 526
        Me.ShapeControl70.UseGradient = False
        '
        'ShapeControl69
        '
        Me.ShapeControl69.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl69.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl69.BorderWidth = 4
        Me.ShapeControl69.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl69.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl69.Location = New System.Drawing.Point(711, 182)
        Me.ShapeControl69.Name = "ShapeControl69"
        Me.ShapeControl69.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl69.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl69.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl69.TabIndex = 525
        Me.ShapeControl69.UseGradient = False
        '
        'ShapeControl54
        '
        Me.ShapeControl54.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl54.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl54.BorderWidth = 4
        Me.ShapeControl54.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl54.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl54.Location = New System.Drawing.Point(711, 164)
        Me.ShapeControl54.Name = "ShapeControl54"
        Me.ShapeControl54.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl54.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl54.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl54.TabIndex = 521
        Me.ShapeControl54.UseGradient = False
        '
        'ShapeControl56
        '
        Me.ShapeControl56.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl56.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl56.BorderWidth = 4
        Me.ShapeControl56.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl56.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl56.Location = New System.Drawing.Point(711, 147)
        Me.ShapeControl56.Name = "ShapeControl56"
        Me.ShapeControl56.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl56.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl56.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl56.TabIndex = 518
        Me.ShapeControl56.UseGradient = False
        '
        'ShapeControl57
        '
        Me.ShapeControl57.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl57.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl57.BorderWidth = 3
        Me.ShapeControl57.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl57.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl57.Location = New System.Drawing.Point(656, 151)
        Me.ShapeControl57.Name = "ShapeControl57"
        Me.ShapeControl57.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl57.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl57.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl57.TabIndex = 517
        Me.ShapeControl57.UseGradient = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(656, 138)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 13)
        Me.Label14.TabIndex = 516
        Me.Label14.Text = "INT 2 In"
        '
        'ShapeControl63
        '
        Me.ShapeControl63.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl63.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl63.BorderWidth = 4
        Me.ShapeControl63.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl63.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl63.Location = New System.Drawing.Point(711, 129)
        Me.ShapeControl63.Name = "ShapeControl63"
        Me.ShapeControl63.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl63.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl63.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl63.TabIndex = 515
        Me.ShapeControl63.UseGradient = False
        '
        'ShapeControl64
        '
        Me.ShapeControl64.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl64.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl64.BorderWidth = 3
        Me.ShapeControl64.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl64.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl64.Location = New System.Drawing.Point(656, 133)
        Me.ShapeControl64.Name = "ShapeControl64"
        Me.ShapeControl64.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl64.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl64.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl64.TabIndex = 514
        Me.ShapeControl64.UseGradient = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(656, 120)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 13)
        Me.Label24.TabIndex = 513
        Me.Label24.Text = "INT 1 In"
        '
        'ShapeControl65
        '
        Me.ShapeControl65.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl65.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl65.BorderWidth = 4
        Me.ShapeControl65.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl65.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl65.Location = New System.Drawing.Point(711, 111)
        Me.ShapeControl65.Name = "ShapeControl65"
        Me.ShapeControl65.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl65.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl65.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl65.TabIndex = 512
        Me.ShapeControl65.UseGradient = False
        '
        'ShapeControl66
        '
        Me.ShapeControl66.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl66.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl66.BorderWidth = 3
        Me.ShapeControl66.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl66.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl66.Location = New System.Drawing.Point(656, 115)
        Me.ShapeControl66.Name = "ShapeControl66"
        Me.ShapeControl66.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl66.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl66.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl66.TabIndex = 511
        Me.ShapeControl66.UseGradient = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(656, 102)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(48, 13)
        Me.Label40.TabIndex = 510
        Me.Label40.Text = "SFP 2 In"
        '
        'ShapeControl67
        '
        Me.ShapeControl67.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl67.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl67.BorderWidth = 4
        Me.ShapeControl67.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl67.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl67.Location = New System.Drawing.Point(711, 93)
        Me.ShapeControl67.Name = "ShapeControl67"
        Me.ShapeControl67.Shape = MyControls.ShapeControl.ShapeType.CurvedL
        Me.ShapeControl67.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl67.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl67.TabIndex = 509
        Me.ShapeControl67.UseGradient = False
        '
        'ShapeControl68
        '
        Me.ShapeControl68.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl68.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl68.BorderWidth = 3
        Me.ShapeControl68.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl68.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl68.Location = New System.Drawing.Point(656, 97)
        Me.ShapeControl68.Name = "ShapeControl68"
        Me.ShapeControl68.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl68.Size = New System.Drawing.Size(55, 1)
        Me.ShapeControl68.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl68.TabIndex = 508
        Me.ShapeControl68.UseGradient = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(656, 84)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(48, 13)
        Me.Label41.TabIndex = 507
        Me.Label41.Text = "SFP 1 In"
        '
        'MyPanel21
        '
        Me.MyPanel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel21.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel21.Curvature = 8
        Me.MyPanel21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel21.Location = New System.Drawing.Point(5, 93)
        Me.MyPanel21.Name = "MyPanel21"
        Me.MyPanel21.PreventMouseWheelScroll = False
        Me.MyPanel21.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel21.TabIndex = 506
        Me.MyPanel21.Text = "INT 2"
        Me.MyPanel21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel21.TextMarginHorizontal = -2
        Me.MyPanel21.TextMarginVertical = 0
        '
        'MyPanel22
        '
        Me.MyPanel22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel22.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel22.Curvature = 8
        Me.MyPanel22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel22.Location = New System.Drawing.Point(5, 73)
        Me.MyPanel22.Name = "MyPanel22"
        Me.MyPanel22.PreventMouseWheelScroll = False
        Me.MyPanel22.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel22.TabIndex = 505
        Me.MyPanel22.Text = "INT 1"
        Me.MyPanel22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel22.TextMarginHorizontal = -2
        Me.MyPanel22.TextMarginVertical = 0
        '
        'MyPanel19
        '
        Me.MyPanel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel19.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel19.Curvature = 8
        Me.MyPanel19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel19.Location = New System.Drawing.Point(824, 285)
        Me.MyPanel19.Name = "MyPanel19"
        Me.MyPanel19.PreventMouseWheelScroll = False
        Me.MyPanel19.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel19.TabIndex = 504
        Me.MyPanel19.Text = "SFP 2"
        Me.MyPanel19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel19.TextMarginHorizontal = -2
        Me.MyPanel19.TextMarginVertical = 0
        '
        'MyPanel20
        '
        Me.MyPanel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel20.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel20.Curvature = 8
        Me.MyPanel20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel20.Location = New System.Drawing.Point(825, 142)
        Me.MyPanel20.Name = "MyPanel20"
        Me.MyPanel20.PreventMouseWheelScroll = False
        Me.MyPanel20.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel20.TabIndex = 503
        Me.MyPanel20.Text = "SFP 1"
        Me.MyPanel20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel20.TextMarginHorizontal = -2
        Me.MyPanel20.TextMarginVertical = 0
        '
        'MyPanel15
        '
        Me.MyPanel15.BackColor = System.Drawing.Color.Aquamarine
        Me.MyPanel15.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel15.Curvature = 4
        Me.MyPanel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel15.Location = New System.Drawing.Point(93, 557)
        Me.MyPanel15.Name = "MyPanel15"
        Me.MyPanel15.PreventMouseWheelScroll = False
        Me.MyPanel15.Size = New System.Drawing.Size(43, 17)
        Me.MyPanel15.TabIndex = 502
        Me.MyPanel15.Text = "Test"
        Me.MyPanel15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel15.TextMarginHorizontal = -2
        Me.MyPanel15.TextMarginVertical = 0
        '
        'MyPanel12
        '
        Me.MyPanel12.BackColor = System.Drawing.Color.Aquamarine
        Me.MyPanel12.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel12.Curvature = 4
        Me.MyPanel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel12.Location = New System.Drawing.Point(93, 425)
        Me.MyPanel12.Name = "MyPanel12"
        Me.MyPanel12.PreventMouseWheelScroll = False
        Me.MyPanel12.Size = New System.Drawing.Size(43, 17)
        Me.MyPanel12.TabIndex = 501
        Me.MyPanel12.Text = "Test"
        Me.MyPanel12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    End Sub
End Class
