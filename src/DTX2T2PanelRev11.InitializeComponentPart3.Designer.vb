Partial Class DTX2T2PanelRev11
    Inherits GraphicPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DTX2T2PanelRev11))
        Me.trPanel.TabIndex = 39
        Me.trPanel.Text = "Router"
        Me.trPanel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Int1InputPortInterface
        '
        Me.Int1InputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Int1InputPortInterface.InterfaceName = "Int1"
        Me.Int1InputPortInterface.Location = New System.Drawing.Point(14, 78)
        Me.Int1InputPortInterface.Name = "Int1InputPortInterface"
        Me.Int1InputPortInterface.PortName = "Int 1"
        Me.Int1InputPortInterface.ReadOnly = False
        Me.Int1InputPortInterface.Size = New System.Drawing.Size(301, 17)
        Me.Int1InputPortInterface.TabIndex = 283
        Me.Int1InputPortInterface.VCText = ""
        Me.Int1InputPortInterface.VCVisible = False
        '
        'Sfp2OutputPortInterface
        '
        Me.Sfp2OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp2OutputPortInterface.InterfaceName = "Tx2"
        Me.Sfp2OutputPortInterface.Location = New System.Drawing.Point(586, 57)
        Me.Sfp2OutputPortInterface.Name = "Sfp2OutputPortInterface"
        Me.Sfp2OutputPortInterface.PortName = "SFP 2"
        Me.Sfp2OutputPortInterface.ReadOnly = False
        Me.Sfp2OutputPortInterface.Size = New System.Drawing.Size(301, 17)
        Me.Sfp2OutputPortInterface.TabIndex = 286
        Me.Sfp2OutputPortInterface.VCText = ""
        Me.Sfp2OutputPortInterface.VCVisible = False
        '
        'Int1OutputPortInterface
        '
        Me.Int1OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Int1OutputPortInterface.InterfaceName = "Int1"
        Me.Int1OutputPortInterface.Location = New System.Drawing.Point(586, 78)
        Me.Int1OutputPortInterface.Name = "Int1OutputPortInterface"
        Me.Int1OutputPortInterface.PortName = "Int 1"
        Me.Int1OutputPortInterface.ReadOnly = False
        Me.Int1OutputPortInterface.Size = New System.Drawing.Size(301, 17)
        Me.Int1OutputPortInterface.TabIndex = 287
        Me.Int1OutputPortInterface.VCText = ""
        Me.Int1OutputPortInterface.VCVisible = False
        '
        'Int2OutputPortInterface
        '
        Me.Int2OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Int2OutputPortInterface.InterfaceName = "Int2"
        Me.Int2OutputPortInterface.Location = New System.Drawing.Point(586, 97)
        Me.Int2OutputPortInterface.Name = "Int2OutputPortInterface"
        Me.Int2OutputPortInterface.PortName = "Int 2"
        Me.Int2OutputPortInterface.ReadOnly = False
        Me.Int2OutputPortInterface.Size = New System.Drawing.Size(301, 17)
        Me.Int2OutputPortInterface.TabIndex = 288
        Me.Int2OutputPortInterface.VCText = ""
        Me.Int2OutputPortInterface.VCVisible = False
        '
        '_ShapeControl40
        '
        Me._ShapeControl40.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl40.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl40.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl40.BorderWidth = 3
        Me._ShapeControl40.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl40.Location = New System.Drawing.Point(750, 355)
        Me._ShapeControl40.Name = "_ShapeControl40"
        Me._ShapeControl40.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl40.Size = New System.Drawing.Size(1, 10)
        Me._ShapeControl40.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl40.TabIndex = 351
        Me._ShapeControl40.UseGradient = False
        '
        'AswIn2Port
        '
        Me.AswIn2Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AswIn2Port.BackColor = System.Drawing.Color.LightYellow
        Me.AswIn2Port.ConnectableInputs = CType(resources.GetObject("AswIn2Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.AswIn2Port.ConnectionFrom = "None"
        Me.AswIn2Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.AswIn2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AswIn2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.AswIn2Port.Location = New System.Drawing.Point(249, 132)
        Me.AswIn2Port.Name = "AswIn2Port"
        Me.AswIn2Port.PortColor = System.Drawing.Color.Transparent
        Me.AswIn2Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.AswIn2Port.PortName = "In2"
        Me.AswIn2Port.Size = New System.Drawing.Size(20, 10)
        Me.AswIn2Port.TabIndex = 27
        '
        'lblInt2StateTx
        '
        Me.lblInt2StateTx.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblInt2StateTx.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblInt2StateTx.BlendFactor = 1.0!
        Me.lblInt2StateTx.BlendPosition = 0.5!
        Me.lblInt2StateTx.BorderWidth = 1.0!
        Me.lblInt2StateTx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt2StateTx.Location = New System.Drawing.Point(740, 90)
        Me.lblInt2StateTx.Name = "lblInt2StateTx"
        Me.lblInt2StateTx.PreventMouseWheelScroll = False
        Me.lblInt2StateTx.ShowAsNormalLabel = False
        Me.lblInt2StateTx.Size = New System.Drawing.Size(79, 14)
        Me.lblInt2StateTx.TabIndex = 131
        Me.lblInt2StateTx.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblInt2StateTx.TextMarginHorizontal = 0
        Me.lblInt2StateTx.TextMarginVertical = 0
        Me.lblInt2StateTx.VarName = "Int2 State"
        '
        'lblInt1StateTx
        '
        Me.lblInt1StateTx.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblInt1StateTx.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblInt1StateTx.BlendFactor = 1.0!
        Me.lblInt1StateTx.BlendPosition = 0.5!
        Me.lblInt1StateTx.BorderWidth = 1.0!
        Me.lblInt1StateTx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt1StateTx.Location = New System.Drawing.Point(740, 70)
        Me.lblInt1StateTx.Name = "lblInt1StateTx"
        Me.lblInt1StateTx.PreventMouseWheelScroll = False
        Me.lblInt1StateTx.ShowAsNormalLabel = False
        Me.lblInt1StateTx.Size = New System.Drawing.Size(79, 14)
        Me.lblInt1StateTx.TabIndex = 130
        Me.lblInt1StateTx.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblInt1StateTx.TextMarginHorizontal = 0
        Me.lblInt1StateTx.TextMarginVertical = 0
        Me.lblInt1StateTx.VarName = "Int1 State"
        '
        'lblSfpTx1State
        '
        Me.lblSfpTx1State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpTx1State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpTx1State.BlendFactor = 1.0!
        Me.lblSfpTx1State.BlendPosition = 0.5!
        Me.lblSfpTx1State.BorderWidth = 1.0!
        Me.lblSfpTx1State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpTx1State.Location = New System.Drawing.Point(740, 31)
        Me.lblSfpTx1State.Name = "lblSfpTx1State"
        Me.lblSfpTx1State.PreventMouseWheelScroll = False
        Me.lblSfpTx1State.ShowAsNormalLabel = False
        Me.lblSfpTx1State.Size = New System.Drawing.Size(79, 14)
        Me.lblSfpTx1State.TabIndex = 96
        Me.lblSfpTx1State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSfpTx1State.TextMarginHorizontal = 0
        Me.lblSfpTx1State.TextMarginVertical = 0
        Me.lblSfpTx1State.VarName = "Tx1 State"
        '
        'pnlRouter
        '
        Me.pnlRouter.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlRouter.BackColor = System.Drawing.Color.LightYellow
        Me.pnlRouter.BlendFactor = 1.0!
        Me.pnlRouter.BlendPosition = 0.5!
        Me.pnlRouter.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlRouter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRouter.BorderWidth = 1.5!
        Me.pnlRouter.Controls.Add(Me.OutputPort1)
        Me.pnlRouter.Controls.Add(Me.AswIn1Port)
        Me.pnlRouter.Controls.Add(Me.IntTx2Port)
        Me.pnlRouter.Controls.Add(Me.IntTx1Port)
        Me.pnlRouter.Controls.Add(Me.IntRx2Port)
        Me.pnlRouter.Controls.Add(Me.IntRx1Port)
        Me.pnlRouter.Controls.Add(Me.SfpTx2Port)
        Me.pnlRouter.Controls.Add(Me.SfpRx2Port)
        Me.pnlRouter.Controls.Add(Me.SfpTx1Port)
        Me.pnlRouter.Controls.Add(Me.SfpRx1Port)
        Me.pnlRouter.Controls.Add(Me.trPanel)
        Me.pnlRouter.Controls.Add(Me.AswIn2Port)
        Me.pnlRouter.Curvature = 6
        Me.pnlRouter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRouter.Location = New System.Drawing.Point(315, 30)
        Me.pnlRouter.Name = "pnlRouter"
        Me.pnlRouter.PreventMouseWheelScroll = False
        Me.pnlRouter.Size = New System.Drawing.Size(271, 153)
        Me.pnlRouter.TabIndex = 0
        Me.pnlRouter.Text = "Router"
        Me.pnlRouter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlRouter.TextMarginHorizontal = 0
        Me.pnlRouter.TextMarginVertical = 3
        '
        'lblInt2StateRx
        '
        Me.lblInt2StateRx.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblInt2StateRx.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblInt2StateRx.BlendFactor = 1.0!
        Me.lblInt2StateRx.BlendPosition = 0.5!
        Me.lblInt2StateRx.BorderWidth = 1.0!
        Me.lblInt2StateRx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt2StateRx.Location = New System.Drawing.Point(220, 90)
        Me.lblInt2StateRx.Name = "lblInt2StateRx"
        Me.lblInt2StateRx.PreventMouseWheelScroll = False
        Me.lblInt2StateRx.ShowAsNormalLabel = False
        Me.lblInt2StateRx.Size = New System.Drawing.Size(79, 14)
        Me.lblInt2StateRx.TabIndex = 115
        Me.lblInt2StateRx.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblInt2StateRx.TextMarginHorizontal = 0
        Me.lblInt2StateRx.TextMarginVertical = 0
        Me.lblInt2StateRx.VarName = "Int2 State"
        '
        'pnlPrecorrector
        '
        Me.pnlPrecorrector.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlPrecorrector.BackColor = System.Drawing.Color.NavajoWhite
        Me.pnlPrecorrector.BlendFactor = 1.0!
        Me.pnlPrecorrector.BlendPosition = 0.5!
        Me.pnlPrecorrector.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlPrecorrector.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPrecorrector.BorderWidth = 1.5!
        Me.pnlPrecorrector.Controls.Add(Me.sbtPrecorrector)
        Me.pnlPrecorrector.Controls.Add(Me.Label27)
        Me.pnlPrecorrector.Controls.Add(Me.StateLabel21)
        Me.pnlPrecorrector.Controls.Add(Me.Label28)
        Me.pnlPrecorrector.Controls.Add(Me.StateLabel22)
        Me.pnlPrecorrector.Curvature = 4
        Me.pnlPrecorrector.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPrecorrector.Location = New System.Drawing.Point(7, 80)
        Me.pnlPrecorrector.Name = "pnlPrecorrector"
        Me.pnlPrecorrector.PreventMouseWheelScroll = False
        Me.pnlPrecorrector.Size = New System.Drawing.Size(122, 59)
        Me.pnlPrecorrector.TabIndex = 312
        Me.pnlPrecorrector.Text = "NL Precorrector"
        Me.pnlPrecorrector.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlPrecorrector.TextMarginHorizontal = 8
        Me.pnlPrecorrector.TextMarginVertical = 6
        '
        'sbtPrecorrector
        '
        Me.sbtPrecorrector.BackColor = System.Drawing.Color.NavajoWhite
        Me.sbtPrecorrector.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtPrecorrector.Image = CType(resources.GetObject("sbtPrecorrector.Image"), System.Drawing.Image)
        Me.sbtPrecorrector.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtPrecorrector.Location = New System.Drawing.Point(5, 5)
        Me.sbtPrecorrector.Name = "sbtPrecorrector"
        Me.sbtPrecorrector.Size = New System.Drawing.Size(18, 15)
        Me.sbtPrecorrector.TabIndex = 306
        Me.sbtPrecorrector.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtPrecorrector.TextMarginHorizontal = 0
        Me.sbtPrecorrector.TextMarginVertical = 0
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(32, 13)
        Me.Label27.TabIndex = 148
        Me.Label27.Text = "State"
        '
        'StateLabel21
        '
        Me.StateLabel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel21.BlendFactor = 1.0!
        Me.StateLabel21.BlendPosition = 0.5!
        Me.StateLabel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel21.BorderWidth = 1.0!
        Me.StateLabel21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel21.Location = New System.Drawing.Point(42, 38)
        Me.StateLabel21.Name = "StateLabel21"
        Me.StateLabel21.PreventMouseWheelScroll = False
        Me.StateLabel21.ShowAsNormalLabel = False
        Me.StateLabel21.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel21.TabIndex = 305
        Me.StateLabel21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel21.TextMarginHorizontal = 0
        Me.StateLabel21.TextMarginVertical = 0
        Me.StateLabel21.VarName = "RF In"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 38)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(33, 13)
        Me.Label28.TabIndex = 146
        Me.Label28.Text = "RF In"
        '
        'StateLabel22
        '
        Me.StateLabel22.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel22.BlendFactor = 1.0!
        Me.StateLabel22.BlendPosition = 0.5!
        Me.StateLabel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel22.BorderWidth = 1.0!
        Me.StateLabel22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel22.Location = New System.Drawing.Point(42, 22)
        Me.StateLabel22.Name = "StateLabel22"
        Me.StateLabel22.PreventMouseWheelScroll = False
        Me.StateLabel22.ShowAsNormalLabel = False
        Me.StateLabel22.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel22.TabIndex = 304
        Me.StateLabel22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel22.TextMarginHorizontal = 0
        Me.StateLabel22.TextMarginVertical = 0
        Me.StateLabel22.VarName = "Prec State"
        '
        '_ShapeControl36
        '
        Me._ShapeControl36.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl36.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl36.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl36.BorderWidth = 3
        Me._ShapeControl36.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl36.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl36.Location = New System.Drawing.Point(821, 317)
        Me._ShapeControl36.Name = "_ShapeControl36"
        Me._ShapeControl36.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl36.Size = New System.Drawing.Size(28, 1)
        Me._ShapeControl36.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl36.TabIndex = 346
        Me._ShapeControl36.UseGradient = False
        '
        '_ShapeControl33
        '
        Me._ShapeControl33.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl33.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl33.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl33.BorderWidth = 4
        Me._ShapeControl33.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl33.Location = New System.Drawing.Point(825, 270)
        Me._ShapeControl33.Name = "_ShapeControl33"
        Me._ShapeControl33.Shape = MyControls.ShapeControl.ShapeType.Triangle_Left
        Me._ShapeControl33.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl33.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl33.TabIndex = 344
        Me._ShapeControl33.UseGradient = False
        '
        '_ShapeControl34
        '
        Me._ShapeControl34.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl34.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl34.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl34.BorderWidth = 3
        Me._ShapeControl34.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl34.Location = New System.Drawing.Point(818, 274)
        Me._ShapeControl34.Name = "_ShapeControl34"
        Me._ShapeControl34.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl34.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl34.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl34.TabIndex = 345
        Me._ShapeControl34.UseGradient = False
        '
        '_ShapeControl9
        '
        Me._ShapeControl9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl9.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl9.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl9.BorderWidth = 4
        Me._ShapeControl9.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl9.Location = New System.Drawing.Point(673, 272)
        Me._ShapeControl9.Name = "_ShapeControl9"
        Me._ShapeControl9.Shape = MyControls.ShapeControl.ShapeType.Triangle_Left
        Me._ShapeControl9.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl9.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl9.TabIndex = 340
        Me._ShapeControl9.UseGradient = False
        '
        '_ShapeControl10
        '
        Me._ShapeControl10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl10.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl10.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl10.BorderWidth = 3
        Me._ShapeControl10.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl10.Location = New System.Drawing.Point(663, 276)
        Me._ShapeControl10.Name = "_ShapeControl10"
        Me._ShapeControl10.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl10.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl10.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl10.TabIndex = 341
        Me._ShapeControl10.UseGradient = False
        '
        'StateLabel18
        '
        Me.StateLabel18.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.StateLabel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel18.BlendFactor = 1.0!
        Me.StateLabel18.BlendPosition = 0.5!
        Me.StateLabel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel18.BorderWidth = 1.0!
        Me.StateLabel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel18.Location = New System.Drawing.Point(50, 56)
        Me.StateLabel18.Name = "StateLabel18"
        Me.StateLabel18.PreventMouseWheelScroll = False
        Me.StateLabel18.ShowAsNormalLabel = False
        Me.StateLabel18.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel18.TabIndex = 306
        Me.StateLabel18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel18.TextMarginHorizontal = 0
        Me.StateLabel18.TextMarginVertical = 0
        Me.StateLabel18.VarName = "RF Out"
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(4, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(22, 13)
        Me.Label20.TabIndex = 148
        Me.Label20.Text = "Bw"
        '
        'StateLabel19
        '
        Me.StateLabel19.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.StateLabel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel19.BlendFactor = 1.0!
        Me.StateLabel19.BlendPosition = 0.5!
        Me.StateLabel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel19.BorderWidth = 1.0!
        Me.StateLabel19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel19.Location = New System.Drawing.Point(50, 40)
        Me.StateLabel19.Name = "StateLabel19"
        Me.StateLabel19.PreventMouseWheelScroll = False
        Me.StateLabel19.ShowAsNormalLabel = False
        Me.StateLabel19.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel19.TabIndex = 305
        Me.StateLabel19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel19.TextMarginHorizontal = 0
        Me.StateLabel19.TextMarginVertical = 0
        Me.StateLabel19.VarName = "Tx Freq"
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(4, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 146
        Me.Label21.Text = "Tx Freq"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(4, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(41, 13)
        Me.Label22.TabIndex = 144
        Me.Label22.Text = "RF Out"
        '
        'MyPanel9
        '
        Me.MyPanel9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel9.BlendFactor = 1.0!
        Me.MyPanel9.BlendPosition = 0.5!
        Me.MyPanel9.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel9.BorderWidth = 1.0!
        Me.MyPanel9.Curvature = 8
        Me.MyPanel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel9.Location = New System.Drawing.Point(834, 309)
        Me.MyPanel9.Name = "MyPanel9"
        Me.MyPanel9.PreventMouseWheelScroll = False
        Me.MyPanel9.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel9.TabIndex = 337
        Me.MyPanel9.Text = "RF IN"
        Me.MyPanel9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel9.TextMarginHorizontal = 0
        Me.MyPanel9.TextMarginVertical = 0
        '
        'MyPanel2
        '
        Me.MyPanel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyPanel2.BlendFactor = 1.0!
        Me.MyPanel2.BlendPosition = 0.5!
        Me.MyPanel2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel2.BorderWidth = 1.0!
        Me.MyPanel2.Curvature = 8
        Me.MyPanel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel2.Location = New System.Drawing.Point(834, 395)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.PreventMouseWheelScroll = False
        Me.MyPanel2.Size = New System.Drawing.Size(52, 17)
        Me.MyPanel2.TabIndex = 338
        Me.MyPanel2.Text = "GPS IN"
        Me.MyPanel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel2.TextMarginHorizontal = -2
        Me.MyPanel2.TextMarginVertical = 0
        '
        'sbtModIn
        '
        Me.sbtModIn.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.sbtModIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sbtModIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtModIn.Image = CType(resources.GetObject("sbtModIn.Image"), System.Drawing.Image)
        Me.sbtModIn.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtModIn.Location = New System.Drawing.Point(610, 124)
        Me.sbtModIn.Name = "sbtModIn"
        Me.sbtModIn.Size = New System.Drawing.Size(18, 15)
        Me.sbtModIn.TabIndex = 356
        Me.sbtModIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtModIn.TextMarginHorizontal = 0
        Me.sbtModIn.TextMarginVertical = 0
        '
        'MyPanel16
        '
        Me.MyPanel16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel16.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.MyPanel16.BlendFactor = 1.0!
        Me.MyPanel16.BlendPosition = 0.5!
        Me.MyPanel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel16.BorderWidth = 1.0!
        Me.MyPanel16.Curvature = 3
        Me.MyPanel16.Location = New System.Drawing.Point(294, 189)
        Me.MyPanel16.Name = "MyPanel16"
        Me.MyPanel16.PreventMouseWheelScroll = False
        Me.MyPanel16.Size = New System.Drawing.Size(6, 6)
        Me.MyPanel16.TabIndex = 355
        Me.MyPanel16.Text = "MyPanel16"
        Me.MyPanel16.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel16.TextMarginHorizontal = 0
        Me.MyPanel16.TextMarginVertical = 0
        '
        '_ShapeControl5
        '
        Me._ShapeControl5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl5.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl5.BorderWidth = 3
        Me._ShapeControl5.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl5.Location = New System.Drawing.Point(30, 192)
        Me._ShapeControl5.Name = "_ShapeControl5"
        Me._ShapeControl5.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl5.Size = New System.Drawing.Size(1, 218)
        Me._ShapeControl5.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl5.TabIndex = 354
        Me._ShapeControl5.UseGradient = False
        '
        '_ShapeControl42
        '
        Me._ShapeControl42.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl42.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl42.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl42.BorderWidth = 3
        Me._ShapeControl42.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl42.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl42.Location = New System.Drawing.Point(826, 403)
        Me._ShapeControl42.Name = "_ShapeControl42"
        Me._ShapeControl42.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl42.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl42.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl42.TabIndex = 353
        Me._ShapeControl42.UseGradient = False
        '
        '_ShapeControl41
        '
        Me._ShapeControl41.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl41.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl41.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl41.BorderWidth = 4
        Me._ShapeControl41.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl41.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl41.Location = New System.Drawing.Point(817, 399)
        Me._ShapeControl41.Name = "_ShapeControl41"
        Me._ShapeControl41.Shape = MyControls.ShapeControl.ShapeType.Trapezoid
        Me._ShapeControl41.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl41.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl41.TabIndex = 352
        Me._ShapeControl41.UseGradient = False
        '
        '_ShapeControl39
        '
        Me._ShapeControl39.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl39.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl39.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl39.BorderWidth = 4
        Me._ShapeControl39.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl39.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl39.Location = New System.Drawing.Point(746, 346)
        Me._ShapeControl39.Name = "_ShapeControl39"
        Me._ShapeControl39.Shape = MyControls.ShapeControl.ShapeType.Triangle_Up
        Me._ShapeControl39.Size = New System.Drawing.Size(8, 9)
        Me._ShapeControl39.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl39.TabIndex = 350
        Me._ShapeControl39.UseGradient = False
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
        Me.pnlGPS.Location = New System.Drawing.Point(682, 365)
        Me.pnlGPS.Name = "pnlGPS"
        Me.pnlGPS.PreventMouseWheelScroll = False
        Me.pnlGPS.Size = New System.Drawing.Size(136, 76)
        Me.pnlGPS.TabIndex = 347
        Me.pnlGPS.Text = "GPS"
        Me.pnlGPS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlGPS.TextMarginHorizontal = 0
        Me.pnlGPS.TextMarginVertical = 6
        '
        'sbtGPS
        '
        Me.sbtGPS.BackColor = System.Drawing.Color.BurlyWood
        Me.sbtGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtGPS.Image = CType(resources.GetObject("sbtGPS.Image"), System.Drawing.Image)
        Me.sbtGPS.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtGPS.Location = New System.Drawing.Point(5, 5)
        Me.sbtGPS.Name = "sbtGPS"
        Me.sbtGPS.Size = New System.Drawing.Size(18, 15)
        Me.sbtGPS.TabIndex = 307
        Me.sbtGPS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtGPS.TextMarginHorizontal = 0
        Me.sbtGPS.TextMarginVertical = 0
        '
        'StateLabel24
        '
        Me.StateLabel24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StateLabel24.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel24.BlendFactor = 1.0!
        Me.StateLabel24.BlendPosition = 0.5!
        Me.StateLabel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel24.BorderWidth = 1.0!
        Me.StateLabel24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel24.Location = New System.Drawing.Point(58, 55)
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
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(6, 23)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(36, 13)
        Me.Label33.TabIndex = 148
        Me.Label33.Text = "VCXO"
        '
        'StateLabel25
        '
        Me.StateLabel25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StateLabel25.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel25.BlendFactor = 1.0!
        Me.StateLabel25.BlendPosition = 0.5!
        Me.StateLabel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel25.BorderWidth = 1.0!
        Me.StateLabel25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel25.Location = New System.Drawing.Point(58, 39)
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
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 39)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 13)
        Me.Label34.TabIndex = 146
        Me.Label34.Text = "Ref State"
        '
        'StateLabel26
        '
        Me.StateLabel26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StateLabel26.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel26.BlendFactor = 1.0!
        Me.StateLabel26.BlendPosition = 0.5!
        Me.StateLabel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel26.BorderWidth = 1.0!
        Me.StateLabel26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel26.Location = New System.Drawing.Point(58, 23)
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
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(6, 55)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(23, 13)
        Me.Label35.TabIndex = 144
        Me.Label35.Text = "Sat"
        '
        'StateLabel20
        '
        Me.StateLabel20.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.StateLabel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel20.BlendFactor = 1.0!
        Me.StateLabel20.BlendPosition = 0.5!
        Me.StateLabel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel20.BorderWidth = 1.0!
        Me.StateLabel20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel20.Location = New System.Drawing.Point(50, 24)
        Me.StateLabel20.Name = "StateLabel20"
        Me.StateLabel20.PreventMouseWheelScroll = False
        Me.StateLabel20.ShowAsNormalLabel = False
        Me.StateLabel20.Size = New System.Drawing.Size(79, 14)
        Me.StateLabel20.TabIndex = 304
        Me.StateLabel20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel20.TextMarginHorizontal = 0
        Me.StateLabel20.TextMarginVertical = 0
        Me.StateLabel20.VarName = "Bw"
        '
        '_ShapeControl6
        '
        Me._ShapeControl6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl6.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl6.BorderWidth = 4
        Me._ShapeControl6.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl6.Location = New System.Drawing.Point(37, 405)
        Me._ShapeControl6.Name = "_ShapeControl6"
        Me._ShapeControl6.Shape = MyControls.ShapeControl.ShapeType.Triangle_Left
        Me._ShapeControl6.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl6.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl6.TabIndex = 337
        Me._ShapeControl6.UseGradient = False
        '
        'MyShapeControl2
        '
        Me.MyShapeControl2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl2.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl2.BorderWidth = 4
        Me.MyShapeControl2.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl2.Location = New System.Drawing.Point(746, 451)
        Me.MyShapeControl2.Name = "MyShapeControl2"
        Me.MyShapeControl2.Shape = MyControls.ShapeControl.ShapeType.Pentagon_Up
        Me.MyShapeControl2.Size = New System.Drawing.Size(8, 9)
        Me.MyShapeControl2.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl2.TabIndex = 357
        Me.MyShapeControl2.UseGradient = False
        '
        'MyShapeControl3
        '
        Me.MyShapeControl3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl3.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl3.BorderWidth = 3
        Me.MyShapeControl3.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl3.Location = New System.Drawing.Point(750, 441)
        Me.MyShapeControl3.Name = "MyShapeControl3"
        Me.MyShapeControl3.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl3.Size = New System.Drawing.Size(1, 10)
        Me.MyShapeControl3.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl3.TabIndex = 358
        Me.MyShapeControl3.UseGradient = False
        '
        '_ShapeControl35
        '
        Me._ShapeControl35.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl35.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl35.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl35.BorderWidth = 4
        Me._ShapeControl35.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl35.Location = New System.Drawing.Point(817, 313)
        Me._ShapeControl35.Name = "_ShapeControl35"
        Me._ShapeControl35.Shape = MyControls.ShapeControl.ShapeType.Trapezoid
        Me._ShapeControl35.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl35.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl35.TabIndex = 346
        Me._ShapeControl35.UseGradient = False
        '
        'pnlPort
        '
        Me.pnlPort.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlPort.BlendFactor = 1.0!
        Me.pnlPort.BlendPosition = 0.5!
        Me.pnlPort.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPort.BorderWidth = 1.0!
        Me.pnlPort.Curvature = 8
        Me.pnlPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPort.Location = New System.Drawing.Point(834, 266)
        Me.pnlPort.Name = "pnlPort"
        Me.pnlPort.PreventMouseWheelScroll = False
        Me.pnlPort.Size = New System.Drawing.Size(52, 17)
        Me.pnlPort.TabIndex = 336
        Me.pnlPort.Text = "RF OUT"
        Me.pnlPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlPort.TextMarginHorizontal = 0
        Me.pnlPort.TextMarginVertical = 0
        '
        '_ShapeControl28
        '
        Me._ShapeControl28.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl28.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl28.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl28.BorderWidth = 3
        Me._ShapeControl28.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl28.Location = New System.Drawing.Point(30, 409)
        Me._ShapeControl28.Name = "_ShapeControl28"
        Me._ShapeControl28.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl28.Size = New System.Drawing.Size(7, 1)
        Me._ShapeControl28.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl28.TabIndex = 329
        Me._ShapeControl28.UseGradient = False
        '
        'pnlRfPart
        '
        Me.pnlRfPart.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlRfPart.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.pnlRfPart.BlendFactor = 1.0!
        Me.pnlRfPart.BlendPosition = 0.5!
        Me.pnlRfPart.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlRfPart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRfPart.BorderWidth = 1.5!
        Me.pnlRfPart.Controls.Add(Me.sbtRfPart)
        Me.pnlRfPart.Controls.Add(Me.pnlPrecorrector)
        Me.pnlRfPart.Controls.Add(Me.StateLabel18)
        Me.pnlRfPart.Controls.Add(Me.Label20)
        Me.pnlRfPart.Controls.Add(Me.StateLabel19)
        Me.pnlRfPart.Controls.Add(Me.Label21)
        Me.pnlRfPart.Controls.Add(Me.StateLabel20)
        Me.pnlRfPart.Controls.Add(Me.Label22)
        Me.pnlRfPart.Curvature = 4
        Me.pnlRfPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRfPart.Location = New System.Drawing.Point(682, 201)
        Me.pnlRfPart.Name = "pnlRfPart"
        Me.pnlRfPart.PreventMouseWheelScroll = False
        Me.pnlRfPart.Size = New System.Drawing.Size(136, 146)
        Me.pnlRfPart.TabIndex = 320
        Me.pnlRfPart.Text = "RF Part"
        Me.pnlRfPart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlRfPart.TextMarginHorizontal = 0
        Me.pnlRfPart.TextMarginVertical = 7
        '
        'sbtRfPart
        '
        Me.sbtRfPart.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.sbtRfPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtRfPart.Image = CType(resources.GetObject("sbtRfPart.Image"), System.Drawing.Image)
        Me.sbtRfPart.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtRfPart.Location = New System.Drawing.Point(5, 5)
        Me.sbtRfPart.Name = "sbtRfPart"
        Me.sbtRfPart.Size = New System.Drawing.Size(18, 15)
        Me.sbtRfPart.TabIndex = 347
        Me.sbtRfPart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtRfPart.TextMarginHorizontal = 0
        Me.sbtRfPart.TextMarginVertical = 0
        '
        '_ShapeControl19
        '
        Me._ShapeControl19.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl19.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl19.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl19.BorderWidth = 3
        Me._ShapeControl19.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl19.Location = New System.Drawing.Point(750, 151)
        Me._ShapeControl19.Name = "_ShapeControl19"
        Me._ShapeControl19.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl19.Size = New System.Drawing.Size(1, 42)
        Me._ShapeControl19.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl19.TabIndex = 313
        Me._ShapeControl19.UseGradient = False
        '
        '_ShapeControl17
        '
        Me._ShapeControl17.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl17.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl17.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl17.BorderWidth = 4
        Me._ShapeControl17.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl17.Location = New System.Drawing.Point(306, 154)
        Me._ShapeControl17.Name = "_ShapeControl17"
        Me._ShapeControl17.Shape = MyControls.ShapeControl.ShapeType.Triangle_Left
        Me._ShapeControl17.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl17.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl17.TabIndex = 311
        Me._ShapeControl17.UseGradient = False
        '
        '_ShapeControl18
        '
        Me._ShapeControl18.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl18.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl18.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl18.BorderWidth = 3
        Me._ShapeControl18.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl18.Location = New System.Drawing.Point(296, 158)
        Me._ShapeControl18.Name = "_ShapeControl18"
        Me._ShapeControl18.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl18.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl18.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl18.TabIndex = 312
        Me._ShapeControl18.UseGradient = False
        '
        '_ShapeControl16
        '
        Me._ShapeControl16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl16.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl16.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl16.BorderWidth = 3
        Me._ShapeControl16.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl16.Location = New System.Drawing.Point(736, 150)
        Me._ShapeControl16.Name = "_ShapeControl16"
        Me._ShapeControl16.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl16.Size = New System.Drawing.Size(15, 1)
        Me._ShapeControl16.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl16.TabIndex = 310
        Me._ShapeControl16.UseGradient = False
        '
    End Sub

End Class
