Partial Public Class SfpPanel
    Inherits GraphicPanel

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SfpPanel))
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 148
        Me.Label11.Text = "In"
        '
        'StateLabel8
        '
        Me.StateLabel8.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.StateLabel8.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.StateLabel8.BlendFactor = 1.0!
        Me.StateLabel8.BlendPosition = 0.5!
        Me.StateLabel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel8.BorderWidth = 1.0!
        Me.StateLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel8.Location = New System.Drawing.Point(91, 26)
        Me.StateLabel8.Name = "StateLabel8"
        Me.StateLabel8.PreventMouseWheelScroll = False
        Me.StateLabel8.ShowAsNormalLabel = False
        Me.StateLabel8.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel8.TabIndex = 304
        Me.StateLabel8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel8.TextMarginHorizontal = 0
        Me.StateLabel8.TextMarginVertical = 0
        Me.StateLabel8.VarName = "DMA State"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(162, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Out"
        '
        'pnlEthStatistics
        '
        Me.pnlEthStatistics.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlEthStatistics.BlendFactor = 1.0!
        Me.pnlEthStatistics.BlendPosition = 0.5!
        Me.pnlEthStatistics.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlEthStatistics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEthStatistics.BorderWidth = 1.5!
        Me.pnlEthStatistics.Controls.Add(Me.MyPanel3)
        Me.pnlEthStatistics.Curvature = 6
        Me.pnlEthStatistics.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlEthStatistics.Location = New System.Drawing.Point(76, 466)
        Me.pnlEthStatistics.Name = "pnlEthStatistics"
        Me.pnlEthStatistics.PreventMouseWheelScroll = False
        Me.pnlEthStatistics.Size = New System.Drawing.Size(182, 88)
        Me.pnlEthStatistics.TabIndex = 416
        Me.pnlEthStatistics.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlEthStatistics.TextMarginHorizontal = 0
        Me.pnlEthStatistics.TextMarginVertical = 0
        '
        'MyPanel3
        '
        Me.MyPanel3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.MyPanel3.BlendFactor = 1.0!
        Me.MyPanel3.BlendPosition = 0.5!
        Me.MyPanel3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel3.BorderWidth = 1.5!
        Me.MyPanel3.Controls.Add(Me.sbtEth)
        Me.MyPanel3.Curvature = 6
        Me.MyPanel3.CurveMode = MyControls.CornerCurveMode.TopLeft_TopRight
        Me.MyPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel3.ForeColor = System.Drawing.Color.Khaki
        Me.MyPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.PreventMouseWheelScroll = False
        Me.MyPanel3.Size = New System.Drawing.Size(182, 19)
        Me.MyPanel3.TabIndex = 153
        Me.MyPanel3.Text = "ETH Statistics"
        Me.MyPanel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel3.TextMarginHorizontal = 0
        Me.MyPanel3.TextMarginVertical = 1
        '
        'sbtEth
        '
        Me.sbtEth.BackColor = System.Drawing.Color.CornflowerBlue
        Me.sbtEth.Image = My.Resources.Properties
        Me.sbtEth.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtEth.Location = New System.Drawing.Point(4, 3)
        Me.sbtEth.Name = "sbtEth"
        Me.sbtEth.Size = New System.Drawing.Size(17, 13)
        Me.sbtEth.TabIndex = 462
        Me.sbtEth.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtEth.TextMarginHorizontal = 0
        Me.sbtEth.TextMarginVertical = 0
        '
        'sbtMPA
        '
        Me.sbtMPA.BackColor = System.Drawing.Color.FromArgb(135, 236, 255)
        Me.sbtMPA.Image = CType(resources.GetObject("sbtMPA.Image"), System.Drawing.Image)
        Me.sbtMPA.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtMPA.Location = New System.Drawing.Point(558, 299)
        Me.sbtMPA.Name = "sbtMPA"
        Me.sbtMPA.Size = New System.Drawing.Size(18, 15)
        Me.sbtMPA.TabIndex = 307
        Me.sbtMPA.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtMPA.TextMarginHorizontal = 0
        Me.sbtMPA.TextMarginVertical = 0
        '
        'sbtAsiSwitch
        '
        Me.sbtAsiSwitch.BackColor = System.Drawing.Color.FromArgb(135, 236, 255)
        Me.sbtAsiSwitch.Image = CType(resources.GetObject("sbtAsiSwitch.Image"), System.Drawing.Image)
        Me.sbtAsiSwitch.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtAsiSwitch.Location = New System.Drawing.Point(558, 200)
        Me.sbtAsiSwitch.Name = "sbtAsiSwitch"
        Me.sbtAsiSwitch.Size = New System.Drawing.Size(18, 15)
        Me.sbtAsiSwitch.TabIndex = 307
        Me.sbtAsiSwitch.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtAsiSwitch.TextMarginHorizontal = 0
        Me.sbtAsiSwitch.TextMarginVertical = 0
        '
        'pnlTxGbE1
        '
        Me.pnlTxGbE1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlTxGbE1.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlTxGbE1.BlendFactor = 1.0!
        Me.pnlTxGbE1.BlendPosition = 0.5!
        Me.pnlTxGbE1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTxGbE1.BorderWidth = 1.0!
        Me.pnlTxGbE1.Curvature = 3
        Me.pnlTxGbE1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTxGbE1.ForeColor = System.Drawing.Color.Khaki
        Me.pnlTxGbE1.Location = New System.Drawing.Point(574, 46)
        Me.pnlTxGbE1.Name = "pnlTxGbE1"
        Me.pnlTxGbE1.PreventMouseWheelScroll = False
        Me.pnlTxGbE1.Size = New System.Drawing.Size(26, 13)
        Me.pnlTxGbE1.TabIndex = 415
        Me.pnlTxGbE1.Text = "GbE"
        Me.pnlTxGbE1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlTxGbE1.TextMarginHorizontal = 1
        Me.pnlTxGbE1.TextMarginVertical = -1
        Me.pnlTxGbE1.Visible = False
        '
        'pnlRxGbE1
        '
        Me.pnlRxGbE1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlRxGbE1.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlRxGbE1.BlendFactor = 1.0!
        Me.pnlRxGbE1.BlendPosition = 0.5!
        Me.pnlRxGbE1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRxGbE1.BorderWidth = 1.0!
        Me.pnlRxGbE1.Curvature = 3
        Me.pnlRxGbE1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRxGbE1.ForeColor = System.Drawing.Color.Khaki
        Me.pnlRxGbE1.Location = New System.Drawing.Point(110, 46)
        Me.pnlRxGbE1.Name = "pnlRxGbE1"
        Me.pnlRxGbE1.PreventMouseWheelScroll = False
        Me.pnlRxGbE1.Size = New System.Drawing.Size(26, 13)
        Me.pnlRxGbE1.TabIndex = 414
        Me.pnlRxGbE1.Text = "GbE"
        Me.pnlRxGbE1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlRxGbE1.TextMarginHorizontal = 1
        Me.pnlRxGbE1.TextMarginVertical = -1
        Me.pnlRxGbE1.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(315, 354)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 399
        Me.Label8.Text = "MPA"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(309, 188)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 397
        Me.Label4.Text = "Int Tx 2"
        '
        '_ShapeControl42
        '
        Me._ShapeControl42.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl42.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl42.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl42.BorderWidth = 3
        Me._ShapeControl42.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl42.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl42.Location = New System.Drawing.Point(70, 236)
        Me._ShapeControl42.Name = "_ShapeControl42"
        Me._ShapeControl42.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl42.Size = New System.Drawing.Size(20, 1)
        Me._ShapeControl42.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl42.TabIndex = 396
        Me._ShapeControl42.UseGradient = False
        '
        '_ShapeControl41
        '
        Me._ShapeControl41.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl41.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl41.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl41.BorderWidth = 4
        Me._ShapeControl41.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl41.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl41.Location = New System.Drawing.Point(90, 232)
        Me._ShapeControl41.Name = "_ShapeControl41"
        Me._ShapeControl41.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl41.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl41.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl41.TabIndex = 395
        Me._ShapeControl41.UseGradient = False
        '
        'MyPanel18
        '
        Me.MyPanel18.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel18.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
        Me.MyPanel18.BlendFactor = 1.0!
        Me.MyPanel18.BlendPosition = 0.5!
        Me.MyPanel18.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel18.BorderWidth = 1.0!
        Me.MyPanel18.Curvature = 8
        Me.MyPanel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel18.Location = New System.Drawing.Point(18, 228)
        Me.MyPanel18.Name = "MyPanel18"
        Me.MyPanel18.PreventMouseWheelScroll = False
        Me.MyPanel18.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel18.TabIndex = 393
        Me.MyPanel18.Text = "GPS IN"
        Me.MyPanel18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel18.TextMarginHorizontal = -2
        Me.MyPanel18.TextMarginVertical = 0
        '
        'pnlGPS
        '
        Me.pnlGPS.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlGPS.BackColor = System.Drawing.Color.BurlyWood
        Me.pnlGPS.BlendFactor = 1.0!
        Me.pnlGPS.BlendPosition = 0.5!
        Me.pnlGPS.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlGPS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGPS.BorderWidth = 1.5!
        Me.pnlGPS.Controls.Add(Me.sbtGPS)
        Me.pnlGPS.Controls.Add(Me.StateLabel24)
        Me.pnlGPS.Controls.Add(Me.Label33)
        Me.pnlGPS.Controls.Add(Me.StateLabel25)
        Me.pnlGPS.Controls.Add(Me.Label34)
        Me.pnlGPS.Controls.Add(Me.StateLabel26)
        Me.pnlGPS.Controls.Add(Me.Label35)
        Me.pnlGPS.Curvature = 4
        Me.pnlGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlGPS.Location = New System.Drawing.Point(99, 198)
        Me.pnlGPS.Name = "pnlGPS"
        Me.pnlGPS.PreventMouseWheelScroll = False
        Me.pnlGPS.Size = New System.Drawing.Size(148, 76)
        Me.pnlGPS.TabIndex = 394
        Me.pnlGPS.Text = "GPS"
        Me.pnlGPS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlGPS.TextMarginHorizontal = 0
        Me.pnlGPS.TextMarginVertical = 6
        '
        'sbtGPS
        '
        Me.sbtGPS.BackColor = System.Drawing.Color.BurlyWood
        Me.sbtGPS.Image = CType(resources.GetObject("sbtGPS.Image"), System.Drawing.Image)
        Me.sbtGPS.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtGPS.Location = New System.Drawing.Point(5, 5)
        Me.sbtGPS.Name = "sbtGPS"
        Me.sbtGPS.Size = New System.Drawing.Size(18, 15)
        Me.sbtGPS.TabIndex = 307
        Me.sbtGPS.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtGPS.TextMarginHorizontal = 0
        Me.sbtGPS.TextMarginVertical = 0
        '
        'StateLabel24
        '
        Me.StateLabel24.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.StateLabel24.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.StateLabel24.BlendFactor = 1.0!
        Me.StateLabel24.BlendPosition = 0.5!
        Me.StateLabel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel24.BorderWidth = 1.0!
        Me.StateLabel24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel24.Location = New System.Drawing.Point(64, 55)
        Me.StateLabel24.Name = "StateLabel24"
        Me.StateLabel24.PreventMouseWheelScroll = False
        Me.StateLabel24.ShowAsNormalLabel = False
        Me.StateLabel24.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel24.TabIndex = 306
        Me.StateLabel24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel24.TextMarginHorizontal = 0
        Me.StateLabel24.TextMarginVertical = 0
        Me.StateLabel24.VarName = "Sat"
        '
        'Label33
        '
        Me.Label33.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(12, 23)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(36, 13)
        Me.Label33.TabIndex = 148
        Me.Label33.Text = "VCXO"
        '
        'StateLabel25
        '
        Me.StateLabel25.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.StateLabel25.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.StateLabel25.BlendFactor = 1.0!
        Me.StateLabel25.BlendPosition = 0.5!
        Me.StateLabel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel25.BorderWidth = 1.0!
        Me.StateLabel25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel25.Location = New System.Drawing.Point(64, 39)
        Me.StateLabel25.Name = "StateLabel25"
        Me.StateLabel25.PreventMouseWheelScroll = False
        Me.StateLabel25.ShowAsNormalLabel = False
        Me.StateLabel25.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel25.TabIndex = 305
        Me.StateLabel25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel25.TextMarginHorizontal = 0
        Me.StateLabel25.TextMarginVertical = 0
        Me.StateLabel25.VarName = "Ref State"
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(12, 39)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 13)
        Me.Label34.TabIndex = 146
        Me.Label34.Text = "Ref State"
        '
        'StateLabel26
        '
        Me.StateLabel26.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.StateLabel26.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.StateLabel26.BlendFactor = 1.0!
        Me.StateLabel26.BlendPosition = 0.5!
        Me.StateLabel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel26.BorderWidth = 1.0!
        Me.StateLabel26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel26.Location = New System.Drawing.Point(64, 23)
        Me.StateLabel26.Name = "StateLabel26"
        Me.StateLabel26.PreventMouseWheelScroll = False
        Me.StateLabel26.ShowAsNormalLabel = False
        Me.StateLabel26.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel26.TabIndex = 304
        Me.StateLabel26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel26.TextMarginHorizontal = 0
        Me.StateLabel26.TextMarginVertical = 0
        Me.StateLabel26.VarName = "VCXO"
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(12, 55)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(23, 13)
        Me.Label35.TabIndex = 144
        Me.Label35.Text = "Sat"
        '
        '_ShapeControl21
        '
        Me._ShapeControl21.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl21.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl21.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl21.BorderWidth = 3
        Me._ShapeControl21.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl21.Location = New System.Drawing.Point(793, 256)
        Me._ShapeControl21.Name = "_ShapeControl21"
        Me._ShapeControl21.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl21.Size = New System.Drawing.Size(1, 356)
        Me._ShapeControl21.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl21.TabIndex = 392
        Me._ShapeControl21.UseGradient = False
        '
        '_ShapeControl20
        '
        Me._ShapeControl20.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl20.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl20.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl20.BorderWidth = 3
        Me._ShapeControl20.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl20.Location = New System.Drawing.Point(741, 367)
        Me._ShapeControl20.Name = "_ShapeControl20"
        Me._ShapeControl20.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl20.Size = New System.Drawing.Size(40, 1)
        Me._ShapeControl20.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl20.TabIndex = 391
        Me._ShapeControl20.UseGradient = False
        '
        '_ShapeControl19
        '
        Me._ShapeControl19.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl19.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl19.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl19.BorderWidth = 3
        Me._ShapeControl19.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl19.Location = New System.Drawing.Point(781, 367)
        Me._ShapeControl19.Name = "_ShapeControl19"
        Me._ShapeControl19.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl19.Size = New System.Drawing.Size(1, 233)
        Me._ShapeControl19.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl19.TabIndex = 390
        Me._ShapeControl19.UseGradient = False
        '
        '_ShapeControl16
        '
        Me._ShapeControl16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl16.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl16.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl16.BorderWidth = 3
        Me._ShapeControl16.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl16.Location = New System.Drawing.Point(295, 599)
        Me._ShapeControl16.Name = "_ShapeControl16"
        Me._ShapeControl16.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl16.Size = New System.Drawing.Size(487, 1)
        Me._ShapeControl16.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl16.TabIndex = 389
        Me._ShapeControl16.UseGradient = False
        '
        '_ShapeControl39
        '
        Me._ShapeControl39.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl39.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl39.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl39.BorderWidth = 4
        Me._ShapeControl39.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl39.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl39.Location = New System.Drawing.Point(545, 407)
        Me._ShapeControl39.Name = "_ShapeControl39"
        Me._ShapeControl39.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl39.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl39.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl39.TabIndex = 388
        Me._ShapeControl39.UseGradient = False
        '
        '_ShapeControl40
        '
        Me._ShapeControl40.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl40.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl40.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl40.BorderWidth = 4
        Me._ShapeControl40.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl40.Location = New System.Drawing.Point(545, 390)
        Me._ShapeControl40.Name = "_ShapeControl40"
        Me._ShapeControl40.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl40.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl40.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl40.TabIndex = 387
        Me._ShapeControl40.UseGradient = False
        '
        '_ShapeControl50
        '
        Me._ShapeControl50.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl50.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl50.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl50.BorderWidth = 4
        Me._ShapeControl50.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl50.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl50.Location = New System.Drawing.Point(545, 373)
        Me._ShapeControl50.Name = "_ShapeControl50"
        Me._ShapeControl50.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl50.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl50.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl50.TabIndex = 386
        Me._ShapeControl50.UseGradient = False
        '
        '_ShapeControl51
        '
        Me._ShapeControl51.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl51.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl51.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl51.BorderWidth = 3
        Me._ShapeControl51.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl51.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl51.Location = New System.Drawing.Point(535, 411)
        Me._ShapeControl51.Name = "_ShapeControl51"
        Me._ShapeControl51.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl51.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl51.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl51.TabIndex = 383
        Me._ShapeControl51.UseGradient = False
        '
        '_ShapeControl52
        '
        Me._ShapeControl52.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl52.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl52.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl52.BorderWidth = 3
        Me._ShapeControl52.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl52.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl52.Location = New System.Drawing.Point(535, 394)
        Me._ShapeControl52.Name = "_ShapeControl52"
        Me._ShapeControl52.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl52.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl52.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl52.TabIndex = 384
        Me._ShapeControl52.UseGradient = False
        '
        '_ShapeControl97
        '
        Me._ShapeControl97.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl97.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl97.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl97.BorderWidth = 3
        Me._ShapeControl97.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl97.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl97.Location = New System.Drawing.Point(535, 377)
        Me._ShapeControl97.Name = "_ShapeControl97"
        Me._ShapeControl97.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl97.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl97.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl97.TabIndex = 385
        Me._ShapeControl97.UseGradient = False
        '
        '_ShapeControl15
        '
        Me._ShapeControl15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl15.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl15.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl15.BorderWidth = 4
        Me._ShapeControl15.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl15.Location = New System.Drawing.Point(545, 356)
        Me._ShapeControl15.Name = "_ShapeControl15"
        Me._ShapeControl15.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl15.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl15.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl15.TabIndex = 382
        Me._ShapeControl15.UseGradient = False
        '
        '_ShapeControl31
        '
        Me._ShapeControl31.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl31.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl31.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl31.BorderWidth = 4
        Me._ShapeControl31.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl31.Location = New System.Drawing.Point(545, 339)
        Me._ShapeControl31.Name = "_ShapeControl31"
        Me._ShapeControl31.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl31.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl31.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl31.TabIndex = 381
        Me._ShapeControl31.UseGradient = False
        '
        '_ShapeControl32
        '
        Me._ShapeControl32.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl32.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl32.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl32.BorderWidth = 4
        Me._ShapeControl32.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl32.Location = New System.Drawing.Point(545, 322)
        Me._ShapeControl32.Name = "_ShapeControl32"
        Me._ShapeControl32.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl32.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl32.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl32.TabIndex = 380
        Me._ShapeControl32.UseGradient = False
        '
        '_ShapeControl33
        '
        Me._ShapeControl33.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl33.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl33.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl33.BorderWidth = 3
        Me._ShapeControl33.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl33.Location = New System.Drawing.Point(535, 360)
        Me._ShapeControl33.Name = "_ShapeControl33"
        Me._ShapeControl33.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl33.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl33.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl33.TabIndex = 377
        Me._ShapeControl33.UseGradient = False
        '
        '_ShapeControl34
        '
        Me._ShapeControl34.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl34.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl34.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl34.BorderWidth = 3
        Me._ShapeControl34.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl34.Location = New System.Drawing.Point(535, 343)
        Me._ShapeControl34.Name = "_ShapeControl34"
        Me._ShapeControl34.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl34.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl34.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl34.TabIndex = 378
        Me._ShapeControl34.UseGradient = False
        '
        '_ShapeControl35
        '
        Me._ShapeControl35.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl35.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl35.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl35.BorderWidth = 3
        Me._ShapeControl35.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl35.Location = New System.Drawing.Point(535, 326)
        Me._ShapeControl35.Name = "_ShapeControl35"
        Me._ShapeControl35.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl35.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl35.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl35.TabIndex = 379
        Me._ShapeControl35.UseGradient = False
        '
        '_ShapeControl38
        '
        Me._ShapeControl38.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl38.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl38.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl38.BorderWidth = 4
        Me._ShapeControl38.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl38.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl38.Location = New System.Drawing.Point(545, 270)
        Me._ShapeControl38.Name = "_ShapeControl38"
        Me._ShapeControl38.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl38.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl38.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl38.TabIndex = 376
        Me._ShapeControl38.UseGradient = False
        '
        '_ShapeControl37
        '
        Me._ShapeControl37.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl37.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl37.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl37.BorderWidth = 4
        Me._ShapeControl37.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl37.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl37.Location = New System.Drawing.Point(545, 253)
        Me._ShapeControl37.Name = "_ShapeControl37"
        Me._ShapeControl37.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl37.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl37.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl37.TabIndex = 375
        Me._ShapeControl37.UseGradient = False
        '
        '_ShapeControl36
        '
        Me._ShapeControl36.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl36.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl36.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl36.BorderWidth = 4
        Me._ShapeControl36.CenterColor = System.Drawing.Color.FromArgb(100, 255, 0, 0)
        Me._ShapeControl36.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl36.Location = New System.Drawing.Point(545, 236)
        Me._ShapeControl36.Name = "_ShapeControl36"
        Me._ShapeControl36.Shape = MyControls.ShapeControl.ShapeType.TriangleRight
        Me._ShapeControl36.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl36.SurroundColor = System.Drawing.Color.FromArgb(100, 0, 255, 255)
        Me._ShapeControl36.TabIndex = 374
        Me._ShapeControl36.UseGradient = False
        '
        'pnlASW
        '
        Me.pnlASW.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlASW.BackColor = System.Drawing.Color.FromArgb(135, 236, 255)
        Me.pnlASW.BlendFactor = 1.0!
        Me.pnlASW.BlendPosition = 0.5!
        Me.pnlASW.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlASW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlASW.BorderWidth = 1.5!
        Me.pnlASW.Controls.Add(Me.lblLatencyIn3)
        Me.pnlASW.Controls.Add(Me.Label14)
        Me.pnlASW.Controls.Add(Me.lblLatencyIn2)
        Me.pnlASW.Controls.Add(Me.lblAswIn3State)
        Me.pnlASW.Controls.Add(Me.lblLatencyIn1)
        Me.pnlASW.Controls.Add(Me.lblLatency)
        Me.pnlASW.Controls.Add(Me.lblAswIn1)
        Me.pnlASW.Controls.Add(Me.lblAswIn2State)
        Me.pnlASW.Controls.Add(Me.lblAswIn2)
        Me.pnlASW.Controls.Add(Me.lblAswIn1State)
        Me.pnlASW.Controls.Add(Me.lblAswIn3)
        Me.pnlASW.Controls.Add(Me.Label19)
        Me.pnlASW.Curvature = 4
        Me.pnlASW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlASW.Location = New System.Drawing.Point(553, 195)
        Me.pnlASW.Name = "pnlASW"
        Me.pnlASW.PreventMouseWheelScroll = False
        Me.pnlASW.Size = New System.Drawing.Size(188, 92)
        Me.pnlASW.TabIndex = 373
        Me.pnlASW.Text = "ASW"
        Me.pnlASW.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlASW.TextMarginHorizontal = 0
        Me.pnlASW.TextMarginVertical = 6
        '
        'lblLatencyIn3
        '
        Me.lblLatencyIn3.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblLatencyIn3.BlendFactor = 1.0!
        Me.lblLatencyIn3.BlendPosition = 0.5!
        Me.lblLatencyIn3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLatencyIn3.BorderWidth = 1.0!
        Me.lblLatencyIn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLatencyIn3.Location = New System.Drawing.Point(103, 71)
        Me.lblLatencyIn3.Name = "lblLatencyIn3"
        Me.lblLatencyIn3.PreventMouseWheelScroll = False
        Me.lblLatencyIn3.ShowAsNormalLabel = False
        Me.lblLatencyIn3.Size = New System.Drawing.Size(54, 14)
        Me.lblLatencyIn3.TabIndex = 310
        Me.lblLatencyIn3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblLatencyIn3.TextMarginHorizontal = 0
        Me.lblLatencyIn3.TextMarginVertical = 0
        Me.lblLatencyIn3.VarName = "Actual In3"
        Me.lblLatencyIn3.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(24, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 311
        Me.Label14.Text = "State"
        '
        'lblLatencyIn2
        '
        Me.lblLatencyIn2.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblLatencyIn2.BlendFactor = 1.0!
        Me.lblLatencyIn2.BlendPosition = 0.5!
        Me.lblLatencyIn2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLatencyIn2.BorderWidth = 1.0!
        Me.lblLatencyIn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLatencyIn2.Location = New System.Drawing.Point(103, 54)
        Me.lblLatencyIn2.Name = "lblLatencyIn2"
        Me.lblLatencyIn2.PreventMouseWheelScroll = False
        Me.lblLatencyIn2.ShowAsNormalLabel = False
        Me.lblLatencyIn2.Size = New System.Drawing.Size(54, 14)
        Me.lblLatencyIn2.TabIndex = 309
        Me.lblLatencyIn2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblLatencyIn2.TextMarginHorizontal = 0
        Me.lblLatencyIn2.TextMarginVertical = 0
        Me.lblLatencyIn2.VarName = "Actual In2"
        Me.lblLatencyIn2.Visible = False
        '
        'lblAswIn3State
        '
        Me.lblAswIn3State.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblAswIn3State.BlendFactor = 1.0!
        Me.lblAswIn3State.BlendPosition = 0.5!
        Me.lblAswIn3State.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAswIn3State.BorderWidth = 1.0!
        Me.lblAswIn3State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAswIn3State.Location = New System.Drawing.Point(27, 71)
        Me.lblAswIn3State.Name = "lblAswIn3State"
        Me.lblAswIn3State.PreventMouseWheelScroll = False
        Me.lblAswIn3State.ShowAsNormalLabel = False
        Me.lblAswIn3State.Size = New System.Drawing.Size(70, 14)
        Me.lblAswIn3State.TabIndex = 306
        Me.lblAswIn3State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAswIn3State.TextMarginHorizontal = 0
        Me.lblAswIn3State.TextMarginVertical = 0
        Me.lblAswIn3State.VarName = "In3"
        '
        'lblLatencyIn1
        '
        Me.lblLatencyIn1.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblLatencyIn1.BlendFactor = 1.0!
        Me.lblLatencyIn1.BlendPosition = 0.5!
        Me.lblLatencyIn1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLatencyIn1.BorderWidth = 1.0!
        Me.lblLatencyIn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLatencyIn1.Location = New System.Drawing.Point(103, 37)
        Me.lblLatencyIn1.Name = "lblLatencyIn1"
        Me.lblLatencyIn1.PreventMouseWheelScroll = False
        Me.lblLatencyIn1.ShowAsNormalLabel = False
        Me.lblLatencyIn1.Size = New System.Drawing.Size(54, 14)
        Me.lblLatencyIn1.TabIndex = 308
        Me.lblLatencyIn1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblLatencyIn1.TextMarginHorizontal = 0
        Me.lblLatencyIn1.TextMarginVertical = 0
        Me.lblLatencyIn1.VarName = "Actual In1"
        Me.lblLatencyIn1.Visible = False
        '
        'lblLatency
        '
        Me.lblLatency.AutoSize = True
        Me.lblLatency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLatency.Location = New System.Drawing.Point(100, 21)
        Me.lblLatency.Name = "lblLatency"
        Me.lblLatency.Size = New System.Drawing.Size(45, 13)
        Me.lblLatency.TabIndex = 307
        Me.lblLatency.Text = "Latency"
        Me.lblLatency.Visible = False
        '
        'lblAswIn1
        '
        Me.lblAswIn1.AutoSize = True
        Me.lblAswIn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAswIn1.Location = New System.Drawing.Point(5, 37)
        Me.lblAswIn1.Name = "lblAswIn1"
        Me.lblAswIn1.Size = New System.Drawing.Size(22, 13)
        Me.lblAswIn1.TabIndex = 148
        Me.lblAswIn1.Text = "In1"
        '
        'lblAswIn2State
        '
        Me.lblAswIn2State.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblAswIn2State.BlendFactor = 1.0!
        Me.lblAswIn2State.BlendPosition = 0.5!
        Me.lblAswIn2State.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAswIn2State.BorderWidth = 1.0!
        Me.lblAswIn2State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAswIn2State.Location = New System.Drawing.Point(27, 54)
        Me.lblAswIn2State.Name = "lblAswIn2State"
        Me.lblAswIn2State.PreventMouseWheelScroll = False
        Me.lblAswIn2State.ShowAsNormalLabel = False
        Me.lblAswIn2State.Size = New System.Drawing.Size(70, 14)
        Me.lblAswIn2State.TabIndex = 305
        Me.lblAswIn2State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAswIn2State.TextMarginHorizontal = 0
        Me.lblAswIn2State.TextMarginVertical = 0
        Me.lblAswIn2State.VarName = "In2"
        '
        'lblAswIn2
        '
        Me.lblAswIn2.AutoSize = True
        Me.lblAswIn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAswIn2.Location = New System.Drawing.Point(5, 54)
        Me.lblAswIn2.Name = "lblAswIn2"
        Me.lblAswIn2.Size = New System.Drawing.Size(22, 13)
        Me.lblAswIn2.TabIndex = 146
        Me.lblAswIn2.Text = "In2"
        '
        'lblAswIn1State
        '
        Me.lblAswIn1State.BackColor = System.Drawing.Color.FromArgb(248, 248, 248)
        Me.lblAswIn1State.BlendFactor = 1.0!
        Me.lblAswIn1State.BlendPosition = 0.5!
        Me.lblAswIn1State.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAswIn1State.BorderWidth = 1.0!
        Me.lblAswIn1State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAswIn1State.Location = New System.Drawing.Point(27, 37)
        Me.lblAswIn1State.Name = "lblAswIn1State"
        Me.lblAswIn1State.PreventMouseWheelScroll = False
        Me.lblAswIn1State.ShowAsNormalLabel = False
        Me.lblAswIn1State.Size = New System.Drawing.Size(70, 14)
        Me.lblAswIn1State.TabIndex = 304
        Me.lblAswIn1State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAswIn1State.TextMarginHorizontal = 0
        Me.lblAswIn1State.TextMarginVertical = 0
        Me.lblAswIn1State.VarName = "In1"
        '
        'lblAswIn3
        '
        Me.lblAswIn3.AutoSize = True
        Me.lblAswIn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAswIn3.Location = New System.Drawing.Point(5, 71)
        Me.lblAswIn3.Name = "lblAswIn3"
        Me.lblAswIn3.Size = New System.Drawing.Size(22, 13)
        Me.lblAswIn3.TabIndex = 144
        Me.lblAswIn3.Text = "In3"
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(162, 54)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(24, 13)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Out"
        '
        'pnlGbE
        '
        Me.pnlGbE.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlGbE.BlendFactor = 1.0!
        Me.pnlGbE.BlendPosition = 0.5!
        Me.pnlGbE.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlGbE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGbE.BorderWidth = 1.5!
        Me.pnlGbE.Controls.Add(Me.MyPanel4)
        Me.pnlGbE.Curvature = 6
        Me.pnlGbE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlGbE.Location = New System.Drawing.Point(76, 287)
        Me.pnlGbE.Name = "pnlGbE"
        Me.pnlGbE.PreventMouseWheelScroll = False
        Me.pnlGbE.Size = New System.Drawing.Size(182, 155)
        Me.pnlGbE.TabIndex = 154
        Me.pnlGbE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlGbE.TextMarginHorizontal = 0
        Me.pnlGbE.TextMarginVertical = 0
        Me.pnlGbE.Visible = False
        '
        'MyPanel4
        '
        Me.MyPanel4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.MyPanel4.BlendFactor = 1.0!
        Me.MyPanel4.BlendPosition = 0.5!
        Me.MyPanel4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel4.BorderWidth = 1.5!
        Me.MyPanel4.Curvature = 6
        Me.MyPanel4.CurveMode = MyControls.CornerCurveMode.TopLeft_TopRight
        Me.MyPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel4.ForeColor = System.Drawing.Color.Khaki
        Me.MyPanel4.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.PreventMouseWheelScroll = False
        Me.MyPanel4.Size = New System.Drawing.Size(182, 19)
        Me.MyPanel4.TabIndex = 153
        Me.MyPanel4.Text = "GbE Monitor"
        Me.MyPanel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    End Sub

    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents StateLabel8 As StateLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents pnlEthStatistics As MyControls.MyPanel
    Friend WithEvents MyPanel3 As MyControls.MyPanel
    Friend WithEvents sbtEth As SetButton
    Friend WithEvents sbtMPA As SetButton
    Friend WithEvents sbtAsiSwitch As SetButton
    Friend WithEvents pnlTxGbE1 As MyControls.MyPanel
    Friend WithEvents pnlRxGbE1 As MyControls.MyPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As Label
    Friend WithEvents _ShapeControl42 As MyShapeControl
    Friend WithEvents _ShapeControl41 As MyShapeControl
    Friend WithEvents MyPanel18 As BkgPanel
    Friend WithEvents pnlGPS As BkgPanel
    Friend WithEvents sbtGPS As SetButton
    Friend WithEvents StateLabel24 As StateLabel
    Friend WithEvents Label33 As Label
    Friend WithEvents StateLabel25 As StateLabel
    Friend WithEvents Label34 As Label
    Friend WithEvents StateLabel26 As StateLabel
    Friend WithEvents Label35 As Label
    Friend WithEvents _ShapeControl21 As MyShapeControl
    Friend WithEvents _ShapeControl20 As MyShapeControl
    Friend WithEvents _ShapeControl19 As MyShapeControl
    Friend WithEvents _ShapeControl16 As MyShapeControl
    Friend WithEvents _ShapeControl39 As MyShapeControl
    Friend WithEvents _ShapeControl40 As MyShapeControl
    Friend WithEvents _ShapeControl50 As MyShapeControl
    Friend WithEvents _ShapeControl51 As MyShapeControl
    Friend WithEvents _ShapeControl52 As MyShapeControl
    Friend WithEvents _ShapeControl97 As MyShapeControl
    Friend WithEvents _ShapeControl15 As MyShapeControl
    Friend WithEvents _ShapeControl31 As MyShapeControl
    Friend WithEvents _ShapeControl32 As MyShapeControl
    Friend WithEvents _ShapeControl33 As MyShapeControl
    Friend WithEvents _ShapeControl34 As MyShapeControl
    Friend WithEvents _ShapeControl35 As MyShapeControl
    Friend WithEvents _ShapeControl38 As MyShapeControl
    Friend WithEvents _ShapeControl37 As MyShapeControl
    Friend WithEvents _ShapeControl36 As MyShapeControl
    Friend WithEvents pnlASW As BkgPanel
    Friend WithEvents lblLatencyIn3 As StateLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblLatencyIn2 As StateLabel
    Friend WithEvents lblAswIn3State As StateLabel
    Friend WithEvents lblLatencyIn1 As StateLabel
    Friend WithEvents lblLatency As System.Windows.Forms.Label
    Friend WithEvents lblAswIn1 As System.Windows.Forms.Label
    Friend WithEvents lblAswIn2State As StateLabel
    Friend WithEvents lblAswIn2 As System.Windows.Forms.Label
    Friend WithEvents lblAswIn1State As StateLabel
    Friend WithEvents lblAswIn3 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents pnlGbE As MyControls.MyPanel
    Friend WithEvents MyPanel4 As MyControls.MyPanel

End Class
