Option Explicit On
Option Infer Off

Imports MiveTro.My

Imports System.Drawing.Drawing2D

Imports MyControls

Partial Public Class GTW2Panel
    Inherits GraphicPanel

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GTW2Panel))
        Me.pnlGateway.Controls.Add(Me.MyShapeControl23)
        Me.pnlGateway.Controls.Add(Me.pnlBasePlp4Vc)
        Me.pnlGateway.Controls.Add(Me.MyShapeControl24)
        Me.pnlGateway.Controls.Add(Me.pnlBasePlp3Vc)
        Me.pnlGateway.Controls.Add(Me.MyShapeControl25)
        Me.pnlGateway.Controls.Add(Me.pnlBasePlp2Vc)
        Me.pnlGateway.Controls.Add(Me.MyShapeControl13)
        Me.pnlGateway.Controls.Add(Me.MyShapeControl12)
        Me.pnlGateway.Controls.Add(Me._ShapeControl41)
        Me.pnlGateway.Controls.Add(Me.MyShapeControl11)
        Me.pnlGateway.Controls.Add(Me.pnlBasePlp1Vc)
        Me.pnlGateway.Controls.Add(Me.MyShapeControl10)
        Me.pnlGateway.Controls.Add(Me.MyShapeControl9)
        Me.pnlGateway.Controls.Add(Me.MyShapeControl8)
        Me.pnlGateway.Controls.Add(Me.sbtGateway)
        Me.pnlGateway.Controls.Add(Me.StateLabel44)
        Me.pnlGateway.Controls.Add(Me.pnlBasePlp)
        Me.pnlGateway.Controls.Add(Me.pnlSFN)
        Me.pnlGateway.Controls.Add(Me.StateLabel45)
        Me.pnlGateway.Controls.Add(Me.Label36)
        Me.pnlGateway.Curvature = 6
        Me.pnlGateway.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlGateway.Location = New System.Drawing.Point(589, 179)
        Me.pnlGateway.Name = "pnlGateway"
        Me.pnlGateway.PreventMouseWheelScroll = False
        Me.pnlGateway.Size = New System.Drawing.Size(284, 414)
        Me.pnlGateway.TabIndex = 454
        Me.pnlGateway.Text = "Gateway"
        Me.pnlGateway.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlGateway.TextMarginHorizontal = 0
        Me.pnlGateway.TextMarginVertical = 6
        '
        'pnlLitePlp6Vc
        '
        Me.pnlLitePlp6Vc.BackColor = System.Drawing.Color.Khaki
        Me.pnlLitePlp6Vc.BlendFactor = 1.0!
        Me.pnlLitePlp6Vc.BlendPosition = 0.5!
        Me.pnlLitePlp6Vc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLitePlp6Vc.BorderWidth = 1.0!
        Me.pnlLitePlp6Vc.Curvature = 3
        Me.pnlLitePlp6Vc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLitePlp6Vc.Location = New System.Drawing.Point(6, 278)
        Me.pnlLitePlp6Vc.Name = "pnlLitePlp6Vc"
        Me.pnlLitePlp6Vc.PreventMouseWheelScroll = False
        Me.pnlLitePlp6Vc.Size = New System.Drawing.Size(25, 13)
        Me.pnlLitePlp6Vc.TabIndex = 482
        Me.pnlLitePlp6Vc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlLitePlp6Vc.TextMarginHorizontal = 1
        Me.pnlLitePlp6Vc.TextMarginVertical = -1
        Me.pnlLitePlp6Vc.Visible = False
        '
        'pnlLitePlp5Vc
        '
        Me.pnlLitePlp5Vc.BackColor = System.Drawing.Color.Khaki
        Me.pnlLitePlp5Vc.BlendFactor = 1.0!
        Me.pnlLitePlp5Vc.BlendPosition = 0.5!
        Me.pnlLitePlp5Vc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLitePlp5Vc.BorderWidth = 1.0!
        Me.pnlLitePlp5Vc.Curvature = 3
        Me.pnlLitePlp5Vc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLitePlp5Vc.Location = New System.Drawing.Point(6, 260)
        Me.pnlLitePlp5Vc.Name = "pnlLitePlp5Vc"
        Me.pnlLitePlp5Vc.PreventMouseWheelScroll = False
        Me.pnlLitePlp5Vc.Size = New System.Drawing.Size(25, 13)
        Me.pnlLitePlp5Vc.TabIndex = 481
        Me.pnlLitePlp5Vc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlLitePlp5Vc.TextMarginHorizontal = 1
        Me.pnlLitePlp5Vc.TextMarginVertical = -1
        Me.pnlLitePlp5Vc.Visible = False
        '
        'pnlLitePlp4Vc
        '
        Me.pnlLitePlp4Vc.BackColor = System.Drawing.Color.Khaki
        Me.pnlLitePlp4Vc.BlendFactor = 1.0!
        Me.pnlLitePlp4Vc.BlendPosition = 0.5!
        Me.pnlLitePlp4Vc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLitePlp4Vc.BorderWidth = 1.0!
        Me.pnlLitePlp4Vc.Curvature = 3
        Me.pnlLitePlp4Vc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLitePlp4Vc.Location = New System.Drawing.Point(6, 242)
        Me.pnlLitePlp4Vc.Name = "pnlLitePlp4Vc"
        Me.pnlLitePlp4Vc.PreventMouseWheelScroll = False
        Me.pnlLitePlp4Vc.Size = New System.Drawing.Size(25, 13)
        Me.pnlLitePlp4Vc.TabIndex = 480
        Me.pnlLitePlp4Vc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlLitePlp4Vc.TextMarginHorizontal = 1
        Me.pnlLitePlp4Vc.TextMarginVertical = -1
        Me.pnlLitePlp4Vc.Visible = False
        '
        'pnlLitePlp3Vc
        '
        Me.pnlLitePlp3Vc.BackColor = System.Drawing.Color.Khaki
        Me.pnlLitePlp3Vc.BlendFactor = 1.0!
        Me.pnlLitePlp3Vc.BlendPosition = 0.5!
        Me.pnlLitePlp3Vc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLitePlp3Vc.BorderWidth = 1.0!
        Me.pnlLitePlp3Vc.Curvature = 3
        Me.pnlLitePlp3Vc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLitePlp3Vc.Location = New System.Drawing.Point(6, 224)
        Me.pnlLitePlp3Vc.Name = "pnlLitePlp3Vc"
        Me.pnlLitePlp3Vc.PreventMouseWheelScroll = False
        Me.pnlLitePlp3Vc.Size = New System.Drawing.Size(25, 13)
        Me.pnlLitePlp3Vc.TabIndex = 479
        Me.pnlLitePlp3Vc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlLitePlp3Vc.TextMarginHorizontal = 1
        Me.pnlLitePlp3Vc.TextMarginVertical = -1
        Me.pnlLitePlp3Vc.Visible = False
        '
        'pnlLitePlp2Vc
        '
        Me.pnlLitePlp2Vc.BackColor = System.Drawing.Color.Khaki
        Me.pnlLitePlp2Vc.BlendFactor = 1.0!
        Me.pnlLitePlp2Vc.BlendPosition = 0.5!
        Me.pnlLitePlp2Vc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLitePlp2Vc.BorderWidth = 1.0!
        Me.pnlLitePlp2Vc.Curvature = 3
        Me.pnlLitePlp2Vc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLitePlp2Vc.Location = New System.Drawing.Point(6, 206)
        Me.pnlLitePlp2Vc.Name = "pnlLitePlp2Vc"
        Me.pnlLitePlp2Vc.PreventMouseWheelScroll = False
        Me.pnlLitePlp2Vc.Size = New System.Drawing.Size(25, 13)
        Me.pnlLitePlp2Vc.TabIndex = 478
        Me.pnlLitePlp2Vc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlLitePlp2Vc.TextMarginHorizontal = 1
        Me.pnlLitePlp2Vc.TextMarginVertical = -1
        Me.pnlLitePlp2Vc.Visible = False
        '
        'pnlLitePlp1Vc
        '
        Me.pnlLitePlp1Vc.BackColor = System.Drawing.Color.Khaki
        Me.pnlLitePlp1Vc.BlendFactor = 1.0!
        Me.pnlLitePlp1Vc.BlendPosition = 0.5!
        Me.pnlLitePlp1Vc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLitePlp1Vc.BorderWidth = 1.0!
        Me.pnlLitePlp1Vc.Curvature = 3
        Me.pnlLitePlp1Vc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLitePlp1Vc.Location = New System.Drawing.Point(6, 188)
        Me.pnlLitePlp1Vc.Name = "pnlLitePlp1Vc"
        Me.pnlLitePlp1Vc.PreventMouseWheelScroll = False
        Me.pnlLitePlp1Vc.Size = New System.Drawing.Size(25, 13)
        Me.pnlLitePlp1Vc.TabIndex = 477
        Me.pnlLitePlp1Vc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlLitePlp1Vc.TextMarginHorizontal = 1
        Me.pnlLitePlp1Vc.TextMarginVertical = -1
        Me.pnlLitePlp1Vc.Visible = False
        '
        'MyShapeControl20
        '
        Me.MyShapeControl20.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl20.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl20.BorderWidth = 4
        Me.MyShapeControl20.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl20.Location = New System.Drawing.Point(35, 288)
        Me.MyShapeControl20.Name = "MyShapeControl20"
        Me.MyShapeControl20.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me.MyShapeControl20.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl20.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl20.TabIndex = 476
        Me.MyShapeControl20.UseGradient = False
        '
        'pnlLitePlp
        '
        Me.pnlLitePlp.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlLitePlp.BlendFactor = 1.0!
        Me.pnlLitePlp.BlendPosition = 0.5!
        Me.pnlLitePlp.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlLitePlp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLitePlp.BorderWidth = 1.5!
        Me.pnlLitePlp.Controls.Add(Me.pnlLiteIndicator)
        Me.pnlLitePlp.Controls.Add(Me.sbtLitePlp)
        Me.pnlLitePlp.Controls.Add(Me.MyShapeControl1)
        Me.pnlLitePlp.Controls.Add(Me.MyShapeControl2)
        Me.pnlLitePlp.Controls.Add(Me.StateLabel5)
        Me.pnlLitePlp.Controls.Add(Me.StateLabel6)
        Me.pnlLitePlp.Controls.Add(Me.MyShapeControl3)
        Me.pnlLitePlp.Controls.Add(Me.StateLabel7)
        Me.pnlLitePlp.Controls.Add(Me.StateLabel8)
        Me.pnlLitePlp.Controls.Add(Me.MyShapeControl4)
        Me.pnlLitePlp.Controls.Add(Me.StateLabel9)
        Me.pnlLitePlp.Controls.Add(Me.StateLabel10)
        Me.pnlLitePlp.Controls.Add(Me.MyShapeControl5)
        Me.pnlLitePlp.Controls.Add(Me.StateLabel11)
        Me.pnlLitePlp.Controls.Add(Me.StateLabel12)
        Me.pnlLitePlp.Controls.Add(Me.MyShapeControl6)
        Me.pnlLitePlp.Controls.Add(Me.StateLabel13)
        Me.pnlLitePlp.Controls.Add(Me.StateLabel14)
        Me.pnlLitePlp.Controls.Add(Me.MyShapeControl7)
        Me.pnlLitePlp.Controls.Add(Me.StateLabel15)
        Me.pnlLitePlp.Controls.Add(Me.StateLabel16)
        Me.pnlLitePlp.Curvature = 4
        Me.pnlLitePlp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLitePlp.Location = New System.Drawing.Point(45, 169)
        Me.pnlLitePlp.Name = "pnlLitePlp"
        Me.pnlLitePlp.PreventMouseWheelScroll = False
        Me.pnlLitePlp.Size = New System.Drawing.Size(232, 138)
        Me.pnlLitePlp.TabIndex = 472
        Me.pnlLitePlp.Text = "LITE Physical Layer Pipe"
        Me.pnlLitePlp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlLitePlp.TextMarginHorizontal = 0
        Me.pnlLitePlp.TextMarginVertical = 6
        '
        'pnlLiteIndicator
        '
        Me.pnlLiteIndicator.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLiteIndicator.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlLiteIndicator.BackColor2 = System.Drawing.Color.DarkGray
        Me.pnlLiteIndicator.BlendFactor = 1.0!
        Me.pnlLiteIndicator.BlendPosition = 0.5!
        Me.pnlLiteIndicator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLiteIndicator.BorderWidth = 1.0!
        Me.pnlLiteIndicator.Curvature = 5
        Me.pnlLiteIndicator.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLiteIndicator.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.pnlLiteIndicator.Location = New System.Drawing.Point(213, 7)
        Me.pnlLiteIndicator.Name = "pnlLiteIndicator"
        Me.pnlLiteIndicator.PreventMouseWheelScroll = False
        Me.pnlLiteIndicator.Size = New System.Drawing.Size(11, 11)
        Me.pnlLiteIndicator.TabIndex = 485
        Me.pnlLiteIndicator.Text = "SFN"
        Me.pnlLiteIndicator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlLiteIndicator.TextMarginHorizontal = 1
        Me.pnlLiteIndicator.TextMarginVertical = -1
        '
        'sbtLitePlp
        '
        Me.sbtLitePlp.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbtLitePlp.Image = CType(resources.GetObject("sbtLitePlp.Image"), System.Drawing.Image)
        Me.sbtLitePlp.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtLitePlp.Location = New System.Drawing.Point(5, 5)
        Me.sbtLitePlp.Name = "sbtLitePlp"
        Me.sbtLitePlp.Size = New System.Drawing.Size(18, 15)
        Me.sbtLitePlp.TabIndex = 458
        Me.sbtLitePlp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtLitePlp.TextMarginHorizontal = 0
        Me.sbtLitePlp.TextMarginVertical = 0
        '
        'MyShapeControl1
        '
        Me.MyShapeControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl1.BorderColor = System.Drawing.Color.DimGray
        Me.MyShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl1.BorderWidth = 3
        Me.MyShapeControl1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl1.Location = New System.Drawing.Point(6, 23)
        Me.MyShapeControl1.Name = "MyShapeControl1"
        Me.MyShapeControl1.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl1.Size = New System.Drawing.Size(220, 1)
        Me.MyShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl1.TabIndex = 348
        Me.MyShapeControl1.UseGradient = False
        '
        'MyShapeControl2
        '
        Me.MyShapeControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl2.BorderColor = System.Drawing.Color.DimGray
        Me.MyShapeControl2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl2.BorderWidth = 3
        Me.MyShapeControl2.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl2.Location = New System.Drawing.Point(6, 131)
        Me.MyShapeControl2.Name = "MyShapeControl2"
        Me.MyShapeControl2.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl2.Size = New System.Drawing.Size(220, 1)
        Me.MyShapeControl2.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl2.TabIndex = 343
        Me.MyShapeControl2.UseGradient = False
        '
        'StateLabel5
        '
        Me.StateLabel5.BackColor = System.Drawing.Color.Transparent
        Me.StateLabel5.BlendFactor = 1.0!
        Me.StateLabel5.BlendPosition = 0.5!
        Me.StateLabel5.BorderWidth = 1.0!
        Me.StateLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel5.Location = New System.Drawing.Point(145, 116)
        Me.StateLabel5.Name = "StateLabel5"
        Me.StateLabel5.PreventMouseWheelScroll = False
        Me.StateLabel5.ShowAsNormalLabel = True
        Me.StateLabel5.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel5.TabIndex = 342
        Me.StateLabel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel5.TextMarginHorizontal = 0
        Me.StateLabel5.TextMarginVertical = 0
        Me.StateLabel5.VarName = "LITE PLP Rate 6"
        '
        'StateLabel6
        '
        Me.StateLabel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel6.Location = New System.Drawing.Point(7, 116)
        Me.StateLabel6.Name = "StateLabel6"
        Me.StateLabel6.Size = New System.Drawing.Size(136, 14)
        Me.StateLabel6.TabIndex = 341
        Me.StateLabel6.VarName = "LITE In State 6"
        '
        'MyShapeControl3
        '
        Me.MyShapeControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl3.BorderColor = System.Drawing.Color.DimGray
        Me.MyShapeControl3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl3.BorderWidth = 3
        Me.MyShapeControl3.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl3.Location = New System.Drawing.Point(6, 113)
        Me.MyShapeControl3.Name = "MyShapeControl3"
        Me.MyShapeControl3.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl3.Size = New System.Drawing.Size(220, 1)
        Me.MyShapeControl3.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl3.TabIndex = 339
        Me.MyShapeControl3.UseGradient = False
        '
        'StateLabel7
        '
        Me.StateLabel7.BackColor = System.Drawing.Color.Transparent
        Me.StateLabel7.BlendFactor = 1.0!
        Me.StateLabel7.BlendPosition = 0.5!
        Me.StateLabel7.BorderWidth = 1.0!
        Me.StateLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel7.Location = New System.Drawing.Point(145, 98)
        Me.StateLabel7.Name = "StateLabel7"
        Me.StateLabel7.PreventMouseWheelScroll = False
        Me.StateLabel7.ShowAsNormalLabel = True
        Me.StateLabel7.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel7.TabIndex = 338
        Me.StateLabel7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel7.TextMarginHorizontal = 0
        Me.StateLabel7.TextMarginVertical = 0
        Me.StateLabel7.VarName = "LITE PLP Rate 5"
        '
        'StateLabel8
        '
        Me.StateLabel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel8.Location = New System.Drawing.Point(7, 98)
        Me.StateLabel8.Name = "StateLabel8"
        Me.StateLabel8.Size = New System.Drawing.Size(136, 14)
        Me.StateLabel8.TabIndex = 337
        Me.StateLabel8.VarName = "LITE In State 5"
        '
        'MyShapeControl4
        '
        Me.MyShapeControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl4.BorderColor = System.Drawing.Color.DimGray
        Me.MyShapeControl4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl4.BorderWidth = 3
        Me.MyShapeControl4.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl4.Location = New System.Drawing.Point(6, 95)
        Me.MyShapeControl4.Name = "MyShapeControl4"
        Me.MyShapeControl4.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl4.Size = New System.Drawing.Size(220, 1)
        Me.MyShapeControl4.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl4.TabIndex = 335
        Me.MyShapeControl4.UseGradient = False
        '
        'StateLabel9
        '
        Me.StateLabel9.BackColor = System.Drawing.Color.Transparent
        Me.StateLabel9.BlendFactor = 1.0!
        Me.StateLabel9.BlendPosition = 0.5!
        Me.StateLabel9.BorderWidth = 1.0!
        Me.StateLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel9.Location = New System.Drawing.Point(145, 80)
        Me.StateLabel9.Name = "StateLabel9"
        Me.StateLabel9.PreventMouseWheelScroll = False
        Me.StateLabel9.ShowAsNormalLabel = True
        Me.StateLabel9.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel9.TabIndex = 334
        Me.StateLabel9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel9.TextMarginHorizontal = 0
        Me.StateLabel9.TextMarginVertical = 0
        Me.StateLabel9.VarName = "LITE PLP Rate 4"
        '
        'StateLabel10
        '
        Me.StateLabel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel10.Location = New System.Drawing.Point(7, 80)
        Me.StateLabel10.Name = "StateLabel10"
        Me.StateLabel10.Size = New System.Drawing.Size(136, 14)
        Me.StateLabel10.TabIndex = 333
        Me.StateLabel10.VarName = "LITE In State 4"
        '
        'MyShapeControl5
        '
        Me.MyShapeControl5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl5.BorderColor = System.Drawing.Color.DimGray
        Me.MyShapeControl5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl5.BorderWidth = 3
        Me.MyShapeControl5.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl5.Location = New System.Drawing.Point(6, 77)
        Me.MyShapeControl5.Name = "MyShapeControl5"
        Me.MyShapeControl5.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl5.Size = New System.Drawing.Size(220, 1)
        Me.MyShapeControl5.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl5.TabIndex = 331
        Me.MyShapeControl5.UseGradient = False
        '
        'StateLabel11
        '
        Me.StateLabel11.BackColor = System.Drawing.Color.Transparent
        Me.StateLabel11.BlendFactor = 1.0!
        Me.StateLabel11.BlendPosition = 0.5!
        Me.StateLabel11.BorderWidth = 1.0!
        Me.StateLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel11.Location = New System.Drawing.Point(145, 62)
        Me.StateLabel11.Name = "StateLabel11"
        Me.StateLabel11.PreventMouseWheelScroll = False
        Me.StateLabel11.ShowAsNormalLabel = True
        Me.StateLabel11.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel11.TabIndex = 330
        Me.StateLabel11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel11.TextMarginHorizontal = 0
        Me.StateLabel11.TextMarginVertical = 0
        Me.StateLabel11.VarName = "LITE PLP Rate 3"
        '
        'StateLabel12
        '
        Me.StateLabel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel12.Location = New System.Drawing.Point(7, 62)
        Me.StateLabel12.Name = "StateLabel12"
        Me.StateLabel12.Size = New System.Drawing.Size(136, 14)
        Me.StateLabel12.TabIndex = 329
        Me.StateLabel12.VarName = "LITE In State 3"
        '
        'MyShapeControl6
        '
        Me.MyShapeControl6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl6.BorderColor = System.Drawing.Color.DimGray
        Me.MyShapeControl6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl6.BorderWidth = 3
        Me.MyShapeControl6.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl6.Location = New System.Drawing.Point(6, 59)
        Me.MyShapeControl6.Name = "MyShapeControl6"
        Me.MyShapeControl6.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl6.Size = New System.Drawing.Size(220, 1)
        Me.MyShapeControl6.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl6.TabIndex = 327
        Me.MyShapeControl6.UseGradient = False
        '
        'StateLabel13
        '
        Me.StateLabel13.BackColor = System.Drawing.Color.Transparent
        Me.StateLabel13.BlendFactor = 1.0!
        Me.StateLabel13.BlendPosition = 0.5!
        Me.StateLabel13.BorderWidth = 1.0!
        Me.StateLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel13.Location = New System.Drawing.Point(145, 44)
        Me.StateLabel13.Name = "StateLabel13"
        Me.StateLabel13.PreventMouseWheelScroll = False
        Me.StateLabel13.ShowAsNormalLabel = True
        Me.StateLabel13.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel13.TabIndex = 326
        Me.StateLabel13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel13.TextMarginHorizontal = 0
        Me.StateLabel13.TextMarginVertical = 0
        Me.StateLabel13.VarName = "LITE PLP Rate 2"
        '
        'StateLabel14
        '
        Me.StateLabel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel14.Location = New System.Drawing.Point(7, 44)
        Me.StateLabel14.Name = "StateLabel14"
        Me.StateLabel14.Size = New System.Drawing.Size(136, 14)
        Me.StateLabel14.TabIndex = 325
        Me.StateLabel14.VarName = "LITE In State 2"
        '
        'MyShapeControl7
        '
        Me.MyShapeControl7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyShapeControl7.BorderColor = System.Drawing.Color.DimGray
        Me.MyShapeControl7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl7.BorderWidth = 3
        Me.MyShapeControl7.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl7.Location = New System.Drawing.Point(6, 41)
        Me.MyShapeControl7.Name = "MyShapeControl7"
        Me.MyShapeControl7.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl7.Size = New System.Drawing.Size(220, 1)
        Me.MyShapeControl7.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl7.TabIndex = 323
        Me.MyShapeControl7.UseGradient = False
        '
        'StateLabel15
        '
        Me.StateLabel15.BackColor = System.Drawing.Color.Transparent
        Me.StateLabel15.BlendFactor = 1.0!
        Me.StateLabel15.BlendPosition = 0.5!
        Me.StateLabel15.BorderWidth = 1.0!
        Me.StateLabel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel15.Location = New System.Drawing.Point(145, 26)
        Me.StateLabel15.Name = "StateLabel15"
        Me.StateLabel15.PreventMouseWheelScroll = False
        Me.StateLabel15.ShowAsNormalLabel = True
        Me.StateLabel15.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel15.TabIndex = 322
        Me.StateLabel15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel15.TextMarginHorizontal = 0
        Me.StateLabel15.TextMarginVertical = 0
        Me.StateLabel15.VarName = "LITE PLP Rate 1"
        '
        'StateLabel16
        '
        Me.StateLabel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel16.Location = New System.Drawing.Point(7, 26)
        Me.StateLabel16.Name = "StateLabel16"
        Me.StateLabel16.Size = New System.Drawing.Size(136, 14)
        Me.StateLabel16.TabIndex = 314
        Me.StateLabel16.VarName = "LITE In State 1"
        '
        'MyShapeControl21
        '
        Me.MyShapeControl21.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl21.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl21.BorderWidth = 4
        Me.MyShapeControl21.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl21.Location = New System.Drawing.Point(35, 270)
        Me.MyShapeControl21.Name = "MyShapeControl21"
        Me.MyShapeControl21.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me.MyShapeControl21.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl21.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl21.TabIndex = 475
        Me.MyShapeControl21.UseGradient = False
        '
        'pnlBasePlp6Vc
        '
        Me.pnlBasePlp6Vc.BackColor = System.Drawing.Color.Khaki
        Me.pnlBasePlp6Vc.BlendFactor = 1.0!
        Me.pnlBasePlp6Vc.BlendPosition = 0.5!
        Me.pnlBasePlp6Vc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBasePlp6Vc.BorderWidth = 1.0!
        Me.pnlBasePlp6Vc.Curvature = 3
        Me.pnlBasePlp6Vc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBasePlp6Vc.Location = New System.Drawing.Point(6, 136)
        Me.pnlBasePlp6Vc.Name = "pnlBasePlp6Vc"
        Me.pnlBasePlp6Vc.PreventMouseWheelScroll = False
        Me.pnlBasePlp6Vc.Size = New System.Drawing.Size(25, 13)
        Me.pnlBasePlp6Vc.TabIndex = 471
        Me.pnlBasePlp6Vc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlBasePlp6Vc.TextMarginHorizontal = 1
        Me.pnlBasePlp6Vc.TextMarginVertical = -1
        Me.pnlBasePlp6Vc.Visible = False
        '
        'MyShapeControl22
        '
        Me.MyShapeControl22.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl22.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl22.BorderWidth = 4
        Me.MyShapeControl22.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl22.Location = New System.Drawing.Point(35, 252)
        Me.MyShapeControl22.Name = "MyShapeControl22"
        Me.MyShapeControl22.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me.MyShapeControl22.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl22.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl22.TabIndex = 474
        Me.MyShapeControl22.UseGradient = False
        '
        'pnlBasePlp5Vc
        '
        Me.pnlBasePlp5Vc.BackColor = System.Drawing.Color.Khaki
        Me.pnlBasePlp5Vc.BlendFactor = 1.0!
        Me.pnlBasePlp5Vc.BlendPosition = 0.5!
        Me.pnlBasePlp5Vc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBasePlp5Vc.BorderWidth = 1.0!
        Me.pnlBasePlp5Vc.Curvature = 3
        Me.pnlBasePlp5Vc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBasePlp5Vc.Location = New System.Drawing.Point(6, 118)
        Me.pnlBasePlp5Vc.Name = "pnlBasePlp5Vc"
        Me.pnlBasePlp5Vc.PreventMouseWheelScroll = False
        Me.pnlBasePlp5Vc.Size = New System.Drawing.Size(25, 13)
        Me.pnlBasePlp5Vc.TabIndex = 470
        Me.pnlBasePlp5Vc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlBasePlp5Vc.TextMarginHorizontal = 1
        Me.pnlBasePlp5Vc.TextMarginVertical = -1
        Me.pnlBasePlp5Vc.Visible = False
        '
        'MyShapeControl23
        '
        Me.MyShapeControl23.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl23.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl23.BorderWidth = 4
        Me.MyShapeControl23.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl23.Location = New System.Drawing.Point(35, 234)
        Me.MyShapeControl23.Name = "MyShapeControl23"
        Me.MyShapeControl23.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me.MyShapeControl23.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl23.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl23.TabIndex = 473
        Me.MyShapeControl23.UseGradient = False
        '
        'pnlBasePlp4Vc
        '
        Me.pnlBasePlp4Vc.BackColor = System.Drawing.Color.Khaki
        Me.pnlBasePlp4Vc.BlendFactor = 1.0!
        Me.pnlBasePlp4Vc.BlendPosition = 0.5!
        Me.pnlBasePlp4Vc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBasePlp4Vc.BorderWidth = 1.0!
        Me.pnlBasePlp4Vc.Curvature = 3
        Me.pnlBasePlp4Vc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBasePlp4Vc.Location = New System.Drawing.Point(6, 100)
        Me.pnlBasePlp4Vc.Name = "pnlBasePlp4Vc"
        Me.pnlBasePlp4Vc.PreventMouseWheelScroll = False
        Me.pnlBasePlp4Vc.Size = New System.Drawing.Size(25, 13)
        Me.pnlBasePlp4Vc.TabIndex = 469
        Me.pnlBasePlp4Vc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlBasePlp4Vc.TextMarginHorizontal = 1
        Me.pnlBasePlp4Vc.TextMarginVertical = -1
        Me.pnlBasePlp4Vc.Visible = False
        '
        'MyShapeControl24
        '
        Me.MyShapeControl24.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl24.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl24.BorderWidth = 4
        Me.MyShapeControl24.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl24.Location = New System.Drawing.Point(35, 216)
        Me.MyShapeControl24.Name = "MyShapeControl24"
        Me.MyShapeControl24.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me.MyShapeControl24.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl24.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl24.TabIndex = 472
        Me.MyShapeControl24.UseGradient = False
        '
        'pnlBasePlp3Vc
        '
        Me.pnlBasePlp3Vc.BackColor = System.Drawing.Color.Khaki
        Me.pnlBasePlp3Vc.BlendFactor = 1.0!
        Me.pnlBasePlp3Vc.BlendPosition = 0.5!
        Me.pnlBasePlp3Vc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBasePlp3Vc.BorderWidth = 1.0!
        Me.pnlBasePlp3Vc.Curvature = 3
        Me.pnlBasePlp3Vc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBasePlp3Vc.Location = New System.Drawing.Point(6, 82)
        Me.pnlBasePlp3Vc.Name = "pnlBasePlp3Vc"
        Me.pnlBasePlp3Vc.PreventMouseWheelScroll = False
        Me.pnlBasePlp3Vc.Size = New System.Drawing.Size(25, 13)
        Me.pnlBasePlp3Vc.TabIndex = 468
        Me.pnlBasePlp3Vc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlBasePlp3Vc.TextMarginHorizontal = 1
        Me.pnlBasePlp3Vc.TextMarginVertical = -1
        Me.pnlBasePlp3Vc.Visible = False
        '
        'MyShapeControl25
        '
        Me.MyShapeControl25.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl25.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl25.BorderWidth = 4
        Me.MyShapeControl25.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl25.Location = New System.Drawing.Point(35, 198)
        Me.MyShapeControl25.Name = "MyShapeControl25"
        Me.MyShapeControl25.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me.MyShapeControl25.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl25.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl25.TabIndex = 471
        Me.MyShapeControl25.UseGradient = False
        '
        'pnlBasePlp2Vc
        '
        Me.pnlBasePlp2Vc.BackColor = System.Drawing.Color.Khaki
        Me.pnlBasePlp2Vc.BlendFactor = 1.0!
        Me.pnlBasePlp2Vc.BlendPosition = 0.5!
        Me.pnlBasePlp2Vc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBasePlp2Vc.BorderWidth = 1.0!
        Me.pnlBasePlp2Vc.Curvature = 3
        Me.pnlBasePlp2Vc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBasePlp2Vc.Location = New System.Drawing.Point(6, 64)
        Me.pnlBasePlp2Vc.Name = "pnlBasePlp2Vc"
        Me.pnlBasePlp2Vc.PreventMouseWheelScroll = False
        Me.pnlBasePlp2Vc.Size = New System.Drawing.Size(25, 13)
        Me.pnlBasePlp2Vc.TabIndex = 467
        Me.pnlBasePlp2Vc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlBasePlp2Vc.TextMarginHorizontal = 1
        Me.pnlBasePlp2Vc.TextMarginVertical = -1
        Me.pnlBasePlp2Vc.Visible = False
        '
        'MyShapeControl13
        '
        Me.MyShapeControl13.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl13.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl13.BorderWidth = 4
        Me.MyShapeControl13.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl13.Location = New System.Drawing.Point(35, 146)
        Me.MyShapeControl13.Name = "MyShapeControl13"
        Me.MyShapeControl13.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me.MyShapeControl13.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl13.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl13.TabIndex = 466
        Me.MyShapeControl13.UseGradient = False
        '
        'MyShapeControl12
        '
        Me.MyShapeControl12.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl12.BorderWidth = 4
        Me.MyShapeControl12.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl12.Location = New System.Drawing.Point(35, 128)
        Me.MyShapeControl12.Name = "MyShapeControl12"
        Me.MyShapeControl12.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me.MyShapeControl12.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl12.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl12.TabIndex = 465
        Me.MyShapeControl12.UseGradient = False
        '
        '_ShapeControl41
        '
        Me._ShapeControl41.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl41.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl41.BorderWidth = 4
        Me._ShapeControl41.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl41.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl41.Location = New System.Drawing.Point(81, 372)
        Me._ShapeControl41.Name = "_ShapeControl41"
        Me._ShapeControl41.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me._ShapeControl41.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl41.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl41.TabIndex = 456
        Me._ShapeControl41.UseGradient = False
        '
        'MyShapeControl11
        '
        Me.MyShapeControl11.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl11.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl11.BorderWidth = 4
        Me.MyShapeControl11.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl11.Location = New System.Drawing.Point(35, 110)
        Me.MyShapeControl11.Name = "MyShapeControl11"
        Me.MyShapeControl11.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me.MyShapeControl11.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl11.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl11.TabIndex = 464
        Me.MyShapeControl11.UseGradient = False
        '
        'pnlBasePlp1Vc
        '
        Me.pnlBasePlp1Vc.BackColor = System.Drawing.Color.Khaki
        Me.pnlBasePlp1Vc.BlendFactor = 1.0!
        Me.pnlBasePlp1Vc.BlendPosition = 0.5!
        Me.pnlBasePlp1Vc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBasePlp1Vc.BorderWidth = 1.0!
        Me.pnlBasePlp1Vc.Curvature = 3
        Me.pnlBasePlp1Vc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBasePlp1Vc.Location = New System.Drawing.Point(6, 46)
        Me.pnlBasePlp1Vc.Name = "pnlBasePlp1Vc"
        Me.pnlBasePlp1Vc.PreventMouseWheelScroll = False
        Me.pnlBasePlp1Vc.Size = New System.Drawing.Size(25, 13)
        Me.pnlBasePlp1Vc.TabIndex = 463
        Me.pnlBasePlp1Vc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlBasePlp1Vc.TextMarginHorizontal = 1
        Me.pnlBasePlp1Vc.TextMarginVertical = -1
        Me.pnlBasePlp1Vc.Visible = False
        '
        'MyShapeControl10
        '
        Me.MyShapeControl10.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl10.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl10.BorderWidth = 4
        Me.MyShapeControl10.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl10.Location = New System.Drawing.Point(35, 92)
        Me.MyShapeControl10.Name = "MyShapeControl10"
        Me.MyShapeControl10.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me.MyShapeControl10.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl10.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl10.TabIndex = 462
        Me.MyShapeControl10.UseGradient = False
        '
        'MyShapeControl9
        '
        Me.MyShapeControl9.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl9.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl9.BorderWidth = 4
        Me.MyShapeControl9.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl9.Location = New System.Drawing.Point(35, 74)
        Me.MyShapeControl9.Name = "MyShapeControl9"
        Me.MyShapeControl9.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me.MyShapeControl9.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl9.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl9.TabIndex = 461
        Me.MyShapeControl9.UseGradient = False
        '
        'MyShapeControl8
        '
        Me.MyShapeControl8.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl8.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl8.BorderWidth = 4
        Me.MyShapeControl8.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl8.Location = New System.Drawing.Point(35, 56)
        Me.MyShapeControl8.Name = "MyShapeControl8"
        Me.MyShapeControl8.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me.MyShapeControl8.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl8.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl8.TabIndex = 460
        Me.MyShapeControl8.UseGradient = False
        '
        'sbtGateway
        '
        Me.sbtGateway.BackColor = System.Drawing.Color.SandyBrown
        Me.sbtGateway.Image = CType(resources.GetObject("sbtGateway.Image"), System.Drawing.Image)
        Me.sbtGateway.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtGateway.Location = New System.Drawing.Point(7, 5)
        Me.sbtGateway.Name = "sbtGateway"
        Me.sbtGateway.Size = New System.Drawing.Size(18, 15)
        Me.sbtGateway.TabIndex = 457
        Me.sbtGateway.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtGateway.TextMarginHorizontal = 0
        Me.sbtGateway.TextMarginVertical = 0
        '
        'StateLabel44
        '
        Me.StateLabel44.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel44.BlendFactor = 1.0!
        Me.StateLabel44.BlendPosition = 0.5!
        Me.StateLabel44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel44.BorderWidth = 1.0!
        Me.StateLabel44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel44.Location = New System.Drawing.Point(28, 320)
        Me.StateLabel44.Name = "StateLabel44"
        Me.StateLabel44.PreventMouseWheelScroll = False
        Me.StateLabel44.ShowAsNormalLabel = False
        Me.StateLabel44.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel44.TabIndex = 306
        Me.StateLabel44.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel44.TextMarginHorizontal = 0
        Me.StateLabel44.TextMarginVertical = 0
        Me.StateLabel44.VarName = "Out Rate"
        '
        'pnlBasePlp
        '
        Me.pnlBasePlp.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlBasePlp.BlendFactor = 1.0!
        Me.pnlBasePlp.BlendPosition = 0.5!
        Me.pnlBasePlp.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlBasePlp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBasePlp.BorderWidth = 1.5!
        Me.pnlBasePlp.Controls.Add(Me.pnlBaseIndicator)
        Me.pnlBasePlp.Controls.Add(Me.sbtBasePlp)
        Me.pnlBasePlp.Controls.Add(Me._ShapeControl27)
        Me.pnlBasePlp.Controls.Add(Me._ShapeControl29)
        Me.pnlBasePlp.Controls.Add(Me.StateLabel34)
        Me.pnlBasePlp.Controls.Add(Me.StateLabel35)
        Me.pnlBasePlp.Controls.Add(Me._ShapeControl30)
        Me.pnlBasePlp.Controls.Add(Me.StateLabel37)
        Me.pnlBasePlp.Controls.Add(Me.StateLabel38)
        Me.pnlBasePlp.Controls.Add(Me._ShapeControl31)
        Me.pnlBasePlp.Controls.Add(Me.StateLabel39)
        Me.pnlBasePlp.Controls.Add(Me.StateLabel40)
        Me.pnlBasePlp.Controls.Add(Me._ShapeControl32)
        Me.pnlBasePlp.Controls.Add(Me.StateLabel32)
        Me.pnlBasePlp.Controls.Add(Me.StateLabel33)
        Me.pnlBasePlp.Controls.Add(Me._ShapeControl39)
        Me.pnlBasePlp.Controls.Add(Me.StateLabel30)
        Me.pnlBasePlp.Controls.Add(Me.StateLabel31)
        Me.pnlBasePlp.Controls.Add(Me._ShapeControl40)
        Me.pnlBasePlp.Controls.Add(Me.StateLabel36)
        Me.pnlBasePlp.Controls.Add(Me.StateLabel43)
        Me.pnlBasePlp.Curvature = 4
        Me.pnlBasePlp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBasePlp.Location = New System.Drawing.Point(45, 27)
        Me.pnlBasePlp.Name = "pnlBasePlp"
        Me.pnlBasePlp.PreventMouseWheelScroll = False
        Me.pnlBasePlp.Size = New System.Drawing.Size(232, 138)
        Me.pnlBasePlp.TabIndex = 307
        Me.pnlBasePlp.Text = "BASE Physical Layer Pipe"
    End Sub

End Class
