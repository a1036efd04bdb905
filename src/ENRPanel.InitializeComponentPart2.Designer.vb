Partial Class ENRPanel
    Inherits GraphicPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ENRPanel))
        Me.MyPanel28.Name() = "MyPanel28"
        Me.MyPanel28.PreventMouseWheelScroll = False
        Me.MyPanel28.Size = New System.Drawing.Size(26, 86)
        Me.MyPanel28.TabIndex() = 720
        Me.MyPanel28.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel28.TextMarginHorizontal = 0
        Me.MyPanel28.TextMarginVertical = 0
        '
        'rdbVideoTestHdEnc1
        '
        Me.rdbVideoTestHdEnc1.AutoSize() = True
        Me.rdbVideoTestHdEnc1.Location() = New System.Drawing.Point(7, 66)
        Me.rdbVideoTestHdEnc1.Name() = "rdbVideoTestHdEnc1"
        Me.rdbVideoTestHdEnc1.Size() = New System.Drawing.Size(14, 13)
        Me.rdbVideoTestHdEnc1.TabIndex() = 722
        Me.rdbVideoTestHdEnc1.UseVisualStyleBackColor() = True
        '
        'rdbVideoTestSdEnc1
        '
        Me.rdbVideoTestSdEnc1.AutoSize() = True
        Me.rdbVideoTestSdEnc1.Location() = New System.Drawing.Point(7, 46)
        Me.rdbVideoTestSdEnc1.Name() = "rdbVideoTestSdEnc1"
        Me.rdbVideoTestSdEnc1.Size() = New System.Drawing.Size(14, 13)
        Me.rdbVideoTestSdEnc1.TabIndex() = 721
        Me.rdbVideoTestSdEnc1.UseVisualStyleBackColor() = True
        '
        'rdbSfp4Enc1
        '
        Me.rdbSfp4Enc1.AutoSize() = True
        Me.rdbSfp4Enc1.Location() = New System.Drawing.Point(7, 26)
        Me.rdbSfp4Enc1.Name() = "rdbSfp4Enc1"
        Me.rdbSfp4Enc1.Size() = New System.Drawing.Size(14, 13)
        Me.rdbSfp4Enc1.TabIndex() = 720
        Me.rdbSfp4Enc1.UseVisualStyleBackColor() = True
        '
        'rdbSfp3Enc1
        '
        Me.rdbSfp3Enc1.AutoSize() = True
        Me.rdbSfp3Enc1.Location() = New System.Drawing.Point(7, 6)
        Me.rdbSfp3Enc1.Name() = "rdbSfp3Enc1"
        Me.rdbSfp3Enc1.Size() = New System.Drawing.Size(14, 13)
        Me.rdbSfp3Enc1.TabIndex() = 719
        Me.rdbSfp3Enc1.UseVisualStyleBackColor() = True
        '
        'MyShapeControl11
        '
        Me.MyShapeControl11.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl11.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl11.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl11.BorderWidth() = 3
        Me.MyShapeControl11.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl11.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl11.Location() = New System.Drawing.Point(800, 149)
        Me.MyShapeControl11.Name() = "MyShapeControl11"
        Me.MyShapeControl11.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.MyShapeControl11.Size() = New System.Drawing.Size(15, 1)
        Me.MyShapeControl11.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl11.TabIndex() = 717
        Me.MyShapeControl11.UseGradient() = False
        '
        'MyShapeControl10
        '
        Me.MyShapeControl10.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl10.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl10.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl10.BorderWidth() = 3
        Me.MyShapeControl10.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl10.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl10.Location() = New System.Drawing.Point(800, 119)
        Me.MyShapeControl10.Name() = "MyShapeControl10"
        Me.MyShapeControl10.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.MyShapeControl10.Size() = New System.Drawing.Size(15, 1)
        Me.MyShapeControl10.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl10.TabIndex() = 716
        Me.MyShapeControl10.UseGradient() = False
        '
        'MyShapeControl9
        '
        Me.MyShapeControl9.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl9.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl9.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl9.BorderWidth() = 4
        Me.MyShapeControl9.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl9.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl9.Location() = New System.Drawing.Point(815, 95)
        Me.MyShapeControl9.Name() = "MyShapeControl9"
        Me.MyShapeControl9.Shape() = CType(7, MyControls.ShapeControl.ShapeType)
        Me.MyShapeControl9.Size() = New System.Drawing.Size(9, 8)
        Me.MyShapeControl9.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl9.TabIndex() = 715
        Me.MyShapeControl9.UseGradient() = False
        '
        'MyShapeControl8
        '
        Me.MyShapeControl8.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl8.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl8.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl8.BorderWidth() = 3
        Me.MyShapeControl8.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl8.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl8.Location() = New System.Drawing.Point(800, 99)
        Me.MyShapeControl8.Name() = "MyShapeControl8"
        Me.MyShapeControl8.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.MyShapeControl8.Size() = New System.Drawing.Size(15, 1)
        Me.MyShapeControl8.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl8.TabIndex() = 714
        Me.MyShapeControl8.UseGradient() = False
        '
        'MyShapeControl7
        '
        Me.MyShapeControl7.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl7.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl7.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl7.BorderWidth() = 4
        Me.MyShapeControl7.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl7.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl7.Location() = New System.Drawing.Point(754, 426)
        Me.MyShapeControl7.Name() = "MyShapeControl7"
        Me.MyShapeControl7.Shape() = CType(4, MyControls.ShapeControl.ShapeType)
        Me.MyShapeControl7.Size() = New System.Drawing.Size(8, 9)
        Me.MyShapeControl7.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl7.TabIndex() = 713
        Me.MyShapeControl7.UseGradient() = False
        '
        'MyShapeControl5
        '
        Me.MyShapeControl5.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl5.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl5.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl5.BorderWidth() = 4
        Me.MyShapeControl5.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl5.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl5.Location() = New System.Drawing.Point(654, 204)
        Me.MyShapeControl5.Name() = "MyShapeControl5"
        Me.MyShapeControl5.Shape() = CType(7, MyControls.ShapeControl.ShapeType)
        Me.MyShapeControl5.Size() = New System.Drawing.Size(9, 8)
        Me.MyShapeControl5.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl5.TabIndex() = 712
        Me.MyShapeControl5.UseGradient() = False
        '
        'MyShapeControl4
        '
        Me.MyShapeControl4.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl4.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl4.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl4.BorderWidth() = 4
        Me.MyShapeControl4.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl4.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl4.Location() = New System.Drawing.Point(654, 266)
        Me.MyShapeControl4.Name() = "MyShapeControl4"
        Me.MyShapeControl4.Shape() = CType(7, MyControls.ShapeControl.ShapeType)
        Me.MyShapeControl4.Size() = New System.Drawing.Size(9, 8)
        Me.MyShapeControl4.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl4.TabIndex() = 711
        Me.MyShapeControl4.UseGradient() = False
        '
        'pnlRouter
        '
        Me.pnlRouter.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.pnlRouter.BackColor() = System.Drawing.Color.LightYellow
        Me.pnlRouter.BlendFactor() = 1.0!
        Me.pnlRouter.BlendPosition() = 0.5!
        Me.pnlRouter.BorderColor() = System.Drawing.SystemColors.WindowText
        Me.pnlRouter.BorderStyle() = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRouter.BorderWidth() = 2.0!
        Me.pnlRouter.Controls.Add(Me.MpxMainInPort)
        Me.pnlRouter.Controls.Add(Me.Enc2OutPort)
        Me.pnlRouter.Controls.Add(Me.Enc1OutPort)
        Me.pnlRouter.Controls.Add(Me.trPanel)
        Me.pnlRouter.Controls.Add(Me.MuxOutPort)
        Me.pnlRouter.Controls.Add(Me.IntOutPort)
        Me.pnlRouter.Controls.Add(Me.Sfp2OutPort)
        Me.pnlRouter.Controls.Add(Me.Sfp1OutPort)
        Me.pnlRouter.Controls.Add(Me.Int2InPort)
        Me.pnlRouter.Controls.Add(Me.Int1InPort)
        Me.pnlRouter.Controls.Add(Me.Sfp2InPort)
        Me.pnlRouter.Controls.Add(Me.Sfp1InPort)
        Me.pnlRouter.Curvature() = 6
        Me.pnlRouter.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRouter.Location() = New System.Drawing.Point(663, 81)
        Me.pnlRouter.Name() = "pnlRouter"
        Me.pnlRouter.PreventMouseWheelScroll = False
        Me.pnlRouter.Size() = New System.Drawing.Size(139, 208)
        Me.pnlRouter.TabIndex() = 710
        Me.pnlRouter.Text() = "Router"
        Me.pnlRouter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlRouter.TextMarginHorizontal = 0
        Me.pnlRouter.TextMarginVertical = 3
        '
        'MpxMainInPort
        '
        Me.MpxMainInPort.Anchor() = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MpxMainInPort.BackColor() = System.Drawing.Color.LightYellow
        Me.MpxMainInPort.ConnectableInputs = CType(resources.GetObject("MpxMainInPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.MpxMainInPort.ConnectionFrom() = "None"
        Me.MpxMainInPort.Cursor() = System.Windows.Forms.Cursors.Default
        Me.MpxMainInPort.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MpxMainInPort.LineColor() = System.Drawing.SystemColors.WindowFrame
        Me.MpxMainInPort.Location() = New System.Drawing.Point(116, 184)
        Me.MpxMainInPort.Name() = "MpxMainInPort"
        Me.MpxMainInPort.PortColor() = System.Drawing.Color.Transparent
        Me.MpxMainInPort.PortCursor() = System.Windows.Forms.Cursors.Default
        Me.MpxMainInPort.PortName() = "Mpx Main In"
        Me.MpxMainInPort.Size() = New System.Drawing.Size(20, 10)
        Me.MpxMainInPort.TabIndex() = 42
        Me.MpxMainInPort.Visible() = False
        '
        'Enc2OutPort
        '
        Me.Enc2OutPort.BackColor() = System.Drawing.Color.LightYellow
        Me.Enc2OutPort.Connected() = False
        Me.Enc2OutPort.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enc2OutPort.LineColor() = System.Drawing.SystemColors.WindowFrame
        Me.Enc2OutPort.Location() = New System.Drawing.Point(3, 141)
        Me.Enc2OutPort.Name() = "Enc2OutPort"
        Me.Enc2OutPort.PortColor() = System.Drawing.Color.Plum
        Me.Enc2OutPort.PortColored() = False
        Me.Enc2OutPort.PortName() = "Enc2 Out"
        Me.Enc2OutPort.Size() = New System.Drawing.Size(20, 10)
        Me.Enc2OutPort.TabIndex() = 41
        '
        'Enc1OutPort
        '
        Me.Enc1OutPort.BackColor() = System.Drawing.Color.LightYellow
        Me.Enc1OutPort.Connected() = False
        Me.Enc1OutPort.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enc1OutPort.LineColor() = System.Drawing.SystemColors.WindowFrame
        Me.Enc1OutPort.Location() = New System.Drawing.Point(3, 122)
        Me.Enc1OutPort.Name() = "Enc1OutPort"
        Me.Enc1OutPort.PortColor() = System.Drawing.Color.SandyBrown
        Me.Enc1OutPort.PortColored() = False
        Me.Enc1OutPort.PortName() = "Enc1 Out"
        Me.Enc1OutPort.Size() = New System.Drawing.Size(20, 10)
        Me.Enc1OutPort.TabIndex() = 40
        '
        'trPanel
        '
        Me.trPanel.Anchor() = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trPanel.BackColor() = System.Drawing.Color.LightYellow
        Me.trPanel.Location() = New System.Drawing.Point(24, 3)
        Me.trPanel.Name() = "trPanel"
        Me.trPanel.Size() = New System.Drawing.Size(91, 202)
        Me.trPanel.TabIndex() = 39
        Me.trPanel.Text() = "Router"
        Me.trPanel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MuxOutPort
        '
        Me.MuxOutPort.BackColor() = System.Drawing.Color.LightYellow
        Me.MuxOutPort.Connected() = False
        Me.MuxOutPort.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MuxOutPort.LineColor() = System.Drawing.SystemColors.WindowFrame
        Me.MuxOutPort.Location() = New System.Drawing.Point(3, 184)
        Me.MuxOutPort.Name() = "MuxOutPort"
        Me.MuxOutPort.PortColor() = System.Drawing.Color.LightSkyBlue
        Me.MuxOutPort.PortColored() = False
        Me.MuxOutPort.PortName() = "Mux Out"
        Me.MuxOutPort.Size() = New System.Drawing.Size(20, 10)
        Me.MuxOutPort.TabIndex() = 36
        '
        'IntOutPort
        '
        Me.IntOutPort.Anchor() = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IntOutPort.BackColor() = System.Drawing.Color.LightYellow
        Me.IntOutPort.ConnectableInputs = CType(resources.GetObject("IntOutPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.IntOutPort.ConnectionFrom() = "None"
        Me.IntOutPort.Cursor() = System.Windows.Forms.Cursors.Default
        Me.IntOutPort.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntOutPort.LineColor() = System.Drawing.SystemColors.WindowFrame
        Me.IntOutPort.Location() = New System.Drawing.Point(116, 63)
        Me.IntOutPort.Name() = "IntOutPort"
        Me.IntOutPort.PortColor() = System.Drawing.Color.Transparent
        Me.IntOutPort.PortCursor() = System.Windows.Forms.Cursors.Default
        Me.IntOutPort.PortName() = "INT Out"
        Me.IntOutPort.Size() = New System.Drawing.Size(20, 10)
        Me.IntOutPort.TabIndex() = 28
        '
        'Sfp2OutPort
        '
        Me.Sfp2OutPort.Anchor() = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sfp2OutPort.BackColor() = System.Drawing.Color.LightYellow
        Me.Sfp2OutPort.ConnectableInputs = CType(resources.GetObject("Sfp2OutPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.Sfp2OutPort.ConnectionFrom() = "None"
        Me.Sfp2OutPort.Cursor() = System.Windows.Forms.Cursors.Default
        Me.Sfp2OutPort.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sfp2OutPort.LineColor() = System.Drawing.SystemColors.WindowFrame
        Me.Sfp2OutPort.Location() = New System.Drawing.Point(116, 33)
        Me.Sfp2OutPort.Name() = "Sfp2OutPort"
        Me.Sfp2OutPort.PortColor() = System.Drawing.Color.Transparent
        Me.Sfp2OutPort.PortCursor() = System.Windows.Forms.Cursors.Default
        Me.Sfp2OutPort.PortName() = "SFP2"
        Me.Sfp2OutPort.Size() = New System.Drawing.Size(20, 10)
        Me.Sfp2OutPort.TabIndex() = 25
        '
        'Sfp1OutPort
        '
        Me.Sfp1OutPort.Anchor() = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sfp1OutPort.BackColor() = System.Drawing.Color.LightYellow
        Me.Sfp1OutPort.ConnectableInputs = CType(resources.GetObject("Sfp1OutPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.Sfp1OutPort.ConnectionFrom() = "None"
        Me.Sfp1OutPort.Cursor() = System.Windows.Forms.Cursors.Default
        Me.Sfp1OutPort.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sfp1OutPort.LineColor() = System.Drawing.SystemColors.WindowFrame
        Me.Sfp1OutPort.Location() = New System.Drawing.Point(116, 13)
        Me.Sfp1OutPort.Name() = "Sfp1OutPort"
        Me.Sfp1OutPort.PortColor() = System.Drawing.Color.Transparent
        Me.Sfp1OutPort.PortCursor() = System.Windows.Forms.Cursors.Default
        Me.Sfp1OutPort.PortName() = "SFP1"
        Me.Sfp1OutPort.Size() = New System.Drawing.Size(20, 10)
        Me.Sfp1OutPort.TabIndex() = 21
        '
        'Int2InPort
        '
        Me.Int2InPort.BackColor() = System.Drawing.Color.LightYellow
        Me.Int2InPort.Connected() = False
        Me.Int2InPort.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Int2InPort.LineColor() = System.Drawing.SystemColors.WindowFrame
        Me.Int2InPort.Location() = New System.Drawing.Point(3, 73)
        Me.Int2InPort.Name() = "Int2InPort"
        Me.Int2InPort.PortColor() = System.Drawing.Color.LimeGreen
        Me.Int2InPort.PortColored() = False
        Me.Int2InPort.PortName() = "INT 2 In"
        Me.Int2InPort.Size() = New System.Drawing.Size(20, 10)
        Me.Int2InPort.TabIndex() = 18
        '
        'Int1InPort
        '
        Me.Int1InPort.BackColor() = System.Drawing.Color.LightYellow
        Me.Int1InPort.Connected() = False
        Me.Int1InPort.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Int1InPort.LineColor() = System.Drawing.SystemColors.WindowFrame
        Me.Int1InPort.Location() = New System.Drawing.Point(3, 53)
        Me.Int1InPort.Name() = "Int1InPort"
        Me.Int1InPort.PortColor() = System.Drawing.Color.Orange
        Me.Int1InPort.PortColored() = False
        Me.Int1InPort.PortName() = "INT 1 In"
        Me.Int1InPort.Size() = New System.Drawing.Size(20, 10)
        Me.Int1InPort.TabIndex() = 17
        '
        'Sfp2InPort
        '
        Me.Sfp2InPort.BackColor() = System.Drawing.Color.LightYellow
        Me.Sfp2InPort.Connected() = False
        Me.Sfp2InPort.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sfp2InPort.LineColor() = System.Drawing.SystemColors.WindowFrame
        Me.Sfp2InPort.Location() = New System.Drawing.Point(3, 33)
        Me.Sfp2InPort.Name() = "Sfp2InPort"
        Me.Sfp2InPort.PortColor() = System.Drawing.Color.Teal
        Me.Sfp2InPort.PortColored() = False
        Me.Sfp2InPort.PortName() = "SFP 2 In"
        Me.Sfp2InPort.Size() = New System.Drawing.Size(20, 10)
        Me.Sfp2InPort.TabIndex() = 16
        '
        'Sfp1InPort
        '
        Me.Sfp1InPort.BackColor() = System.Drawing.Color.LightYellow
        Me.Sfp1InPort.Connected() = False
        Me.Sfp1InPort.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sfp1InPort.LineColor() = System.Drawing.SystemColors.WindowFrame
        Me.Sfp1InPort.Location() = New System.Drawing.Point(3, 13)
        Me.Sfp1InPort.Name() = "Sfp1InPort"
        Me.Sfp1InPort.PortColor() = System.Drawing.Color.Sienna
        Me.Sfp1InPort.PortColored() = False
        Me.Sfp1InPort.PortName() = "SFP 1 In"
        Me.Sfp1InPort.Size() = New System.Drawing.Size(20, 10)
        Me.Sfp1InPort.TabIndex() = 14
        '
        'MyShapeControl6
        '
        Me.MyShapeControl6.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl6.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl6.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl6.BorderWidth() = 4
        Me.MyShapeControl6.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl6.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl6.Location() = New System.Drawing.Point(815, 115)
        Me.MyShapeControl6.Name() = "MyShapeControl6"
        Me.MyShapeControl6.Shape() = CType(7, MyControls.ShapeControl.ShapeType)
        Me.MyShapeControl6.Size() = New System.Drawing.Size(9, 8)
        Me.MyShapeControl6.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl6.TabIndex() = 709
        Me.MyShapeControl6.UseGradient() = False
        '
        'Label61
        '
        Me.Label61.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.Label61.AutoSize() = True
        Me.Label61.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location() = New System.Drawing.Point(606, 256)
        Me.Label61.Name() = "Label61"
        Me.Label61.Size() = New System.Drawing.Size(47, 13)
        Me.Label61.TabIndex() = 646
        Me.Label61.Text() = "Mux Out"
        '
        'Label59
        '
        Me.Label59.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.Label59.AutoSize() = True
        Me.Label59.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location() = New System.Drawing.Point(599, 195)
        Me.Label59.Name() = "Label59"
        Me.Label59.Size() = New System.Drawing.Size(55, 13)
        Me.Label59.TabIndex() = 644
        Me.Label59.Text() = "Enc 1 Out"
        '
        'MyPanel30
        '
        Me.MyPanel30.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel30.BackColor() = System.Drawing.SystemColors.WindowFrame
        Me.MyPanel30.BlendFactor() = 1.0!
        Me.MyPanel30.BlendPosition() = 0.5!
        Me.MyPanel30.BorderStyle() = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel30.Curvature() = 3
        Me.MyPanel30.Location() = New System.Drawing.Point(564, 205)
        Me.MyPanel30.Name() = "MyPanel30"
        Me.MyPanel30.PreventMouseWheelScroll = False
        Me.MyPanel30.Size() = New System.Drawing.Size(6, 6)
        Me.MyPanel30.TabIndex() = 640
        Me.MyPanel30.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel30.TextMarginHorizontal = 0
        Me.MyPanel30.TextMarginVertical = 0
        '
        'ShapeControl134
        '
        Me.ShapeControl134.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl134.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl134.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl134.BorderWidth() = 3
        Me.ShapeControl134.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl134.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl134.Location() = New System.Drawing.Point(566, 209)
        Me.ShapeControl134.Name() = "ShapeControl134"
        Me.ShapeControl134.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl134.Size() = New System.Drawing.Size(1, 259)
        Me.ShapeControl134.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl134.TabIndex() = 639
        Me.ShapeControl134.UseGradient() = False
        '
        'ShapeControl122
        '
        Me.ShapeControl122.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl122.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl122.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl122.BorderWidth() = 3
        Me.ShapeControl122.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl122.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl122.Location() = New System.Drawing.Point(602, 270)
        Me.ShapeControl122.Name() = "ShapeControl122"
        Me.ShapeControl122.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl122.Size() = New System.Drawing.Size(55, 1)
        Me.ShapeControl122.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl122.TabIndex() = 627
        Me.ShapeControl122.UseGradient() = False
        '
        'ShapeControl104
        '
        Me.ShapeControl104.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl104.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl104.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl104.BorderWidth() = 4
        Me.ShapeControl104.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl104.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl104.Location() = New System.Drawing.Point(815, 145)
        Me.ShapeControl104.Name() = "ShapeControl104"
        Me.ShapeControl104.Shape() = CType(7, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl104.Size() = New System.Drawing.Size(9, 8)
        Me.ShapeControl104.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl104.TabIndex() = 596
        Me.ShapeControl104.UseGradient() = False
        '
        'ShapeControl64
        '
        Me.ShapeControl64.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl64.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl64.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl64.BorderWidth() = 3
        Me.ShapeControl64.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl64.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl64.Location() = New System.Drawing.Point(598, 139)
        Me.ShapeControl64.Name() = "ShapeControl64"
        Me.ShapeControl64.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl64.Size() = New System.Drawing.Size(56, 1)
        Me.ShapeControl64.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl64.TabIndex() = 514
        Me.ShapeControl64.UseGradient() = False
        '
        'Label24
        '
        Me.Label24.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.Label24.AutoSize() = True
        Me.Label24.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location() = New System.Drawing.Point(600, 126)
        Me.Label24.Name() = "Label24"
        Me.Label24.Size() = New System.Drawing.Size(46, 13)
        Me.Label24.TabIndex() = 513
        Me.Label24.Text() = "INT 1 In"
        '
        'ShapeControl65
        '
        Me.ShapeControl65.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl65.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl65.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl65.BorderWidth() = 4
        Me.ShapeControl65.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl65.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl65.Location() = New System.Drawing.Point(654, 115)
        Me.ShapeControl65.Name() = "ShapeControl65"
        Me.ShapeControl65.Shape() = CType(7, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl65.Size() = New System.Drawing.Size(9, 8)
        Me.ShapeControl65.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl65.TabIndex() = 512
        Me.ShapeControl65.UseGradient() = False
        '
        'Label41
        '
        Me.Label41.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.Label41.AutoSize() = True
        Me.Label41.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location() = New System.Drawing.Point(600, 86)
        Me.Label41.Name() = "Label41"
        Me.Label41.Size() = New System.Drawing.Size(48, 13)
        Me.Label41.TabIndex() = 507
        Me.Label41.Text() = "SFP 1 In"
        '
        'MyPanel21
        '
        Me.MyPanel21.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel21.BackColor() = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel21.BlendFactor() = 1.0!
        Me.MyPanel21.BlendPosition() = 0.5!
        Me.MyPanel21.BorderColor() = System.Drawing.SystemColors.WindowText
        Me.MyPanel21.BorderStyle() = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel21.Curvature() = 8
        Me.MyPanel21.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel21.Location() = New System.Drawing.Point(24, 91)
        Me.MyPanel21.Name() = "MyPanel21"
        Me.MyPanel21.PreventMouseWheelScroll = False
        Me.MyPanel21.Size() = New System.Drawing.Size(52, 17)
        Me.MyPanel21.TabIndex() = 506
        Me.MyPanel21.Text() = "INT 2"
        Me.MyPanel21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel21.TextMarginHorizontal = -2
        Me.MyPanel21.TextMarginVertical = 0
        '
        'MyPanel22
        '
        Me.MyPanel22.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel22.BackColor() = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel22.BlendFactor() = 1.0!
        Me.MyPanel22.BlendPosition() = 0.5!
        Me.MyPanel22.BorderColor() = System.Drawing.SystemColors.WindowText
        Me.MyPanel22.BorderStyle() = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel22.Curvature() = 8
        Me.MyPanel22.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel22.Location() = New System.Drawing.Point(24, 71)
        Me.MyPanel22.Name() = "MyPanel22"
        Me.MyPanel22.PreventMouseWheelScroll = False
        Me.MyPanel22.Size() = New System.Drawing.Size(52, 17)
        Me.MyPanel22.TabIndex() = 505
        Me.MyPanel22.Text() = "INT 1"
        Me.MyPanel22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel22.TextMarginHorizontal = -2
        Me.MyPanel22.TextMarginVertical = 0
        '
        'MyPanel19
        '
        Me.MyPanel19.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel19.BackColor() = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel19.BlendFactor() = 1.0!
        Me.MyPanel19.BlendPosition() = 0.5!
        Me.MyPanel19.BorderColor() = System.Drawing.SystemColors.WindowText
        Me.MyPanel19.BorderStyle() = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel19.Curvature() = 8
        Me.MyPanel19.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel19.Location() = New System.Drawing.Point(824, 111)
        Me.MyPanel19.Name() = "MyPanel19"
        Me.MyPanel19.PreventMouseWheelScroll = False
        Me.MyPanel19.Size() = New System.Drawing.Size(52, 17)
        Me.MyPanel19.TabIndex() = 504
        Me.MyPanel19.Text() = "SFP 2"
        Me.MyPanel19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel19.TextMarginHorizontal = -2
        Me.MyPanel19.TextMarginVertical = 0
        '
        'MyPanel20
        '
        Me.MyPanel20.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel20.BackColor() = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel20.BlendFactor() = 1.0!
        Me.MyPanel20.BlendPosition() = 0.5!
        Me.MyPanel20.BorderColor() = System.Drawing.SystemColors.WindowText
        Me.MyPanel20.BorderStyle() = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel20.Curvature() = 8
        Me.MyPanel20.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel20.Location() = New System.Drawing.Point(824, 91)
        Me.MyPanel20.Name() = "MyPanel20"
        Me.MyPanel20.PreventMouseWheelScroll = False
        Me.MyPanel20.Size() = New System.Drawing.Size(52, 17)
        Me.MyPanel20.TabIndex() = 503
        Me.MyPanel20.Text() = "SFP 1"
        Me.MyPanel20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel20.TextMarginHorizontal = -2
        Me.MyPanel20.TextMarginVertical = 0
        '
        'MyPanel11
        '
        Me.MyPanel11.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel11.BackColor() = System.Drawing.Color.Aquamarine
        Me.MyPanel11.BlendFactor() = 1.0!
        Me.MyPanel11.BlendPosition() = 0.5!
        Me.MyPanel11.BorderColor() = System.Drawing.SystemColors.WindowText
        Me.MyPanel11.BorderStyle() = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel11.Curvature() = 4
        Me.MyPanel11.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel11.Location() = New System.Drawing.Point(135, 300)
        Me.MyPanel11.Name() = "MyPanel11"
        Me.MyPanel11.PreventMouseWheelScroll = False
        Me.MyPanel11.Size() = New System.Drawing.Size(43, 17)
        Me.MyPanel11.TabIndex() = 500
        Me.MyPanel11.Text() = "Test"
        Me.MyPanel11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel11.TextMarginHorizontal = -2
        Me.MyPanel11.TextMarginVertical = 0
        '
        'ShapeControl59
        '
        Me.ShapeControl59.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl59.BackColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl59.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl59.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl59.BorderWidth() = 4
        Me.ShapeControl59.CenterColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl59.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl59.Location() = New System.Drawing.Point(129, 247)
        Me.ShapeControl59.Name() = "ShapeControl59"
        Me.ShapeControl59.Shape() = CType(17, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl59.Size() = New System.Drawing.Size(7, 41)
        Me.ShapeControl59.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl59.TabIndex() = 496
        Me.ShapeControl59.UseGradient() = False
        '
        'ShapeControl58
        '
        Me.ShapeControl58.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl58.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl58.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl58.BorderWidth() = 3
        Me.ShapeControl58.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl58.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl58.Location() = New System.Drawing.Point(76, 265)
        Me.ShapeControl58.Name() = "ShapeControl58"
        Me.ShapeControl58.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl58.Size() = New System.Drawing.Size(53, 4)
        Me.ShapeControl58.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl58.TabIndex() = 495
        Me.ShapeControl58.UseGradient() = False
        '
        'MyPanel17
        '
        Me.MyPanel17.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel17.BackColor() = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel17.BlendFactor() = 1.0!
        Me.MyPanel17.BlendPosition() = 0.5!
        Me.MyPanel17.BorderColor() = System.Drawing.SystemColors.WindowText
        Me.MyPanel17.BorderStyle() = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel17.Curvature() = 8
        Me.MyPanel17.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel17.Location() = New System.Drawing.Point(24, 258)
        Me.MyPanel17.Name() = "MyPanel17"
        Me.MyPanel17.PreventMouseWheelScroll = False
        Me.MyPanel17.Size() = New System.Drawing.Size(52, 17)
        Me.MyPanel17.TabIndex() = 494
        Me.MyPanel17.Text() = "AUDIO"
        Me.MyPanel17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel17.TextMarginHorizontal = -2
        Me.MyPanel17.TextMarginVertical = 0
        '
        'pnlMUX
        '
        Me.pnlMUX.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.pnlMUX.BackColor() = System.Drawing.Color.LightSkyBlue
        Me.pnlMUX.BlendFactor() = 1.0!
        Me.pnlMUX.BlendPosition() = 0.5!
        Me.pnlMUX.BorderColor() = System.Drawing.SystemColors.WindowText
        Me.pnlMUX.BorderStyle() = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMUX.BorderWidth() = 2.0!
        Me.pnlMUX.Curvature() = 4
        Me.pnlMUX.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMUX.Location() = New System.Drawing.Point(663, 308)
        Me.pnlMUX.Name() = "pnlMUX"
        Me.pnlMUX.PreventMouseWheelScroll = False
        Me.pnlMUX.Size() = New System.Drawing.Size(139, 119)
        Me.pnlMUX.TabIndex() = 486
        Me.pnlMUX.Text() = "MUX"
        Me.pnlMUX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlMUX.TextMarginHorizontal = 0
        Me.pnlMUX.TextMarginVertical = 0
        '
        'ShapeControl40
        '
        Me.ShapeControl40.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl40.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl40.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl40.BorderWidth() = 3
        Me.ShapeControl40.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl40.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl40.Location() = New System.Drawing.Point(76, 123)
        Me.ShapeControl40.Name() = "ShapeControl40"
        Me.ShapeControl40.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl40.Size() = New System.Drawing.Size(122, 1)
        Me.ShapeControl40.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl40.TabIndex() = 468
        Me.ShapeControl40.UseGradient() = False
        '
        'ShapeControl36
        '
        Me.ShapeControl36.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl36.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl36.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl36.BorderWidth() = 3
        Me.ShapeControl36.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl36.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl36.Location() = New System.Drawing.Point(233, 153)
        Me.ShapeControl36.Name() = "ShapeControl36"
        Me.ShapeControl36.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl36.Size() = New System.Drawing.Size(33, 1)
        Me.ShapeControl36.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl36.TabIndex() = 465
        Me.ShapeControl36.UseGradient() = False
        '
        'ShapeControl37
        '
        Me.ShapeControl37.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl37.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl37.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl37.BorderWidth() = 4
        Me.ShapeControl37.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl37.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl37.Location() = New System.Drawing.Point(198, 159)
        Me.ShapeControl37.Name() = "ShapeControl37"
        Me.ShapeControl37.Shape() = CType(7, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl37.Size() = New System.Drawing.Size(9, 8)
        Me.ShapeControl37.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl37.TabIndex() = 464
        Me.ShapeControl37.UseGradient() = False
        '
        'ShapeControl38
        '
        Me.ShapeControl38.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl38.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl38.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl38.BorderWidth() = 3
        Me.ShapeControl38.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl38.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl38.Location() = New System.Drawing.Point(184, 163)
        Me.ShapeControl38.Name() = "ShapeControl38"
        Me.ShapeControl38.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl38.Size() = New System.Drawing.Size(15, 1)
        Me.ShapeControl38.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl38.TabIndex() = 463
        Me.ShapeControl38.UseGradient() = False
        '
        'MyPanel16
        '
        Me.MyPanel16.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel16.BackColor() = System.Drawing.Color.Aquamarine
        Me.MyPanel16.BlendFactor() = 1.0!
        Me.MyPanel16.BlendPosition() = 0.5!
        Me.MyPanel16.BorderColor() = System.Drawing.SystemColors.WindowText
        Me.MyPanel16.BorderStyle() = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel16.Curvature() = 4
        Me.MyPanel16.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel16.Location() = New System.Drawing.Point(133, 154)
        Me.MyPanel16.Name() = "MyPanel16"
        Me.MyPanel16.PreventMouseWheelScroll = False
        Me.MyPanel16.Size() = New System.Drawing.Size(51, 17)
        Me.MyPanel16.TabIndex() = 461
        Me.MyPanel16.Text() = "Test SD"
        Me.MyPanel16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel16.TextMarginHorizontal = -1
        Me.MyPanel16.TextMarginVertical = 0
        '
        'ShapeControl45
        '
        Me.ShapeControl45.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl45.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl45.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl45.BorderWidth() = 4
        Me.ShapeControl45.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl45.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl45.Location() = New System.Drawing.Point(198, 139)
        Me.ShapeControl45.Name() = "ShapeControl45"
        Me.ShapeControl45.Shape() = CType(7, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl45.Size() = New System.Drawing.Size(9, 8)
        Me.ShapeControl45.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl45.TabIndex() = 454
        Me.ShapeControl45.UseGradient() = False
        '
        'ShapeControl46
        '
        Me.ShapeControl46.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl46.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl46.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl46.BorderWidth() = 3
        Me.ShapeControl46.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl46.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl46.Location() = New System.Drawing.Point(76, 143)
        Me.ShapeControl46.Name() = "ShapeControl46"
        Me.ShapeControl46.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl46.Size() = New System.Drawing.Size(122, 1)
        Me.ShapeControl46.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl46.TabIndex() = 453
        Me.ShapeControl46.UseGradient() = False
        '
        'Label38
        '
        Me.Label38.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.Label38.AutoSize() = True
        Me.Label38.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location() = New System.Drawing.Point(160, 130)
        Me.Label38.Name() = "Label38"
        Me.Label38.Size() = New System.Drawing.Size(36, 13)
        Me.Label38.TabIndex() = 452
        Me.Label38.Text() = "SFP 4"
        '
        'ShapeControl47
        '
        Me.ShapeControl47.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl47.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl47.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl47.BorderWidth() = 4
        Me.ShapeControl47.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl47.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl47.Location() = New System.Drawing.Point(198, 119)
        Me.ShapeControl47.Name() = "ShapeControl47"
        Me.ShapeControl47.Shape() = CType(7, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl47.Size() = New System.Drawing.Size(9, 8)
        Me.ShapeControl47.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl47.TabIndex() = 451
        Me.ShapeControl47.UseGradient() = False
        '
        'Label39
        '
        Me.Label39.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.Label39.AutoSize() = True
        Me.Label39.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location() = New System.Drawing.Point(160, 110)
        Me.Label39.Name() = "Label39"
        Me.Label39.Size() = New System.Drawing.Size(36, 13)
        Me.Label39.TabIndex() = 449
        Me.Label39.Text() = "SFP 3"
        '
        'ShapeControl24
        '
        Me.ShapeControl24.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl24.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl24.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl24.BorderWidth() = 4
        Me.ShapeControl24.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl24.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl24.Location() = New System.Drawing.Point(386, 264)
        Me.ShapeControl24.Name() = "ShapeControl24"
        Me.ShapeControl24.Shape() = CType(7, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl24.Size() = New System.Drawing.Size(9, 8)
        Me.ShapeControl24.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl24.TabIndex() = 448
        Me.ShapeControl24.UseGradient() = False
        '
        'ShapeControl25
        '
        Me.ShapeControl25.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl25.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl25.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl25.BorderWidth() = 3
        Me.ShapeControl25.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl25.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl25.Location() = New System.Drawing.Point(233, 268)
        Me.ShapeControl25.Name() = "ShapeControl25"
        Me.ShapeControl25.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl25.Size() = New System.Drawing.Size(153, 1)
        Me.ShapeControl25.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl25.TabIndex() = 446
        Me.ShapeControl25.UseGradient() = False
        '
        'ShapeControl26
        '
        Me.ShapeControl26.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl26.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl26.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl26.BorderWidth() = 4
        Me.ShapeControl26.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl26.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl26.Location() = New System.Drawing.Point(198, 304)
        Me.ShapeControl26.Name() = "ShapeControl26"
        Me.ShapeControl26.Shape() = CType(7, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl26.Size() = New System.Drawing.Size(9, 8)
        Me.ShapeControl26.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl26.TabIndex() = 445
        Me.ShapeControl26.UseGradient() = False
        '
        'ShapeControl27
        '
        Me.ShapeControl27.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl27.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl27.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl27.BorderWidth() = 3
        Me.ShapeControl27.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl27.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl27.Location() = New System.Drawing.Point(178, 308)
        Me.ShapeControl27.Name() = "ShapeControl27"
        Me.ShapeControl27.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl27.Size() = New System.Drawing.Size(21, 1)
        Me.ShapeControl27.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl27.TabIndex() = 444
        Me.ShapeControl27.UseGradient() = False
        '
        'ShapeControl28
        '
        Me.ShapeControl28.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl28.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl28.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl28.BorderWidth() = 4
        Me.ShapeControl28.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl28.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl28.Location() = New System.Drawing.Point(198, 284)
        Me.ShapeControl28.Name() = "ShapeControl28"
        Me.ShapeControl28.Shape() = CType(7, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl28.Size() = New System.Drawing.Size(9, 8)
        Me.ShapeControl28.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl28.TabIndex() = 441
        Me.ShapeControl28.UseGradient() = False
        '
        'ShapeControl29
        '
        Me.ShapeControl29.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.ShapeControl29.BorderColor() = System.Drawing.SystemColors.WindowFrame
        Me.ShapeControl29.BorderStyle() = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ShapeControl29.BorderWidth() = 3
        Me.ShapeControl29.CenterColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ShapeControl29.Font() = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ShapeControl29.Location() = New System.Drawing.Point(136, 288)
        Me.ShapeControl29.Name() = "ShapeControl29"
        Me.ShapeControl29.Shape() = CType(0, MyControls.ShapeControl.ShapeType)
        Me.ShapeControl29.Size() = New System.Drawing.Size(63, 1)
        Me.ShapeControl29.SurroundColor() = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShapeControl29.TabIndex() = 440
        Me.ShapeControl29.UseGradient() = False
        '
        'Label32
        '
        Me.Label32.Anchor() = System.Windows.Forms.AnchorStyles.Top
        Me.Label32.AutoSize() = True
        Me.Label32.Font() = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location() = New System.Drawing.Point(137, 274)
    End Sub

End Class
