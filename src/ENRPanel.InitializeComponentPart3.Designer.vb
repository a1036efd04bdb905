Partial Class ENRPanel
    Inherits GraphicPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ENRPanel))
        '
        'Label32
        '
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(43, 13)
        Me.Label32.TabIndex = 439
        Me.Label32.Text = "AES3 1"
        '
        'ShapeControl30
        '
        Me.ShapeControl30.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl30.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl30.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl30.BorderWidth = 4
        Me.ShapeControl30.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl30.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl30.Location = New System.Drawing.Point(198, 264)
        Me.ShapeControl30.Name = "ShapeControl30"
        Me.ShapeControl30.Shape = MyControls.ShapeControl.ShapeType.LeftArrow
        Me.ShapeControl30.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl30.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl30.TabIndex = 438
        Me.ShapeControl30.UseGradient = False
        '
        'ShapeControl31
        '
        Me.ShapeControl31.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl31.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl31.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl31.BorderWidth = 3
        Me.ShapeControl31.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl31.Location = New System.Drawing.Point(136, 268)
        Me.ShapeControl31.Name = "ShapeControl31"
        Me.ShapeControl31.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl31.Size = New System.Drawing.Size(63, 1)
        Me.ShapeControl31.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl31.TabIndex = 437
        Me.ShapeControl31.UseGradient = False
        '
        'Label33
        '
        Me.Label33.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(137, 254)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(49, 13)
        Me.Label33.TabIndex = 436
        Me.Label33.Text = "Analog 2"
        '
        'ShapeControl32
        '
        Me.ShapeControl32.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl32.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl32.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl32.BorderWidth = 4
        Me.ShapeControl32.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl32.Location = New System.Drawing.Point(198, 244)
        Me.ShapeControl32.Name = "ShapeControl32"
        Me.ShapeControl32.Shape = MyControls.ShapeControl.ShapeType.LeftArrow
        Me.ShapeControl32.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl32.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl32.TabIndex = 435
        Me.ShapeControl32.UseGradient = False
        '
        'ShapeControl33
        '
        Me.ShapeControl33.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl33.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl33.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl33.BorderWidth = 3
        Me.ShapeControl33.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl33.Location = New System.Drawing.Point(136, 248)
        Me.ShapeControl33.Name = "ShapeControl33"
        Me.ShapeControl33.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl33.Size = New System.Drawing.Size(63, 1)
        Me.ShapeControl33.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl33.TabIndex = 434
        Me.ShapeControl33.UseGradient = False
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(137, 234)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(49, 13)
        Me.Label34.TabIndex = 433
        Me.Label34.Text = "Analog 1"
        '
        'ShapeControl34
        '
        Me.ShapeControl34.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl34.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl34.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl34.BorderWidth = 4
        Me.ShapeControl34.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl34.Location = New System.Drawing.Point(198, 224)
        Me.ShapeControl34.Name = "ShapeControl34"
        Me.ShapeControl34.Shape = MyControls.ShapeControl.ShapeType.LeftArrow
        Me.ShapeControl34.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl34.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl34.TabIndex = 432
        Me.ShapeControl34.UseGradient = False
        '
        'ShapeControl35
        '
        Me.ShapeControl35.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl35.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl35.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl35.BorderWidth = 3
        Me.ShapeControl35.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl35.Location = New System.Drawing.Point(136, 228)
        Me.ShapeControl35.Name = "ShapeControl35"
        Me.ShapeControl35.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl35.Size = New System.Drawing.Size(62, 1)
        Me.ShapeControl35.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl35.TabIndex = 431
        Me.ShapeControl35.UseGradient = False
        '
        'lblSdi1
        '
        Me.lblSdi1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSdi1.AutoSize = True
        Me.lblSdi1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSdi1.Location = New System.Drawing.Point(137, 214)
        Me.lblSdi1.Name = "lblSdi1"
        Me.lblSdi1.Size = New System.Drawing.Size(25, 13)
        Me.lblSdi1.TabIndex = 430
        Me.lblSdi1.Text = "SDI"
        '
        'MyPanel3
        '
        Me.MyPanel3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel3.BlendFactor = 1.0!
        Me.MyPanel3.BlendPosition = 0.5!
        Me.MyPanel3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel3.Curvature = 8
        Me.MyPanel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel3.Location = New System.Drawing.Point(24, 135)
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
        Me.MyPanel4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel4.BlendFactor = 1.0!
        Me.MyPanel4.BlendPosition = 0.5!
        Me.MyPanel4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel4.Curvature = 8
        Me.MyPanel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel4.Location = New System.Drawing.Point(24, 115)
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
        Me.MyPanel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel2.BlendFactor = 1.0!
        Me.MyPanel2.BlendPosition = 0.5!
        Me.MyPanel2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel2.Curvature = 8
        Me.MyPanel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel2.Location = New System.Drawing.Point(24, 51)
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
        Me.MyPanel18.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel18.BlendFactor = 1.0!
        Me.MyPanel18.BlendPosition = 0.5!
        Me.MyPanel18.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel18.Curvature = 8
        Me.MyPanel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel18.Location = New System.Drawing.Point(24, 31)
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
        Me.MyPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel1.BlendFactor = 1.0!
        Me.MyPanel1.BlendPosition = 0.5!
        Me.MyPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel1.Controls.Add(Me.lblBoardTemp)
        Me.MyPanel1.Controls.Add(Me.StateLabel1)
        Me.MyPanel1.Controls.Add(Me.Label3)
        Me.MyPanel1.Controls.Add(Me.lblHW)
        Me.MyPanel1.Controls.Add(Me.Label5)
        Me.MyPanel1.Controls.Add(Me.lblFpgaV6)
        Me.MyPanel1.Controls.Add(Me.Label4)
        Me.MyPanel1.Controls.Add(Me.lblRamDisk)
        Me.MyPanel1.Controls.Add(Me.lblDSP)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Controls.Add(Me.Label6)
        Me.MyPanel1.Controls.Add(Me.lblFpgaS6)
        Me.MyPanel1.Controls.Add(Me.Label2)
        Me.MyPanel1.Curvature = 3
        Me.MyPanel1.Location = New System.Drawing.Point(15, 3)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(871, 21)
        Me.MyPanel1.TabIndex = 162
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel1.TextMarginHorizontal = 0
        Me.MyPanel1.TextMarginVertical = 0
        '
        'lblBoardTemp
        '
        Me.lblBoardTemp.AutoSize = True
        Me.lblBoardTemp.BackColor = System.Drawing.SystemColors.Control
        Me.lblBoardTemp.Image = My.Resources.Resources.temp_meter_13
        Me.lblBoardTemp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBoardTemp.Location = New System.Drawing.Point(3, 4)
        Me.lblBoardTemp.Name = "lblBoardTemp"
        Me.lblBoardTemp.Size = New System.Drawing.Size(57, 13)
        Me.lblBoardTemp.TabIndex = 170
        Me.lblBoardTemp.Text = "     55,4 °C"
        Me.lblBoardTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StateLabel1
        '
        Me.StateLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel1.BlendFactor = 1.0!
        Me.StateLabel1.BlendPosition = 0.5!
        Me.StateLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel1.Location = New System.Drawing.Point(119, 4)
        Me.StateLabel1.Name = "StateLabel1"
        Me.StateLabel1.PreventMouseWheelScroll = False
        Me.StateLabel1.ShowAsNormalLabel = False
        Me.StateLabel1.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel1.TabIndex = 165
        Me.StateLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel1.TextMarginHorizontal = 0
        Me.StateLabel1.TextMarginVertical = 0
        Me.StateLabel1.VarName = "Up Time"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(78, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 164
        Me.Label3.Text = "Uptime"
        '
        'lblHW
        '
        Me.lblHW.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHW.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblHW.BlendFactor = 1.0!
        Me.lblHW.BlendPosition = 0.5!
        Me.lblHW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHW.Location = New System.Drawing.Point(826, 4)
        Me.lblHW.Name = "lblHW"
        Me.lblHW.PreventMouseWheelScroll = False
        Me.lblHW.ShowAsNormalLabel = False
        Me.lblHW.Size = New System.Drawing.Size(38, 14)
        Me.lblHW.TabIndex = 163
        Me.lblHW.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHW.TextMarginHorizontal = 0
        Me.lblHW.TextMarginVertical = 0
        Me.lblHW.VarName = "HW"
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
        Me.lblFpgaV6.BlendFactor = 1.0!
        Me.lblFpgaV6.BlendPosition = 0.5!
        Me.lblFpgaV6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFpgaV6.Location = New System.Drawing.Point(649, 4)
        Me.lblFpgaV6.Name = "lblFpgaV6"
        Me.lblFpgaV6.PreventMouseWheelScroll = False
        Me.lblFpgaV6.ShowAsNormalLabel = False
        Me.lblFpgaV6.Size = New System.Drawing.Size(42, 14)
        Me.lblFpgaV6.TabIndex = 161
        Me.lblFpgaV6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFpgaV6.TextMarginHorizontal = 0
        Me.lblFpgaV6.TextMarginVertical = 0
        Me.lblFpgaV6.VarName = ""
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(597, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 160
        Me.Label4.Text = "FPGA V6"
        '
        'lblRamDisk
        '
        Me.lblRamDisk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRamDisk.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblRamDisk.BlendFactor = 1.0!
        Me.lblRamDisk.BlendPosition = 0.5!
        Me.lblRamDisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRamDisk.Location = New System.Drawing.Point(750, 4)
        Me.lblRamDisk.Name = "lblRamDisk"
        Me.lblRamDisk.PreventMouseWheelScroll = False
        Me.lblRamDisk.ShowAsNormalLabel = False
        Me.lblRamDisk.Size = New System.Drawing.Size(42, 14)
        Me.lblRamDisk.TabIndex = 157
        Me.lblRamDisk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblRamDisk.TextMarginHorizontal = 0
        Me.lblRamDisk.TextMarginVertical = 0
        Me.lblRamDisk.VarName = ""
        '
        'lblDSP
        '
        Me.lblDSP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDSP.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblDSP.BlendFactor = 1.0!
        Me.lblDSP.BlendPosition = 0.5!
        Me.lblDSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSP.Location = New System.Drawing.Point(445, 4)
        Me.lblDSP.Name = "lblDSP"
        Me.lblDSP.PreventMouseWheelScroll = False
        Me.lblDSP.ShowAsNormalLabel = False
        Me.lblDSP.Size = New System.Drawing.Size(42, 14)
        Me.lblDSP.TabIndex = 160
        Me.lblDSP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDSP.TextMarginHorizontal = 0
        Me.lblDSP.TextMarginVertical = 0
        Me.lblDSP.VarName = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(415, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "DSP"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(699, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 156
        Me.Label6.Text = "RamDisk"
        '
        'lblFpgaS6
        '
        Me.lblFpgaS6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFpgaS6.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblFpgaS6.BlendFactor = 1.0!
        Me.lblFpgaS6.BlendPosition = 0.5!
        Me.lblFpgaS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFpgaS6.Location = New System.Drawing.Point(547, 4)
        Me.lblFpgaS6.Name = "lblFpgaS6"
        Me.lblFpgaS6.PreventMouseWheelScroll = False
        Me.lblFpgaS6.ShowAsNormalLabel = False
        Me.lblFpgaS6.Size = New System.Drawing.Size(42, 14)
        Me.lblFpgaS6.TabIndex = 159
        Me.lblFpgaS6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFpgaS6.TextMarginHorizontal = 0
        Me.lblFpgaS6.TextMarginVertical = 0
        Me.lblFpgaS6.VarName = ""
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(495, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "FPGA S6"
        '
        'pnlEncoder
        '
        Me.pnlEncoder.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlEncoder.BackColor = System.Drawing.Color.SandyBrown
        Me.pnlEncoder.BlendFactor = 1.0!
        Me.pnlEncoder.BlendPosition = 0.5!
        Me.pnlEncoder.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlEncoder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEncoder.BorderWidth = 2.0!
        Me.pnlEncoder.Controls.Add(Me.sbnMuteEnc1)
        Me.pnlEncoder.Controls.Add(Me.vbrAudio1LevR)
        Me.pnlEncoder.Controls.Add(Me.vbrAudio1LevL)
        Me.pnlEncoder.Controls.Add(Me.MyPanel5)
        Me.pnlEncoder.Controls.Add(Me.pnlSFN)
        Me.pnlEncoder.Controls.Add(Me.MyPanel6)
        Me.pnlEncoder.Controls.Add(Me.ShapeControl3)
        Me.pnlEncoder.Controls.Add(Me.ShapeControl4)
        Me.pnlEncoder.Controls.Add(Me.lblLeftLevel1)
        Me.pnlEncoder.Controls.Add(Me.lblRightLevel1)
        Me.pnlEncoder.Controls.Add(Me.ShapeControl11)
        Me.pnlEncoder.Curvature = 4
        Me.pnlEncoder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlEncoder.Location = New System.Drawing.Point(255, 81)
        Me.pnlEncoder.Name = "pnlEncoder"
        Me.pnlEncoder.PreventMouseWheelScroll = False
        Me.pnlEncoder.Size = New System.Drawing.Size(297, 255)
        Me.pnlEncoder.TabIndex = 398
        Me.pnlEncoder.Text = "ENCODER 1"
        Me.pnlEncoder.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlEncoder.TextMarginHorizontal = 0
        Me.pnlEncoder.TextMarginVertical = 6
        '
        'sbnMuteEnc1
        '
        Me.sbnMuteEnc1.BackColor = System.Drawing.Color.SandyBrown
        Me.sbnMuteEnc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbnMuteEnc1.Image = My.Resources.Resources.speaker_on
        Me.sbnMuteEnc1.ImageSize = New System.Drawing.Size(14, 11)
        Me.sbnMuteEnc1.Location = New System.Drawing.Point(10, 168)
        Me.sbnMuteEnc1.Name = "sbnMuteEnc1"
        Me.sbnMuteEnc1.Size = New System.Drawing.Size(20, 17)
        Me.sbnMuteEnc1.TabIndex = 801
        Me.sbnMuteEnc1.Tag = "On"
        Me.sbnMuteEnc1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbnMuteEnc1.TextMarginHorizontal = 0
        Me.sbnMuteEnc1.TextMarginVertical = 0
        '
        'vbrAudio1LevR
        '
        Me.vbrAudio1LevR.BackColor = System.Drawing.Color.Transparent
        Me.vbrAudio1LevR.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.vbrAudio1LevR.DecimalPlaces = 1
        Me.vbrAudio1LevR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vbrAudio1LevR.Location = New System.Drawing.Point(43, 203)
        Me.vbrAudio1LevR.MaxValue = 20.0R
        Me.vbrAudio1LevR.MinValue = -90.0R
        Me.vbrAudio1LevR.Name = "vbrAudio1LevR"
        Me.vbrAudio1LevR.Orientation = MyControls.ValueBar.ValueBarOrientation.Horizontal
        Me.vbrAudio1LevR.Segment2StartThreshold = 20.0R
        Me.vbrAudio1LevR.Segment3StartThreshold = 20.0R
        Me.vbrAudio1LevR.SegmentCount = MyControls.ValueBar.NeroBarSegments.One
        Me.vbrAudio1LevR.ShowValue = True
        Me.vbrAudio1LevR.Size = New System.Drawing.Size(79, 15)
        Me.vbrAudio1LevR.TabIndex = 800
        Me.vbrAudio1LevR.Unit = ""
        Me.vbrAudio1LevR.Value = -90.0R
        '
        'vbrAudio1LevL
        '
        Me.vbrAudio1LevL.BackColor = System.Drawing.Color.Transparent
        Me.vbrAudio1LevL.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.vbrAudio1LevL.DecimalPlaces = 1
        Me.vbrAudio1LevL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vbrAudio1LevL.Location = New System.Drawing.Point(43, 170)
        Me.vbrAudio1LevL.MaxValue = 20.0R
        Me.vbrAudio1LevL.MinValue = -90.0R
        Me.vbrAudio1LevL.Name = "vbrAudio1LevL"
        Me.vbrAudio1LevL.Orientation = MyControls.ValueBar.ValueBarOrientation.Horizontal
        Me.vbrAudio1LevL.Segment2StartThreshold = 20.0R
        Me.vbrAudio1LevL.Segment3StartThreshold = 20.0R
        Me.vbrAudio1LevL.SegmentCount = MyControls.ValueBar.NeroBarSegments.One
        Me.vbrAudio1LevL.ShowValue = True
        Me.vbrAudio1LevL.Size = New System.Drawing.Size(79, 15)
        Me.vbrAudio1LevL.TabIndex = 799
        Me.vbrAudio1LevL.Unit = ""
        Me.vbrAudio1LevL.Value = -90.0R
        '
        'MyPanel5
        '
        Me.MyPanel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel5.BackColor = System.Drawing.Color.NavajoWhite
        Me.MyPanel5.BlendFactor = 1.0!
        Me.MyPanel5.BlendPosition = 0.5!
        Me.MyPanel5.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel5.BorderWidth = 2.0!
        Me.MyPanel5.Controls.Add(Me.pnlSdi1)
        Me.MyPanel5.Controls.Add(Me.slblAudioState)
        Me.MyPanel5.Controls.Add(Me.sbnAudioEncoder1)
        Me.MyPanel5.Controls.Add(Me.slblAudioBR)
        Me.MyPanel5.Controls.Add(Me.Label11)
        Me.MyPanel5.Controls.Add(Me.slblAudioPid)
        Me.MyPanel5.Controls.Add(Me.Label12)
        Me.MyPanel5.Curvature = 4
        Me.MyPanel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel5.Location = New System.Drawing.Point(141, 126)
        Me.MyPanel5.Name = "MyPanel5"
        Me.MyPanel5.PreventMouseWheelScroll = False
        Me.MyPanel5.Size = New System.Drawing.Size(148, 122)
        Me.MyPanel5.TabIndex = 402
        Me.MyPanel5.Text = "Audio Encoder"
        Me.MyPanel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel5.TextMarginHorizontal = 0
        Me.MyPanel5.TextMarginVertical = 7
        '
        'pnlSdi1
        '
        Me.pnlSdi1.Controls.Add(Me.lblAudioEncoderSDI1)
        Me.pnlSdi1.Controls.Add(Me.spcSdiDivider1)
        Me.pnlSdi1.Controls.Add(Me.lblGroup1)
        Me.pnlSdi1.Controls.Add(Me.slblAudio1Grp)
        Me.pnlSdi1.Controls.Add(Me.slblAudioR)
        Me.pnlSdi1.Controls.Add(Me.slblAudioL)
        Me.pnlSdi1.Controls.Add(Me.Label10)
        Me.pnlSdi1.Controls.Add(Me.Label9)
        Me.pnlSdi1.Location = New System.Drawing.Point(4, 79)
        Me.pnlSdi1.Name = "pnlSdi1"
        Me.pnlSdi1.Size = New System.Drawing.Size(140, 37)
        Me.pnlSdi1.TabIndex = 483
        '
        'lblAudioEncoderSDI1
        '
        Me.lblAudioEncoderSDI1.AutoSize = True
        Me.lblAudioEncoderSDI1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAudioEncoderSDI1.Location = New System.Drawing.Point(0, 0)
        Me.lblAudioEncoderSDI1.Name = "lblAudioEncoderSDI1"
        Me.lblAudioEncoderSDI1.Size = New System.Drawing.Size(25, 13)
        Me.lblAudioEncoderSDI1.TabIndex = 410
        Me.lblAudioEncoderSDI1.Text = "SDI"
        '
        'spcSdiDivider1
        '
        Me.spcSdiDivider1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.spcSdiDivider1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.spcSdiDivider1.BorderWidth = 3
        Me.spcSdiDivider1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.spcSdiDivider1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.spcSdiDivider1.Location = New System.Drawing.Point(27, 6)
        Me.spcSdiDivider1.Name = "spcSdiDivider1"
        Me.spcSdiDivider1.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.spcSdiDivider1.Size = New System.Drawing.Size(107, 1)
        Me.spcSdiDivider1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.spcSdiDivider1.TabIndex = 482
        Me.spcSdiDivider1.UseGradient = False
        '
        'lblGroup1
        '
        Me.lblGroup1.AutoSize = True
        Me.lblGroup1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroup1.Location = New System.Drawing.Point(29, 8)
        Me.lblGroup1.Name = "lblGroup1"
        Me.lblGroup1.Size = New System.Drawing.Size(36, 13)
        Me.lblGroup1.TabIndex = 307
        Me.lblGroup1.Text = "Group"
        '
        'slblAudio1Grp
        '
        Me.slblAudio1Grp.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblAudio1Grp.BlendFactor = 1.0!
        Me.slblAudio1Grp.BlendPosition = 0.5!
        Me.slblAudio1Grp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblAudio1Grp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblAudio1Grp.Location = New System.Drawing.Point(32, 22)
        Me.slblAudio1Grp.Name = "slblAudio1Grp"
        Me.slblAudio1Grp.PreventMouseWheelScroll = False
        Me.slblAudio1Grp.ShowAsNormalLabel = False
        Me.slblAudio1Grp.Size = New System.Drawing.Size(30, 14)
        Me.slblAudio1Grp.TabIndex = 310
        Me.slblAudio1Grp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblAudio1Grp.TextMarginHorizontal = 0
        Me.slblAudio1Grp.TextMarginVertical = 0
        Me.slblAudio1Grp.VarName = "Audio 1 Grp"
        '
        'slblAudioR
        '
        Me.slblAudioR.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblAudioR.BlendFactor = 1.0!
        Me.slblAudioR.BlendPosition = 0.5!
        Me.slblAudioR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblAudioR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblAudioR.Location = New System.Drawing.Point(104, 22)
        Me.slblAudioR.Name = "slblAudioR"
        Me.slblAudioR.PreventMouseWheelScroll = False
        Me.slblAudioR.ShowAsNormalLabel = False
        Me.slblAudioR.Size = New System.Drawing.Size(30, 14)
        Me.slblAudioR.TabIndex = 320
        Me.slblAudioR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblAudioR.TextMarginHorizontal = 0
        Me.slblAudioR.TextMarginVertical = 0
        Me.slblAudioR.VarName = "Audio 1 R"
        '
        'slblAudioL
        '
        Me.slblAudioL.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblAudioL.BlendFactor = 1.0!
        Me.slblAudioL.BlendPosition = 0.5!
        Me.slblAudioL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblAudioL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblAudioL.Location = New System.Drawing.Point(68, 22)
        Me.slblAudioL.Name = "slblAudioL"
        Me.slblAudioL.PreventMouseWheelScroll = False
        Me.slblAudioL.ShowAsNormalLabel = False
        Me.slblAudioL.Size = New System.Drawing.Size(30, 14)
        Me.slblAudioL.TabIndex = 318
        Me.slblAudioL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblAudioL.TextMarginHorizontal = 0
        Me.slblAudioL.TextMarginVertical = 0
        Me.slblAudioL.VarName = "Audio 1 L"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(66, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 13)
        Me.Label10.TabIndex = 317
        Me.Label10.Text = "Left"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(101, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 319
        Me.Label9.Text = "Right"
        '
        'slblAudioState
        '
        Me.slblAudioState.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblAudioState.BlendFactor = 1.0!
        Me.slblAudioState.BlendPosition = 0.5!
        Me.slblAudioState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblAudioState.Location = New System.Drawing.Point(59, 24)
        Me.slblAudioState.Name = "slblAudioState"
        Me.slblAudioState.PreventMouseWheelScroll = False
        Me.slblAudioState.ShowAsNormalLabel = False
        Me.slblAudioState.Size = New System.Drawing.Size(79, 14)
        Me.slblAudioState.TabIndex = 409
        Me.slblAudioState.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblAudioState.TextMarginHorizontal = 0
        Me.slblAudioState.TextMarginVertical = 0
        Me.slblAudioState.VarName = "Audio 1 State"
        '
        'sbnAudioEncoder1
        '
        Me.sbnAudioEncoder1.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbnAudioEncoder1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbnAudioEncoder1.Image = CType(resources.GetObject("sbnAudioEncoder1.Image"), System.Drawing.Image)
        Me.sbnAudioEncoder1.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbnAudioEncoder1.Location = New System.Drawing.Point(5, 5)
        Me.sbnAudioEncoder1.Name = "sbnAudioEncoder1"
        Me.sbnAudioEncoder1.Size = New System.Drawing.Size(18, 15)
        Me.sbnAudioEncoder1.TabIndex = 316
        Me.sbnAudioEncoder1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbnAudioEncoder1.TextMarginHorizontal = 0
        Me.sbnAudioEncoder1.TextMarginVertical = 0
        '
        'slblAudioBR
        '
        Me.slblAudioBR.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblAudioBR.BlendFactor = 1.0!
        Me.slblAudioBR.BlendPosition = 0.5!
        Me.slblAudioBR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblAudioBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblAudioBR.Location = New System.Drawing.Point(59, 45)
        Me.slblAudioBR.Name = "slblAudioBR"
        Me.slblAudioBR.PreventMouseWheelScroll = False
        Me.slblAudioBR.ShowAsNormalLabel = False
        Me.slblAudioBR.Size = New System.Drawing.Size(79, 14)
        Me.slblAudioBR.TabIndex = 314
        Me.slblAudioBR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblAudioBR.TextMarginHorizontal = 0
        Me.slblAudioBR.TextMarginVertical = 0
        Me.slblAudioBR.VarName = "Audio 1 ES BR"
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
        Me.slblAudioPid.BlendFactor = 1.0!
        Me.slblAudioPid.BlendPosition = 0.5!
        Me.slblAudioPid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblAudioPid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblAudioPid.Location = New System.Drawing.Point(59, 62)
        Me.slblAudioPid.Name = "slblAudioPid"
        Me.slblAudioPid.PreventMouseWheelScroll = False
        Me.slblAudioPid.ShowAsNormalLabel = False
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
        'pnlSFN
        '
        Me.pnlSFN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSFN.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlSFN.BlendFactor = 1.0!
        Me.pnlSFN.BlendPosition = 0.5!
        Me.pnlSFN.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlSFN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSFN.BorderWidth = 2.0!
        Me.pnlSFN.Controls.Add(Me.sbnVideoEncoder1)
        Me.pnlSFN.Controls.Add(Me.slblVideoBR)
        Me.pnlSFN.Controls.Add(Me.lblT2MIMode)
        Me.pnlSFN.Controls.Add(Me.slblVideoPid)
        Me.pnlSFN.Controls.Add(Me.Label18)
        Me.pnlSFN.Controls.Add(Me.slblVideoState)
        Me.pnlSFN.Controls.Add(Me.lblPcrPid)
        Me.pnlSFN.Controls.Add(Me.Label15)
        Me.pnlSFN.Curvature = 4
        Me.pnlSFN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSFN.Location = New System.Drawing.Point(141, 22)
        Me.pnlSFN.Name = "pnlSFN"
        Me.pnlSFN.PreventMouseWheelScroll = False
        Me.pnlSFN.Size = New System.Drawing.Size(148, 101)
        Me.pnlSFN.TabIndex = 307
        Me.pnlSFN.Text = "Video Encoder"
        Me.pnlSFN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlSFN.TextMarginHorizontal = 0
        Me.pnlSFN.TextMarginVertical = 7
        '
        'sbnVideoEncoder1
        '
        Me.sbnVideoEncoder1.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbnVideoEncoder1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbnVideoEncoder1.Image = CType(resources.GetObject("sbnVideoEncoder1.Image"), System.Drawing.Image)
        Me.sbnVideoEncoder1.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbnVideoEncoder1.Location = New System.Drawing.Point(5, 5)
        Me.sbnVideoEncoder1.Name = "sbnVideoEncoder1"
        Me.sbnVideoEncoder1.Size = New System.Drawing.Size(18, 15)
        Me.sbnVideoEncoder1.TabIndex = 316
        Me.sbnVideoEncoder1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbnVideoEncoder1.TextMarginHorizontal = 0
        Me.sbnVideoEncoder1.TextMarginVertical = 0
        '
        'slblVideoBR
        '
        Me.slblVideoBR.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblVideoBR.BlendFactor = 1.0!
        Me.slblVideoBR.BlendPosition = 0.5!
        Me.slblVideoBR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblVideoBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblVideoBR.Location = New System.Drawing.Point(59, 45)
        Me.slblVideoBR.Name = "slblVideoBR"
        Me.slblVideoBR.PreventMouseWheelScroll = False
        Me.slblVideoBR.ShowAsNormalLabel = False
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
        Me.slblVideoPid.BlendFactor = 1.0!
        Me.slblVideoPid.BlendPosition = 0.5!
        Me.slblVideoPid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblVideoPid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblVideoPid.Location = New System.Drawing.Point(59, 62)
        Me.slblVideoPid.Name = "slblVideoPid"
        Me.slblVideoPid.PreventMouseWheelScroll = False
        Me.slblVideoPid.ShowAsNormalLabel = False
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
        Me.slblVideoState.BlendFactor = 1.0!
        Me.slblVideoState.BlendPosition = 0.5!
        Me.slblVideoState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblVideoState.Location = New System.Drawing.Point(59, 25)
        Me.slblVideoState.Name = "slblVideoState"
        Me.slblVideoState.PreventMouseWheelScroll = False
        Me.slblVideoState.ShowAsNormalLabel = False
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
        Me.lblPcrPid.BlendFactor = 1.0!
        Me.lblPcrPid.BlendPosition = 0.5!
        Me.lblPcrPid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPcrPid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPcrPid.Location = New System.Drawing.Point(59, 79)
        Me.lblPcrPid.Name = "lblPcrPid"
        Me.lblPcrPid.PreventMouseWheelScroll = False
        Me.lblPcrPid.ShowAsNormalLabel = False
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
        'MyPanel6
        '
        Me.MyPanel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel6.BackColor = System.Drawing.Color.NavajoWhite
        Me.MyPanel6.BlendFactor = 1.0!
        Me.MyPanel6.BlendPosition = 0.5!
        Me.MyPanel6.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel6.BorderWidth = 2.0!
        Me.MyPanel6.Controls.Add(Me.sbnScaler1)
        Me.MyPanel6.Controls.Add(Me.slblScalerState)
        Me.MyPanel6.Curvature = 4
        Me.MyPanel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel6.Location = New System.Drawing.Point(20, 31)
        Me.MyPanel6.Name = "MyPanel6"
        Me.MyPanel6.PreventMouseWheelScroll = False
        Me.MyPanel6.Size = New System.Drawing.Size(102, 82)
        Me.MyPanel6.TabIndex = 308
        Me.MyPanel6.Text = "Scaler"
        Me.MyPanel6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel6.TextMarginHorizontal = 1
        Me.MyPanel6.TextMarginVertical = 7
        '
        'sbnScaler1
        '
        Me.sbnScaler1.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbnScaler1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbnScaler1.Image = CType(resources.GetObject("sbnScaler1.Image"), System.Drawing.Image)
        Me.sbnScaler1.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbnScaler1.Location = New System.Drawing.Point(5, 5)
        Me.sbnScaler1.Name = "sbnScaler1"
        Me.sbnScaler1.Size = New System.Drawing.Size(18, 15)
        Me.sbnScaler1.TabIndex = 316
        Me.sbnScaler1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbnScaler1.TextMarginHorizontal = 0
        Me.sbnScaler1.TextMarginVertical = 0
        '
        'slblScalerState
        '
        Me.slblScalerState.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slblScalerState.BlendFactor = 1.0!
        Me.slblScalerState.BlendPosition = 0.5!
        Me.slblScalerState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slblScalerState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slblScalerState.Location = New System.Drawing.Point(12, 34)
        Me.slblScalerState.Name = "slblScalerState"
        Me.slblScalerState.PreventMouseWheelScroll = False
        Me.slblScalerState.ShowAsNormalLabel = False
        Me.slblScalerState.Size = New System.Drawing.Size(79, 14)
        Me.slblScalerState.TabIndex = 314
        Me.slblScalerState.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slblScalerState.TextMarginHorizontal = 0
        Me.slblScalerState.TextMarginVertical = 0
        Me.slblScalerState.VarName = "Scaler 1 State"
        '
        'ShapeControl3
        '
        Me.ShapeControl3.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl3.BorderWidth = 3
        Me.ShapeControl3.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl3.Location = New System.Drawing.Point(122, 72)
        Me.ShapeControl3.Name = "ShapeControl3"
        Me.ShapeControl3.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.ShapeControl3.Size = New System.Drawing.Size(10, 1)
        Me.ShapeControl3.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl3.TabIndex = 598
        Me.ShapeControl3.UseGradient = False
        '
        'ShapeControl4
        '
        Me.ShapeControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ShapeControl4.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl4.BorderWidth = 4
        Me.ShapeControl4.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl4.Location = New System.Drawing.Point(132, 68)
        Me.ShapeControl4.Name = "ShapeControl4"
        Me.ShapeControl4.Shape = MyControls.ShapeControl.ShapeType.LeftArrow
        Me.ShapeControl4.Size = New System.Drawing.Size(9, 8)
        Me.ShapeControl4.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl4.TabIndex = 599
        Me.ShapeControl4.UseGradient = False
        '
        'lblLeftLevel1
        '
        Me.lblLeftLevel1.AutoSize = True
        Me.lblLeftLevel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftLevel1.Location = New System.Drawing.Point(40, 157)
        Me.lblLeftLevel1.Name = "lblLeftLevel1"
        Me.lblLeftLevel1.Size = New System.Drawing.Size(54, 13)
        Me.lblLeftLevel1.TabIndex = 405
        Me.lblLeftLevel1.Text = "Left Level"
        '
        'lblRightLevel1
        '
        Me.lblRightLevel1.AutoSize = True
        Me.lblRightLevel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
