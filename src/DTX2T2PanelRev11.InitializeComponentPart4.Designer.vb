#Region "Imports"

Imports System.ComponentModel

Imports MyCustomControls

#End Region ' Imports

Partial Public Class DTX2T2PanelRev11

    Inherits MiveTro.GraphicPanel

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me._ShapeControl15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl15.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl15.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl15.BorderWidth = 3
        Me._ShapeControl15.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl15.Location = New System.Drawing.Point(30, 192)
        Me._ShapeControl15.Name = "_ShapeControl15"
        Me._ShapeControl15.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl15.Size = New System.Drawing.Size(720, 1)
        Me._ShapeControl15.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl15.TabIndex = 309
        Me._ShapeControl15.UseGradient = False
        Me.pnlModulator.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlModulator.BackColor = System.Drawing.Color.SandyBrown
        Me.pnlModulator.BlendFactor = 1.0!
        Me.pnlModulator.BlendPosition = 0.5!
        Me.pnlModulator.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlModulator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlModulator.BorderWidth = 1.5!
        Me.pnlModulator.Controls.Add(Me.Label76)
        Me.pnlModulator.Controls.Add(Me.StateLabel62)
        Me.pnlModulator.Controls.Add(Me.pnlLiteProfile)
        Me.pnlModulator.Controls.Add(Me.sbtModulator)
        Me.pnlModulator.Controls.Add(Me.pnlBaseL1Pre)
        Me.pnlModulator.Controls.Add(Me.Label4)
        Me.pnlModulator.Controls.Add(Me.lblModulatorState)
        Me.pnlModulator.Curvature = 4
        Me.pnlModulator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlModulator.Location = New System.Drawing.Point(48, 201)
        Me.pnlModulator.Name = "pnlModulator"
        Me.pnlModulator.PreventMouseWheelScroll = False
        Me.pnlModulator.Size = New System.Drawing.Size(615, 399)
        Me.pnlModulator.TabIndex = 308
        Me.pnlModulator.Text = "MODULATOR"
        Me.pnlModulator.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlModulator.TextMarginHorizontal = 0
        Me.pnlModulator.TextMarginVertical = 7
        Me.Label76.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(376, 7)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(66, 13)
        Me.Label76.TabIndex = 340
        Me.Label76.Text = "Input Format"
        Me.StateLabel62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel62.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel62.BlendFactor = 1.0!
        Me.StateLabel62.BlendPosition = 0.5!
        Me.StateLabel62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel62.BorderWidth = 1.0!
        Me.StateLabel62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel62.Location = New System.Drawing.Point(442, 6)
        Me.StateLabel62.Name = "StateLabel62"
        Me.StateLabel62.PreventMouseWheelScroll = False
        Me.StateLabel62.ShowAsNormalLabel = False
        Me.StateLabel62.Size = New System.Drawing.Size(50, 15)
        Me.StateLabel62.TabIndex = 339
        Me.StateLabel62.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel62.TextMarginHorizontal = 0
        Me.StateLabel62.TextMarginVertical = 0
        Me.StateLabel62.VarName = "Input Format"
        Me.pnlLiteProfile.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlLiteProfile.BlendFactor = 1.0!
        Me.pnlLiteProfile.BlendPosition = 0.5!
        Me.pnlLiteProfile.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlLiteProfile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLiteProfile.BorderWidth = 1.5!
        Me.pnlLiteProfile.Controls.Add(Me.Label8)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel3)
        Me.pnlLiteProfile.Controls.Add(Me.MyShapeControl1)
        Me.pnlLiteProfile.Controls.Add(Me.MyShapeControl8)
        Me.pnlLiteProfile.Controls.Add(Me.Label17)
        Me.pnlLiteProfile.Controls.Add(Me.MyShapeControl9)
        Me.pnlLiteProfile.Controls.Add(Me.MyShapeControl10)
        Me.pnlLiteProfile.Controls.Add(Me.Label24)
        Me.pnlLiteProfile.Controls.Add(Me.MyShapeControl11)
        Me.pnlLiteProfile.Controls.Add(Me.MyPanel5)
        Me.pnlLiteProfile.Controls.Add(Me.Label43)
        Me.pnlLiteProfile.Controls.Add(Me.cmbLitePlpId)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel33)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel34)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel35)
        Me.pnlLiteProfile.Controls.Add(Me.Label44)
        Me.pnlLiteProfile.Controls.Add(Me.Label45)
        Me.pnlLiteProfile.Controls.Add(Me.Label46)
        Me.pnlLiteProfile.Controls.Add(Me.Label47)
        Me.pnlLiteProfile.Controls.Add(Me.Label48)
        Me.pnlLiteProfile.Controls.Add(Me.Label65)
        Me.pnlLiteProfile.Controls.Add(Me.Label66)
        Me.pnlLiteProfile.Controls.Add(Me.Label67)
        Me.pnlLiteProfile.Controls.Add(Me.Label68)
        Me.pnlLiteProfile.Controls.Add(Me.Label69)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel36)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel37)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel38)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel39)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel40)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel41)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel42)
        Me.pnlLiteProfile.Controls.Add(Me.Label73)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel43)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel44)
        Me.pnlLiteProfile.Controls.Add(Me.Label74)
        Me.pnlLiteProfile.Controls.Add(Me.Label75)
        Me.pnlLiteProfile.Controls.Add(Me.StateLabel61)
        Me.pnlLiteProfile.Curvature = 4
        Me.pnlLiteProfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLiteProfile.Location = New System.Drawing.Point(6, 212)
        Me.pnlLiteProfile.Name = "pnlLiteProfile"
        Me.pnlLiteProfile.PreventMouseWheelScroll = False
        Me.pnlLiteProfile.Size = New System.Drawing.Size(603, 181)
        Me.pnlLiteProfile.TabIndex = 338
        Me.pnlLiteProfile.Text = "LITE PROFILE"
        Me.pnlLiteProfile.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlLiteProfile.TextMarginHorizontal = 0
        Me.pnlLiteProfile.TextMarginVertical = 7
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(492, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 361
        Me.Label8.Text = "State"
        Me.StateLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel3.BlendFactor = 1.0!
        Me.StateLabel3.BlendPosition = 0.5!
        Me.StateLabel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel3.BorderWidth = 1.0!
        Me.StateLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel3.Location = New System.Drawing.Point(525, 6)
        Me.StateLabel3.Name = "StateLabel3"
        Me.StateLabel3.PreventMouseWheelScroll = False
        Me.StateLabel3.ShowAsNormalLabel = False
        Me.StateLabel3.Size = New System.Drawing.Size(70, 15)
        Me.StateLabel3.TabIndex = 360
        Me.StateLabel3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel3.TextMarginHorizontal = 0
        Me.StateLabel3.TextMarginVertical = 0
        Me.StateLabel3.VarName = "LITE State"
        Me.MyShapeControl1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl1.BorderWidth = 3
        Me.MyShapeControl1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl1.Location = New System.Drawing.Point(502, 28)
        Me.MyShapeControl1.Name = "MyShapeControl1"
        Me.MyShapeControl1.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me.MyShapeControl1.Size = New System.Drawing.Size(94, 2)
        Me.MyShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl1.TabIndex = 359
        Me.MyShapeControl1.UseGradient = False
        Me.MyShapeControl8.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyShapeControl8.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl8.BorderWidth = 3
        Me.MyShapeControl8.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl8.Location = New System.Drawing.Point(320, 28)
        Me.MyShapeControl8.Name = "MyShapeControl8"
        Me.MyShapeControl8.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me.MyShapeControl8.Size = New System.Drawing.Size(94, 2)
        Me.MyShapeControl8.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl8.TabIndex = 358
        Me.MyShapeControl8.UseGradient = False
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(416, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(85, 13)
        Me.Label17.TabIndex = 353
        Me.Label17.Text = "L1 POST PLP"
        Me.MyShapeControl9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl9.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl9.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl9.BorderWidth = 3
        Me.MyShapeControl9.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl9.Location = New System.Drawing.Point(376, 52)
        Me.MyShapeControl9.Name = "MyShapeControl9"
        Me.MyShapeControl9.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me.MyShapeControl9.Size = New System.Drawing.Size(1, 6)
        Me.MyShapeControl9.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl9.TabIndex = 357
        Me.MyShapeControl9.UseGradient = False
        Me.MyShapeControl10.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyShapeControl10.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl10.BorderWidth = 3
        Me.MyShapeControl10.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl10.Location = New System.Drawing.Point(183, 28)
        Me.MyShapeControl10.Name = "MyShapeControl10"
        Me.MyShapeControl10.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me.MyShapeControl10.Size = New System.Drawing.Size(120, 2)
        Me.MyShapeControl10.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl10.TabIndex = 352
        Me.MyShapeControl10.UseGradient = False
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(317, 39)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(39, 13)
        Me.Label24.TabIndex = 356
        Me.Label24.Text = "PLP Id"
        Me.MyShapeControl11.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyShapeControl11.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl11.BorderWidth = 3
        Me.MyShapeControl11.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl11.Location = New System.Drawing.Point(7, 28)
        Me.MyShapeControl11.Name = "MyShapeControl11"
        Me.MyShapeControl11.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me.MyShapeControl11.Size = New System.Drawing.Size(120, 2)
        Me.MyShapeControl11.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl11.TabIndex = 351
        Me.MyShapeControl11.UseGradient = False
        Me.MyPanel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.MyPanel5.BlendFactor = 1.0!
        Me.MyPanel5.BlendPosition = 0.5!
        Me.MyPanel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel5.BorderWidth = 1.0!
        Me.MyPanel5.Controls.Add(Me.StateLabel10)
        Me.MyPanel5.Controls.Add(Me.StateLabel13)
        Me.MyPanel5.Controls.Add(Me.StateLabel14)
        Me.MyPanel5.Controls.Add(Me.StateLabel15)
        Me.MyPanel5.Controls.Add(Me.StateLabel16)
        Me.MyPanel5.Controls.Add(Me.StateLabel17)
        Me.MyPanel5.Controls.Add(Me.Label25)
        Me.MyPanel5.Controls.Add(Me.Label26)
        Me.MyPanel5.Controls.Add(Me.StateLabel23)
        Me.MyPanel5.Controls.Add(Me.Label29)
        Me.MyPanel5.Controls.Add(Me.Label30)
        Me.MyPanel5.Controls.Add(Me.Label31)
        Me.MyPanel5.Controls.Add(Me.StateLabel27)
        Me.MyPanel5.Controls.Add(Me.Label32)
        Me.MyPanel5.Controls.Add(Me.Label36)
        Me.MyPanel5.Controls.Add(Me.Label37)
        Me.MyPanel5.Controls.Add(Me.StateLabel28)
        Me.MyPanel5.Controls.Add(Me.Label38)
        Me.MyPanel5.Controls.Add(Me.StateLabel29)
        Me.MyPanel5.Controls.Add(Me.StateLabel30)
        Me.MyPanel5.Controls.Add(Me.StateLabel31)
        Me.MyPanel5.Controls.Add(Me.StateLabel32)
        Me.MyPanel5.Controls.Add(Me.Label39)
        Me.MyPanel5.Controls.Add(Me.Label40)
        Me.MyPanel5.Controls.Add(Me.Label41)
        Me.MyPanel5.Controls.Add(Me.Label42)
        Me.MyPanel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel5.Location = New System.Drawing.Point(320, 57)
        Me.MyPanel5.Name = "MyPanel5"
        Me.MyPanel5.PreventMouseWheelScroll = False
        Me.MyPanel5.Size = New System.Drawing.Size(276, 118)
        Me.MyPanel5.TabIndex = 334
        Me.MyPanel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel5.TextMarginHorizontal = -24
        Me.MyPanel5.TextMarginVertical = 7
        Me.StateLabel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel10.BlendFactor = 1.0!
        Me.StateLabel10.BlendPosition = 0.5!
        Me.StateLabel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel10.BorderWidth = 1.0!
        Me.StateLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel10.Location = New System.Drawing.Point(56, 4)
        Me.StateLabel10.Name = "StateLabel10"
        Me.StateLabel10.PreventMouseWheelScroll = False
        Me.StateLabel10.ShowAsNormalLabel = False
        Me.StateLabel10.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel10.TabIndex = 328
        Me.StateLabel10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel10.TextMarginHorizontal = 0
        Me.StateLabel10.TextMarginVertical = 0
        Me.StateLabel10.VarName = "LITE Bit Rate"
        Me.StateLabel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel13.BlendFactor = 1.0!
        Me.StateLabel13.BlendPosition = 0.5!
        Me.StateLabel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel13.BorderWidth = 1.0!
        Me.StateLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel13.Location = New System.Drawing.Point(56, 84)
        Me.StateLabel13.Name = "StateLabel13"
        Me.StateLabel13.PreventMouseWheelScroll = False
        Me.StateLabel13.ShowAsNormalLabel = False
        Me.StateLabel13.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel13.TabIndex = 336
        Me.StateLabel13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel13.TextMarginHorizontal = 0
        Me.StateLabel13.TextMarginVertical = 0
        Me.StateLabel13.VarName = "LITE Rot"
        Me.StateLabel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel14.BlendFactor = 1.0!
        Me.StateLabel14.BlendPosition = 0.5!
        Me.StateLabel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel14.BorderWidth = 1.0!
        Me.StateLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel14.Location = New System.Drawing.Point(197, 4)
        Me.StateLabel14.Name = "StateLabel14"
        Me.StateLabel14.PreventMouseWheelScroll = False
        Me.StateLabel14.ShowAsNormalLabel = False
        Me.StateLabel14.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel14.TabIndex = 339
        Me.StateLabel14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel14.TextMarginHorizontal = 0
        Me.StateLabel14.TextMarginVertical = 0
        Me.StateLabel14.VarName = "LITE Max Blocks"
        Me.StateLabel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel15.BlendFactor = 1.0!
        Me.StateLabel15.BlendPosition = 0.5!
        Me.StateLabel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel15.BorderWidth = 1.0!
        Me.StateLabel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel15.Location = New System.Drawing.Point(197, 36)
        Me.StateLabel15.Name = "StateLabel15"
        Me.StateLabel15.PreventMouseWheelScroll = False
        Me.StateLabel15.ShowAsNormalLabel = False
        Me.StateLabel15.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel15.TabIndex = 348
        Me.StateLabel15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel15.TextMarginHorizontal = 0
        Me.StateLabel15.TextMarginVertical = 0
        Me.StateLabel15.VarName = "LITE TI Type"
        Me.StateLabel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel16.BlendFactor = 1.0!
        Me.StateLabel16.BlendPosition = 0.5!
        Me.StateLabel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel16.BorderWidth = 1.0!
        Me.StateLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel16.Location = New System.Drawing.Point(197, 68)
        Me.StateLabel16.Name = "StateLabel16"
        Me.StateLabel16.PreventMouseWheelScroll = False
        Me.StateLabel16.ShowAsNormalLabel = False
        Me.StateLabel16.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel16.TabIndex = 351
        Me.StateLabel16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel16.TextMarginHorizontal = 0
        Me.StateLabel16.TextMarginVertical = 0
        Me.StateLabel16.VarName = "LITE NPD"
        Me.StateLabel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel17.BlendFactor = 1.0!
        Me.StateLabel17.BlendPosition = 0.5!
        Me.StateLabel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel17.BorderWidth = 1.0!
        Me.StateLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel17.Location = New System.Drawing.Point(197, 84)
        Me.StateLabel17.Name = "StateLabel17"
        Me.StateLabel17.PreventMouseWheelScroll = False
        Me.StateLabel17.ShowAsNormalLabel = False
        Me.StateLabel17.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel17.TabIndex = 350
        Me.StateLabel17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel17.TextMarginHorizontal = 0
        Me.StateLabel17.TextMarginVertical = 0
        Me.StateLabel17.VarName = "LITE ISSY"
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(7, 4)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 13)
        Me.Label25.TabIndex = 329
        Me.Label25.Text = "Bit Rate"
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(7, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(24, 13)
        Me.Label26.TabIndex = 344
        Me.Label26.Text = "Rot"
        Me.StateLabel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel23.BlendFactor = 1.0!
        Me.StateLabel23.BlendPosition = 0.5!
        Me.StateLabel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel23.BorderWidth = 1.0!
        Me.StateLabel23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel23.Location = New System.Drawing.Point(197, 20)
        Me.StateLabel23.Name = "StateLabel23"
        Me.StateLabel23.PreventMouseWheelScroll = False
        Me.StateLabel23.ShowAsNormalLabel = False
        Me.StateLabel23.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel23.TabIndex = 338
        Me.StateLabel23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel23.TextMarginHorizontal = 0
        Me.StateLabel23.TextMarginVertical = 0
        Me.StateLabel23.VarName = "LITE TI Len"
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(7, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(31, 13)
        Me.Label29.TabIndex = 340
        Me.Label29.Text = "Type"
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(134, 52)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(34, 13)
        Me.Label30.TabIndex = 353
        Me.Label30.Text = "Mode"
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(7, 68)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(28, 13)
        Me.Label31.TabIndex = 343
        Me.Label31.Text = "Mod"
        Me.StateLabel27.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel27.BlendFactor = 1.0!
        Me.StateLabel27.BlendPosition = 0.5!
        Me.StateLabel27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel27.BorderWidth = 1.0!
        Me.StateLabel27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel27.Location = New System.Drawing.Point(56, 100)
        Me.StateLabel27.Name = "StateLabel27"
        Me.StateLabel27.PreventMouseWheelScroll = False
        Me.StateLabel27.ShowAsNormalLabel = False
        Me.StateLabel27.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel27.TabIndex = 337
        Me.StateLabel27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel27.TextMarginHorizontal = 0
        Me.StateLabel27.TextMarginVertical = 0
        Me.StateLabel27.VarName = "LITE FEC"
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(7, 100)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(27, 13)
        Me.Label32.TabIndex = 345
        Me.Label32.Text = "FEC"
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(134, 84)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(31, 13)
        Me.Label36.TabIndex = 355
        Me.Label36.Text = "ISSY"
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(7, 52)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(26, 13)
        Me.Label37.TabIndex = 342
        Me.Label37.Text = "Cod"
        Me.StateLabel28.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel28.BlendFactor = 1.0!
        Me.StateLabel28.BlendPosition = 0.5!
        Me.StateLabel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel28.BorderWidth = 1.0!
        Me.StateLabel28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel28.Location = New System.Drawing.Point(197, 52)
        Me.StateLabel28.Name = "StateLabel28"
        Me.StateLabel28.PreventMouseWheelScroll = False
        Me.StateLabel28.ShowAsNormalLabel = False
        Me.StateLabel28.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel28.TabIndex = 349
        Me.StateLabel28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel28.TextMarginHorizontal = 0
        Me.StateLabel28.TextMarginVertical = 0
        Me.StateLabel28.VarName = "LITE Mode"
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(7, 36)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(48, 13)
        Me.Label38.TabIndex = 341
        Me.Label38.Text = "Group Id"
        Me.StateLabel29.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel29.BlendFactor = 1.0!
        Me.StateLabel29.BlendPosition = 0.5!
        Me.StateLabel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel29.BorderWidth = 1.0!
        Me.StateLabel29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel29.Location = New System.Drawing.Point(56, 52)
        Me.StateLabel29.Name = "StateLabel29"
        Me.StateLabel29.PreventMouseWheelScroll = False
        Me.StateLabel29.ShowAsNormalLabel = False
        Me.StateLabel29.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel29.TabIndex = 335
        Me.StateLabel29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel29.TextMarginHorizontal = 0
        Me.StateLabel29.TextMarginVertical = 0
        Me.StateLabel29.VarName = "LITE Cod"
        Me.StateLabel30.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel30.BlendFactor = 1.0!
        Me.StateLabel30.BlendPosition = 0.5!
        Me.StateLabel30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel30.BorderWidth = 1.0!
        Me.StateLabel30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel30.Location = New System.Drawing.Point(56, 36)
        Me.StateLabel30.Name = "StateLabel30"
        Me.StateLabel30.PreventMouseWheelScroll = False
        Me.StateLabel30.ShowAsNormalLabel = False
        Me.StateLabel30.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel30.TabIndex = 333
        Me.StateLabel30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel30.TextMarginHorizontal = 0
        Me.StateLabel30.TextMarginVertical = 0
        Me.StateLabel30.VarName = "LITE Group Id"
        Me.StateLabel31.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel31.BlendFactor = 1.0!
        Me.StateLabel31.BlendPosition = 0.5!
        Me.StateLabel31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel31.BorderWidth = 1.0!
        Me.StateLabel31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel31.Location = New System.Drawing.Point(56, 20)
        Me.StateLabel31.Name = "StateLabel31"
        Me.StateLabel31.PreventMouseWheelScroll = False
        Me.StateLabel31.ShowAsNormalLabel = False
        Me.StateLabel31.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel31.TabIndex = 332
        Me.StateLabel31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel31.TextMarginHorizontal = 0
        Me.StateLabel31.TextMarginVertical = 0
        Me.StateLabel31.VarName = "LITE Type"
        Me.StateLabel32.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel32.BlendFactor = 1.0!
        Me.StateLabel32.BlendPosition = 0.5!
        Me.StateLabel32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel32.BorderWidth = 1.0!
        Me.StateLabel32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel32.Location = New System.Drawing.Point(56, 68)
        Me.StateLabel32.Name = "StateLabel32"
        Me.StateLabel32.PreventMouseWheelScroll = False
        Me.StateLabel32.ShowAsNormalLabel = False
        Me.StateLabel32.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel32.TabIndex = 334
        Me.StateLabel32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel32.TextMarginHorizontal = 0
        Me.StateLabel32.TextMarginVertical = 0
        Me.StateLabel32.VarName = "LITE Mod"
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(134, 20)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(38, 13)
        Me.Label39.TabIndex = 347
        Me.Label39.Text = "TI Len"
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(134, 5)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(62, 13)
        Me.Label40.TabIndex = 346
        Me.Label40.Text = "Max Blocks"
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(133, 36)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(44, 13)
        Me.Label41.TabIndex = 352
        Me.Label41.Text = "TI Type"
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(134, 68)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(30, 13)
        Me.Label42.TabIndex = 354
        Me.Label42.Text = "NPD"
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(130, 22)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(50, 13)
        Me.Label43.TabIndex = 350
        Me.Label43.Text = "L1 PRE"
        Me.cmbLitePlpId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbLitePlpId.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLitePlpId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLitePlpId.Location = New System.Drawing.Point(356, 38)
        Me.cmbLitePlpId.Name = "cmbLitePlpId"
        Me.cmbLitePlpId.SelectedIndex = -1
        Me.cmbLitePlpId.SelectedItem = Nothing
        Me.cmbLitePlpId.SelectionLength = 0
        Me.cmbLitePlpId.Size = New System.Drawing.Size(42, 15)
        Me.cmbLitePlpId.TabIndex = 332
        Me.StateLabel33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel33.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel33.BlendFactor = 1.0!
        Me.StateLabel33.BlendPosition = 0.5!
        Me.StateLabel33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel33.BorderWidth = 1.0!
        Me.StateLabel33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel33.Location = New System.Drawing.Point(457, 39)
        Me.StateLabel33.Name = "StateLabel33"
        Me.StateLabel33.PreventMouseWheelScroll = False
        Me.StateLabel33.ShowAsNormalLabel = False
        Me.StateLabel33.Size = New System.Drawing.Size(42, 14)
        Me.StateLabel33.TabIndex = 326
        Me.StateLabel33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel33.TextMarginHorizontal = 0
        Me.StateLabel33.TextMarginVertical = 0
        Me.StateLabel33.VarName = "LITE Detect Id"
        Me.StateLabel34.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel34.BlendFactor = 1.0!
        Me.StateLabel34.BlendPosition = 0.5!
        Me.StateLabel34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel34.BorderWidth = 1.0!
        Me.StateLabel34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel34.Location = New System.Drawing.Point(68, 56)
        Me.StateLabel34.Name = "StateLabel34"
        Me.StateLabel34.PreventMouseWheelScroll = False
        Me.StateLabel34.ShowAsNormalLabel = False
        Me.StateLabel34.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel34.TabIndex = 349
        Me.StateLabel34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel34.TextMarginHorizontal = 0
        Me.StateLabel34.TextMarginVertical = 0
        Me.StateLabel34.VarName = "LITE MISO Group"
        Me.StateLabel35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel35.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel35.BlendFactor = 1.0!
        Me.StateLabel35.BlendPosition = 0.5!
        Me.StateLabel35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel35.BorderWidth = 1.0!
        Me.StateLabel35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel35.Location = New System.Drawing.Point(554, 39)
        Me.StateLabel35.Name = "StateLabel35"
        Me.StateLabel35.PreventMouseWheelScroll = False
        Me.StateLabel35.ShowAsNormalLabel = False
        Me.StateLabel35.Size = New System.Drawing.Size(42, 14)
        Me.StateLabel35.TabIndex = 324
        Me.StateLabel35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel35.TextMarginHorizontal = 0
        Me.StateLabel35.TextMarginVertical = 0
        Me.StateLabel35.VarName = "LITE Num PLP"
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(4, 56)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(66, 13)
        Me.Label44.TabIndex = 348
        Me.Label44.Text = "MISO Group"
        Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(406, 39)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(51, 13)
        Me.Label45.TabIndex = 327
        Me.Label45.Text = "Detect Id"
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(148, 73)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(84, 13)
        Me.Label46.TabIndex = 346
        Me.Label46.Text = "Num Data Symb"
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(502, 39)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(52, 13)
        Me.Label47.TabIndex = 325
        Me.Label47.Text = "Num PLP"
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(148, 56)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(82, 13)
        Me.Label48.TabIndex = 345
        Me.Label48.Text = "Num T2 Frames"
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(148, 39)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(69, 13)
        Me.Label65.TabIndex = 344
        Me.Label65.Text = "T2 System Id"
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(4, 158)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(59, 13)
        Me.Label66.TabIndex = 343
        Me.Label66.Text = "Network Id"
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(5, 141)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(36, 13)
        Me.Label67.TabIndex = 342
        Me.Label67.Text = "Cell Id"
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(4, 124)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(64, 13)
        Me.Label68.TabIndex = 341
        Me.Label68.Text = "Pilot Pattern"
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(5, 107)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(43, 13)
        Me.Label69.TabIndex = 340
        Me.Label69.Text = "L1 Mod"
        Me.StateLabel36.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel36.BlendFactor = 1.0!
        Me.StateLabel36.BlendPosition = 0.5!
        Me.StateLabel36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel36.BorderWidth = 1.0!
        Me.StateLabel36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel36.Location = New System.Drawing.Point(233, 73)
        Me.StateLabel36.Name = "StateLabel36"
        Me.StateLabel36.PreventMouseWheelScroll = False
        Me.StateLabel36.ShowAsNormalLabel = False
        Me.StateLabel36.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel36.TabIndex = 339
        Me.StateLabel36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel36.TextMarginHorizontal = 0
        Me.StateLabel36.TextMarginVertical = 0
        Me.StateLabel36.VarName = "LITE Num Data Symb"
        Me.StateLabel37.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel37.BlendFactor = 1.0!
        Me.StateLabel37.BlendPosition = 0.5!
        Me.StateLabel37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel37.BorderWidth = 1.0!
        Me.StateLabel37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel37.Location = New System.Drawing.Point(233, 39)
        Me.StateLabel37.Name = "StateLabel37"
        Me.StateLabel37.PreventMouseWheelScroll = False
        Me.StateLabel37.ShowAsNormalLabel = False
        Me.StateLabel37.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel37.TabIndex = 336
        Me.StateLabel37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel37.TextMarginHorizontal = 0
        Me.StateLabel37.TextMarginVertical = 0
        Me.StateLabel37.VarName = "LITE T2 System Id"
        Me.StateLabel38.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel38.BlendFactor = 1.0!
        Me.StateLabel38.BlendPosition = 0.5!
        Me.StateLabel38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel38.BorderWidth = 1.0!
        Me.StateLabel38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel38.Location = New System.Drawing.Point(233, 56)
        Me.StateLabel38.Name = "StateLabel38"
        Me.StateLabel38.PreventMouseWheelScroll = False
        Me.StateLabel38.ShowAsNormalLabel = False
        Me.StateLabel38.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel38.TabIndex = 337
        Me.StateLabel38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel38.TextMarginHorizontal = 0
        Me.StateLabel38.TextMarginVertical = 0
        Me.StateLabel38.VarName = "LITE Num T2 Frames"
        Me.StateLabel39.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel39.BlendFactor = 1.0!
        Me.StateLabel39.BlendPosition = 0.5!
        Me.StateLabel39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel39.BorderWidth = 1.0!
        Me.StateLabel39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel39.Location = New System.Drawing.Point(68, 141)
        Me.StateLabel39.Name = "StateLabel39"
        Me.StateLabel39.PreventMouseWheelScroll = False
        Me.StateLabel39.ShowAsNormalLabel = False
        Me.StateLabel39.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel39.TabIndex = 335
        Me.StateLabel39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel39.TextMarginHorizontal = 0
        Me.StateLabel39.TextMarginVertical = 0
        Me.StateLabel39.VarName = "LITE Cell Id"
        Me.StateLabel40.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel40.BlendFactor = 1.0!
        Me.StateLabel40.BlendPosition = 0.5!
        Me.StateLabel40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel40.BorderWidth = 1.0!
    End Sub

#End Region

End Class
