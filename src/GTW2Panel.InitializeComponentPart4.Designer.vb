Partial Public Class GTW2Panel
    Inherits GraphicPanel

#Region "Component Designer"
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GTW2Panel))
        '
        'GtwIn2Port
        '
        Me.GtwIn2Port.ConnectionFrom = "None"
        Me.GtwIn2Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.GtwIn2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GtwIn2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.GtwIn2Port.Location = New System.Drawing.Point(126, 222)
        Me.GtwIn2Port.Name = "GtwIn2Port"
        Me.GtwIn2Port.PortColor = System.Drawing.Color.Transparent
        Me.GtwIn2Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.GtwIn2Port.PortName = "GTW BASE PLP2"
        Me.GtwIn2Port.Size = New System.Drawing.Size(20, 10)
        Me.GtwIn2Port.TabIndex = 31
        '
        'IntTx3Port
        '
        Me.IntTx3Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IntTx3Port.BackColor = System.Drawing.Color.LightYellow
        Me.IntTx3Port.ConnectableInputs = CType(resources.GetObject("IntTx3Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.IntTx3Port.ConnectionFrom = "None"
        Me.IntTx3Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.IntTx3Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntTx3Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntTx3Port.Location = New System.Drawing.Point(126, 128)
        Me.IntTx3Port.Name = "IntTx3Port"
        Me.IntTx3Port.PortColor = System.Drawing.Color.Transparent
        Me.IntTx3Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.IntTx3Port.PortName = "Int Tx3"
        Me.IntTx3Port.Size = New System.Drawing.Size(20, 10)
        Me.IntTx3Port.TabIndex = 41
        '
        'IntRx3Port
        '
        Me.IntRx3Port.BackColor = System.Drawing.Color.LightYellow
        Me.IntRx3Port.Connected = False
        Me.IntRx3Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntRx3Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntRx3Port.Location = New System.Drawing.Point(2, 128)
        Me.IntRx3Port.Name = "IntRx3Port"
        Me.IntRx3Port.PortColor = System.Drawing.Color.Peru
        Me.IntRx3Port.PortColored = False
        Me.IntRx3Port.PortName = "Int Rx3"
        Me.IntRx3Port.Size = New System.Drawing.Size(20, 10)
        Me.IntRx3Port.TabIndex = 40
        '
        'trPanel
        '
        Me.trPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trPanel.BackColor = System.Drawing.Color.LightYellow
        Me.trPanel.Location = New System.Drawing.Point(23, 3)
        Me.trPanel.Name = "trPanel"
        Me.trPanel.Size = New System.Drawing.Size(102, 451)
        Me.trPanel.TabIndex = 39
        Me.trPanel.Text = "Router"
        Me.trPanel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GtwOutPort
        '
        Me.GtwOutPort.BackColor = System.Drawing.Color.LightYellow
        Me.GtwOutPort.Connected = False
        Me.GtwOutPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GtwOutPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.GtwOutPort.Location = New System.Drawing.Point(2, 324)
        Me.GtwOutPort.Name = "GtwOutPort"
        Me.GtwOutPort.PortColor = System.Drawing.Color.SlateBlue
        Me.GtwOutPort.PortColored = False
        Me.GtwOutPort.PortName = "GTW"
        Me.GtwOutPort.Size = New System.Drawing.Size(20, 10)
        Me.GtwOutPort.TabIndex = 37
        '
        'GtwIn3Port
        '
        Me.GtwIn3Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GtwIn3Port.BackColor = System.Drawing.Color.LightYellow
        Me.GtwIn3Port.ConnectableInputs = CType(resources.GetObject("GtwIn3Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.GtwIn3Port.ConnectionFrom = "None"
        Me.GtwIn3Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.GtwIn3Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GtwIn3Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.GtwIn3Port.Location = New System.Drawing.Point(126, 240)
        Me.GtwIn3Port.Name = "GtwIn3Port"
        Me.GtwIn3Port.PortColor = System.Drawing.Color.Transparent
        Me.GtwIn3Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.GtwIn3Port.PortName = "GTW BASE PLP3"
        Me.GtwIn3Port.Size = New System.Drawing.Size(20, 10)
        Me.GtwIn3Port.TabIndex = 32
        '
        'IntTx2Port
        '
        Me.IntTx2Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IntTx2Port.BackColor = System.Drawing.Color.LightYellow
        Me.IntTx2Port.ConnectableInputs = CType(resources.GetObject("IntTx2Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.IntTx2Port.ConnectionFrom = "None"
        Me.IntTx2Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.IntTx2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntTx2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntTx2Port.Location = New System.Drawing.Point(126, 109)
        Me.IntTx2Port.Name = "IntTx2Port"
        Me.IntTx2Port.PortColor = System.Drawing.Color.Transparent
        Me.IntTx2Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.IntTx2Port.PortName = "Int Tx2"
        Me.IntTx2Port.Size = New System.Drawing.Size(20, 10)
        Me.IntTx2Port.TabIndex = 25
        '
        'IntTx1Port
        '
        Me.IntTx1Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IntTx1Port.BackColor = System.Drawing.Color.LightYellow
        Me.IntTx1Port.ConnectableInputs = CType(resources.GetObject("IntTx1Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.IntTx1Port.ConnectionFrom = "None"
        Me.IntTx1Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.IntTx1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntTx1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntTx1Port.Location = New System.Drawing.Point(126, 90)
        Me.IntTx1Port.Name = "IntTx1Port"
        Me.IntTx1Port.PortColor = System.Drawing.Color.Transparent
        Me.IntTx1Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.IntTx1Port.PortName = "Int Tx1"
        Me.IntTx1Port.Size = New System.Drawing.Size(20, 10)
        Me.IntTx1Port.TabIndex = 24
        '
        'IntRx2Port
        '
        Me.IntRx2Port.BackColor = System.Drawing.Color.LightYellow
        Me.IntRx2Port.Connected = False
        Me.IntRx2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntRx2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntRx2Port.Location = New System.Drawing.Point(2, 109)
        Me.IntRx2Port.Name = "IntRx2Port"
        Me.IntRx2Port.PortColor = System.Drawing.Color.Orange
        Me.IntRx2Port.PortColored = False
        Me.IntRx2Port.PortName = "Int Rx2"
        Me.IntRx2Port.Size = New System.Drawing.Size(20, 10)
        Me.IntRx2Port.TabIndex = 23
        '
        'IntRx1Port
        '
        Me.IntRx1Port.BackColor = System.Drawing.Color.LightYellow
        Me.IntRx1Port.Connected = False
        Me.IntRx1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntRx1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntRx1Port.Location = New System.Drawing.Point(2, 90)
        Me.IntRx1Port.Name = "IntRx1Port"
        Me.IntRx1Port.PortColor = System.Drawing.Color.Sienna
        Me.IntRx1Port.PortColored = False
        Me.IntRx1Port.PortName = "Int Rx1"
        Me.IntRx1Port.Size = New System.Drawing.Size(20, 10)
        Me.IntRx1Port.TabIndex = 22
        '
        'SfpTx4Port
        '
        Me.SfpTx4Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SfpTx4Port.BackColor = System.Drawing.Color.LightYellow
        Me.SfpTx4Port.ConnectableInputs = CType(resources.GetObject("SfpTx4Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.SfpTx4Port.ConnectionFrom = "None"
        Me.SfpTx4Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx4Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpTx4Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpTx4Port.Location = New System.Drawing.Point(126, 67)
        Me.SfpTx4Port.Name = "SfpTx4Port"
        Me.SfpTx4Port.PortColor = System.Drawing.Color.Transparent
        Me.SfpTx4Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx4Port.PortName = "SFP Tx4"
        Me.SfpTx4Port.Size = New System.Drawing.Size(20, 10)
        Me.SfpTx4Port.TabIndex = 21
        '
        'SfpTx3Port
        '
        Me.SfpTx3Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SfpTx3Port.BackColor = System.Drawing.Color.LightYellow
        Me.SfpTx3Port.ConnectableInputs = CType(resources.GetObject("SfpTx3Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.SfpTx3Port.ConnectionFrom = "None"
        Me.SfpTx3Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx3Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpTx3Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpTx3Port.Location = New System.Drawing.Point(126, 48)
        Me.SfpTx3Port.Name = "SfpTx3Port"
        Me.SfpTx3Port.PortColor = System.Drawing.Color.Transparent
        Me.SfpTx3Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx3Port.PortName = "SFP Tx3"
        Me.SfpTx3Port.Size = New System.Drawing.Size(20, 10)
        Me.SfpTx3Port.TabIndex = 20
        '
        'SfpTx2Port
        '
        Me.SfpTx2Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SfpTx2Port.BackColor = System.Drawing.Color.LightYellow
        Me.SfpTx2Port.ConnectableInputs = CType(resources.GetObject("SfpTx2Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.SfpTx2Port.ConnectionFrom = "None"
        Me.SfpTx2Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpTx2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpTx2Port.Location = New System.Drawing.Point(126, 29)
        Me.SfpTx2Port.Name = "SfpTx2Port"
        Me.SfpTx2Port.PortColor = System.Drawing.Color.Transparent
        Me.SfpTx2Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx2Port.PortName = "SFP Tx2"
        Me.SfpTx2Port.Size = New System.Drawing.Size(20, 10)
        Me.SfpTx2Port.TabIndex = 19
        '
        'SfpRx4Port
        '
        Me.SfpRx4Port.BackColor = System.Drawing.Color.LightYellow
        Me.SfpRx4Port.Connected = False
        Me.SfpRx4Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpRx4Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpRx4Port.Location = New System.Drawing.Point(2, 67)
        Me.SfpRx4Port.Name = "SfpRx4Port"
        Me.SfpRx4Port.PortColor = System.Drawing.Color.LimeGreen
        Me.SfpRx4Port.PortColored = False
        Me.SfpRx4Port.PortName = "SFP Rx4"
        Me.SfpRx4Port.Size = New System.Drawing.Size(20, 10)
        Me.SfpRx4Port.TabIndex = 18
        '
        'SfpRx3Port
        '
        Me.SfpRx3Port.BackColor = System.Drawing.Color.LightYellow
        Me.SfpRx3Port.Connected = False
        Me.SfpRx3Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpRx3Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpRx3Port.Location = New System.Drawing.Point(2, 48)
        Me.SfpRx3Port.Name = "SfpRx3Port"
        Me.SfpRx3Port.PortColor = System.Drawing.Color.HotPink
        Me.SfpRx3Port.PortColored = False
        Me.SfpRx3Port.PortName = "SFP Rx3"
        Me.SfpRx3Port.Size = New System.Drawing.Size(20, 10)
        Me.SfpRx3Port.TabIndex = 17
        '
        'SfpRx2Port
        '
        Me.SfpRx2Port.BackColor = System.Drawing.Color.LightYellow
        Me.SfpRx2Port.Connected = False
        Me.SfpRx2Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpRx2Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpRx2Port.Location = New System.Drawing.Point(2, 29)
        Me.SfpRx2Port.Name = "SfpRx2Port"
        Me.SfpRx2Port.PortColor = System.Drawing.Color.Teal
        Me.SfpRx2Port.PortColored = False
        Me.SfpRx2Port.PortName = "SFP Rx2"
        Me.SfpRx2Port.Size = New System.Drawing.Size(20, 10)
        Me.SfpRx2Port.TabIndex = 16
        '
        'SfpTx1Port
        '
        Me.SfpTx1Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SfpTx1Port.BackColor = System.Drawing.Color.LightYellow
        Me.SfpTx1Port.ConnectableInputs = CType(resources.GetObject("SfpTx1Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.SfpTx1Port.ConnectionFrom = "None"
        Me.SfpTx1Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpTx1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpTx1Port.Location = New System.Drawing.Point(126, 10)
        Me.SfpTx1Port.Name = "SfpTx1Port"
        Me.SfpTx1Port.PortColor = System.Drawing.Color.Transparent
        Me.SfpTx1Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.SfpTx1Port.PortName = "SFP Tx1"
        Me.SfpTx1Port.Size = New System.Drawing.Size(20, 10)
        Me.SfpTx1Port.TabIndex = 15
        '
        'SfpRx1Port
        '
        Me.SfpRx1Port.BackColor = System.Drawing.Color.LightYellow
        Me.SfpRx1Port.Connected = False
        Me.SfpRx1Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfpRx1Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.SfpRx1Port.Location = New System.Drawing.Point(2, 10)
        Me.SfpRx1Port.Name = "SfpRx1Port"
        Me.SfpRx1Port.PortColor = System.Drawing.Color.DodgerBlue
        Me.SfpRx1Port.PortColored = False
        Me.SfpRx1Port.PortName = "SFP Rx1"
        Me.SfpRx1Port.Size = New System.Drawing.Size(20, 10)
        Me.SfpRx1Port.TabIndex = 14
        '
        'GtwIn4Port
        '
        Me.GtwIn4Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GtwIn4Port.BackColor = System.Drawing.Color.LightYellow
        Me.GtwIn4Port.ConnectableInputs = CType(resources.GetObject("GtwIn4Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.GtwIn4Port.ConnectionFrom = "None"
        Me.GtwIn4Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.GtwIn4Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GtwIn4Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.GtwIn4Port.Location = New System.Drawing.Point(126, 258)
        Me.GtwIn4Port.Name = "GtwIn4Port"
        Me.GtwIn4Port.PortColor = System.Drawing.Color.Transparent
        Me.GtwIn4Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.GtwIn4Port.PortName = "GTW BASE PLP4"
        Me.GtwIn4Port.Size = New System.Drawing.Size(20, 10)
        Me.GtwIn4Port.TabIndex = 33
        '
        'GtwIn5Port
        '
        Me.GtwIn5Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GtwIn5Port.BackColor = System.Drawing.Color.LightYellow
        Me.GtwIn5Port.ConnectableInputs = CType(resources.GetObject("GtwIn5Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.GtwIn5Port.ConnectionFrom = "None"
        Me.GtwIn5Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.GtwIn5Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GtwIn5Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.GtwIn5Port.Location = New System.Drawing.Point(126, 276)
        Me.GtwIn5Port.Name = "GtwIn5Port"
        Me.GtwIn5Port.PortColor = System.Drawing.Color.Transparent
        Me.GtwIn5Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.GtwIn5Port.PortName = "GTW BASE PLP5"
        Me.GtwIn5Port.Size = New System.Drawing.Size(20, 10)
        Me.GtwIn5Port.TabIndex = 34
        '
        'GtwIn6Port
        '
        Me.GtwIn6Port.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GtwIn6Port.BackColor = System.Drawing.Color.LightYellow
        Me.GtwIn6Port.ConnectableInputs = CType(resources.GetObject("GtwIn6Port.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.GtwIn6Port.ConnectionFrom = "None"
        Me.GtwIn6Port.Cursor = System.Windows.Forms.Cursors.Default
        Me.GtwIn6Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GtwIn6Port.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.GtwIn6Port.Location = New System.Drawing.Point(126, 294)
        Me.GtwIn6Port.Name = "GtwIn6Port"
        Me.GtwIn6Port.PortColor = System.Drawing.Color.Transparent
        Me.GtwIn6Port.PortCursor = System.Windows.Forms.Cursors.Default
        Me.GtwIn6Port.PortName = "GTW BASE PLP6"
        Me.GtwIn6Port.Size = New System.Drawing.Size(20, 10)
        Me.GtwIn6Port.TabIndex = 35
        '
        'InputPort1
        '
        Me.InputPort1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputPort1.BackColor = System.Drawing.Color.LightYellow
        Me.InputPort1.ConnectableInputs = CType(resources.GetObject("InputPort1.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.InputPort1.ConnectionFrom = "None"
        Me.InputPort1.Cursor = System.Windows.Forms.Cursors.Default
        Me.InputPort1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputPort1.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.InputPort1.Location = New System.Drawing.Point(126, 346)
        Me.InputPort1.Name = "InputPort1"
        Me.InputPort1.PortColor = System.Drawing.Color.Transparent
        Me.InputPort1.PortCursor = System.Windows.Forms.Cursors.Default
        Me.InputPort1.PortName = "GTW LITE PLP1"
        Me.InputPort1.Size = New System.Drawing.Size(20, 10)
        Me.InputPort1.TabIndex = 42
        '
        'InputPort2
        '
        Me.InputPort2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputPort2.BackColor = System.Drawing.Color.LightYellow
        Me.InputPort2.ConnectableInputs = CType(resources.GetObject("InputPort2.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.InputPort2.ConnectionFrom = "None"
        Me.InputPort2.Cursor = System.Windows.Forms.Cursors.Default
        Me.InputPort2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputPort2.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.InputPort2.Location = New System.Drawing.Point(126, 364)
        Me.InputPort2.Name = "InputPort2"
        Me.InputPort2.PortColor = System.Drawing.Color.Transparent
        Me.InputPort2.PortCursor = System.Windows.Forms.Cursors.Default
        Me.InputPort2.PortName = "GTW LITE PLP2"
        Me.InputPort2.Size = New System.Drawing.Size(20, 10)
        Me.InputPort2.TabIndex = 43
        '
        'InputPort3
        '
        Me.InputPort3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputPort3.BackColor = System.Drawing.Color.LightYellow
        Me.InputPort3.ConnectableInputs = CType(resources.GetObject("InputPort3.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.InputPort3.ConnectionFrom = "None"
        Me.InputPort3.Cursor = System.Windows.Forms.Cursors.Default
        Me.InputPort3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputPort3.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.InputPort3.Location = New System.Drawing.Point(126, 382)
        Me.InputPort3.Name = "InputPort3"
        Me.InputPort3.PortColor = System.Drawing.Color.Transparent
        Me.InputPort3.PortCursor = System.Windows.Forms.Cursors.Default
        Me.InputPort3.PortName = "GTW LITE PLP3"
        Me.InputPort3.Size = New System.Drawing.Size(20, 10)
        Me.InputPort3.TabIndex = 44
        '
        'InputPort4
        '
        Me.InputPort4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputPort4.BackColor = System.Drawing.Color.LightYellow
        Me.InputPort4.ConnectableInputs = CType(resources.GetObject("InputPort4.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.InputPort4.ConnectionFrom = "None"
        Me.InputPort4.Cursor = System.Windows.Forms.Cursors.Default
        Me.InputPort4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputPort4.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.InputPort4.Location = New System.Drawing.Point(126, 400)
        Me.InputPort4.Name = "InputPort4"
        Me.InputPort4.PortColor = System.Drawing.Color.Transparent
        Me.InputPort4.PortCursor = System.Windows.Forms.Cursors.Default
        Me.InputPort4.PortName = "GTW LITE PLP4"
        Me.InputPort4.Size = New System.Drawing.Size(20, 10)
        Me.InputPort4.TabIndex = 45
        '
        'InputPort5
        '
        Me.InputPort5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputPort5.BackColor = System.Drawing.Color.LightYellow
        Me.InputPort5.ConnectableInputs = CType(resources.GetObject("InputPort5.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.InputPort5.ConnectionFrom = "None"
        Me.InputPort5.Cursor = System.Windows.Forms.Cursors.Default
        Me.InputPort5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputPort5.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.InputPort5.Location = New System.Drawing.Point(126, 418)
        Me.InputPort5.Name = "InputPort5"
        Me.InputPort5.PortColor = System.Drawing.Color.Transparent
        Me.InputPort5.PortCursor = System.Windows.Forms.Cursors.Default
        Me.InputPort5.PortName = "GTW LITE PLP5"
        Me.InputPort5.Size = New System.Drawing.Size(20, 10)
        Me.InputPort5.TabIndex = 46
        '
        'InputPort6
        '
        Me.InputPort6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputPort6.BackColor = System.Drawing.Color.LightYellow
        Me.InputPort6.ConnectableInputs = CType(resources.GetObject("InputPort6.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.InputPort6.ConnectionFrom = "None"
        Me.InputPort6.Cursor = System.Windows.Forms.Cursors.Default
        Me.InputPort6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputPort6.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.InputPort6.Location = New System.Drawing.Point(126, 436)
        Me.InputPort6.Name = "InputPort6"
        Me.InputPort6.PortColor = System.Drawing.Color.Transparent
        Me.InputPort6.PortCursor = System.Windows.Forms.Cursors.Default
        Me.InputPort6.PortName = "GTW LITE PLP6"
        Me.InputPort6.Size = New System.Drawing.Size(20, 10)
        Me.InputPort6.TabIndex = 47
        '
        'lblInt2StateTx
        '
        Me.lblInt2StateTx.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblInt2StateTx.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblInt2StateTx.BlendFactor = 1.0!
        Me.lblInt2StateTx.BlendPosition = 0.5!
        Me.lblInt2StateTx.BorderWidth = 1.0!
        Me.lblInt2StateTx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt2StateTx.Location = New System.Drawing.Point(726, 129)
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
        Me.lblInt1StateTx.Location = New System.Drawing.Point(726, 110)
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
        'lblSfpTx4State
        '
        Me.lblSfpTx4State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpTx4State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpTx4State.BlendFactor = 1.0!
        Me.lblSfpTx4State.BlendPosition = 0.5!
        Me.lblSfpTx4State.BorderWidth = 1.0!
        Me.lblSfpTx4State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpTx4State.Location = New System.Drawing.Point(726, 87)
        Me.lblSfpTx4State.Name = "lblSfpTx4State"
        Me.lblSfpTx4State.PreventMouseWheelScroll = False
        Me.lblSfpTx4State.ShowAsNormalLabel = False
        Me.lblSfpTx4State.Size = New System.Drawing.Size(79, 14)
        Me.lblSfpTx4State.TabIndex = 99
        Me.lblSfpTx4State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSfpTx4State.TextMarginHorizontal = 0
        Me.lblSfpTx4State.TextMarginVertical = 0
        Me.lblSfpTx4State.VarName = "Tx4 State"
        '
        'lblSfpTx3State
        '
        Me.lblSfpTx3State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpTx3State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpTx3State.BlendFactor = 1.0!
        Me.lblSfpTx3State.BlendPosition = 0.5!
        Me.lblSfpTx3State.BorderWidth = 1.0!
        Me.lblSfpTx3State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpTx3State.Location = New System.Drawing.Point(726, 68)
        Me.lblSfpTx3State.Name = "lblSfpTx3State"
        Me.lblSfpTx3State.PreventMouseWheelScroll = False
        Me.lblSfpTx3State.ShowAsNormalLabel = False
        Me.lblSfpTx3State.Size = New System.Drawing.Size(79, 14)
        Me.lblSfpTx3State.TabIndex = 98
        Me.lblSfpTx3State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSfpTx3State.TextMarginHorizontal = 0
        Me.lblSfpTx3State.TextMarginVertical = 0
        Me.lblSfpTx3State.VarName = "Tx3 State"
        '
        'lblSfpTx2State
        '
        Me.lblSfpTx2State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpTx2State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpTx2State.BlendFactor = 1.0!
        Me.lblSfpTx2State.BlendPosition = 0.5!
        Me.lblSfpTx2State.BorderWidth = 1.0!
        Me.lblSfpTx2State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpTx2State.Location = New System.Drawing.Point(726, 49)
        Me.lblSfpTx2State.Name = "lblSfpTx2State"
        Me.lblSfpTx2State.PreventMouseWheelScroll = False
        Me.lblSfpTx2State.ShowAsNormalLabel = False
        Me.lblSfpTx2State.Size = New System.Drawing.Size(79, 14)
        Me.lblSfpTx2State.TabIndex = 97
        Me.lblSfpTx2State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSfpTx2State.TextMarginHorizontal = 0
        Me.lblSfpTx2State.TextMarginVertical = 0
        Me.lblSfpTx2State.VarName = "Tx2 State"
        '
        'lblSfpTx1State
        '
        Me.lblSfpTx1State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpTx1State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpTx1State.BlendFactor = 1.0!
        Me.lblSfpTx1State.BlendPosition = 0.5!
        Me.lblSfpTx1State.BorderWidth = 1.0!
        Me.lblSfpTx1State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpTx1State.Location = New System.Drawing.Point(726, 30)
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
        'lblInt2StateRx
        '
        Me.lblInt2StateRx.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblInt2StateRx.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblInt2StateRx.BlendFactor = 1.0!
        Me.lblInt2StateRx.BlendPosition = 0.5!
        Me.lblInt2StateRx.BorderWidth = 1.0!
        Me.lblInt2StateRx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt2StateRx.Location = New System.Drawing.Point(281, 129)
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
        'lblInt1StateRx
        '
        Me.lblInt1StateRx.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblInt1StateRx.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblInt1StateRx.BlendFactor = 1.0!
        Me.lblInt1StateRx.BlendPosition = 0.5!
        Me.lblInt1StateRx.BorderWidth = 1.0!
        Me.lblInt1StateRx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInt1StateRx.Location = New System.Drawing.Point(281, 110)
        Me.lblInt1StateRx.Name = "lblInt1StateRx"
        Me.lblInt1StateRx.PreventMouseWheelScroll = False
        Me.lblInt1StateRx.ShowAsNormalLabel = False
        Me.lblInt1StateRx.Size = New System.Drawing.Size(79, 14)
        Me.lblInt1StateRx.TabIndex = 114
        Me.lblInt1StateRx.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblInt1StateRx.TextMarginHorizontal = 0
        Me.lblInt1StateRx.TextMarginVertical = 0
        Me.lblInt1StateRx.VarName = "Int1 State"
        '
        'lblSfpRx4State
        '
        Me.lblSfpRx4State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpRx4State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpRx4State.BlendFactor = 1.0!
        Me.lblSfpRx4State.BlendPosition = 0.5!
        Me.lblSfpRx4State.BorderWidth = 1.0!
        Me.lblSfpRx4State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpRx4State.Location = New System.Drawing.Point(281, 87)
        Me.lblSfpRx4State.Name = "lblSfpRx4State"
        Me.lblSfpRx4State.PreventMouseWheelScroll = False
        Me.lblSfpRx4State.ShowAsNormalLabel = False
        Me.lblSfpRx4State.Size = New System.Drawing.Size(79, 14)
        Me.lblSfpRx4State.TabIndex = 87
        Me.lblSfpRx4State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSfpRx4State.TextMarginHorizontal = 0
        Me.lblSfpRx4State.TextMarginVertical = 0
        Me.lblSfpRx4State.VarName = "Rx4 State"
        '
        'lblSfpRx3State
        '
        Me.lblSfpRx3State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpRx3State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpRx3State.BlendFactor = 1.0!
        Me.lblSfpRx3State.BlendPosition = 0.5!
        Me.lblSfpRx3State.BorderWidth = 1.0!
        Me.lblSfpRx3State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpRx3State.Location = New System.Drawing.Point(281, 68)
        Me.lblSfpRx3State.Name = "lblSfpRx3State"
        Me.lblSfpRx3State.PreventMouseWheelScroll = False
        Me.lblSfpRx3State.ShowAsNormalLabel = False
        Me.lblSfpRx3State.Size = New System.Drawing.Size(79, 14)
        Me.lblSfpRx3State.TabIndex = 86
        Me.lblSfpRx3State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSfpRx3State.TextMarginHorizontal = 0
        Me.lblSfpRx3State.TextMarginVertical = 0
        Me.lblSfpRx3State.VarName = "Rx3 State"
        '
        'lblSfpRx2State
        '
        Me.lblSfpRx2State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpRx2State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpRx2State.BlendFactor = 1.0!
        Me.lblSfpRx2State.BlendPosition = 0.5!
        Me.lblSfpRx2State.BorderWidth = 1.0!
        Me.lblSfpRx2State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpRx2State.Location = New System.Drawing.Point(281, 49)
        Me.lblSfpRx2State.Name = "lblSfpRx2State"
        Me.lblSfpRx2State.PreventMouseWheelScroll = False
        Me.lblSfpRx2State.ShowAsNormalLabel = False
        Me.lblSfpRx2State.Size = New System.Drawing.Size(79, 14)
        Me.lblSfpRx2State.TabIndex = 82
        Me.lblSfpRx2State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSfpRx2State.TextMarginHorizontal = 0
        Me.lblSfpRx2State.TextMarginVertical = 0
        Me.lblSfpRx2State.VarName = "Rx2 State"
        '
        'lblSfpRx1State
        '
        Me.lblSfpRx1State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSfpRx1State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSfpRx1State.BlendFactor = 1.0!
        Me.lblSfpRx1State.BlendPosition = 0.5!
        Me.lblSfpRx1State.BorderWidth = 1.0!
        Me.lblSfpRx1State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfpRx1State.Location = New System.Drawing.Point(281, 30)
        Me.lblSfpRx1State.Name = "lblSfpRx1State"
        Me.lblSfpRx1State.PreventMouseWheelScroll = False
        Me.lblSfpRx1State.ShowAsNormalLabel = False
        Me.lblSfpRx1State.Size = New System.Drawing.Size(79, 14)
        Me.lblSfpRx1State.TabIndex = 81
        Me.lblSfpRx1State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSfpRx1State.TextMarginHorizontal = 0
        Me.lblSfpRx1State.TextMarginVertical = 0
        Me.lblSfpRx1State.VarName = "Rx1 State"
        '
        '_ShapeControl58
        '
        Me._ShapeControl58.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl58.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl58.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl58.BorderWidth = 4
        Me._ShapeControl58.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl58.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl58.Location = New System.Drawing.Point(367, 355)
        Me._ShapeControl58.Name = "_ShapeControl58"
        Me._ShapeControl58.Shape = MyControls.ShapeControl.ShapeType.Oval
        Me._ShapeControl58.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl58.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl58.TabIndex = 66
        Me._ShapeControl58.UseGradient = False
        '
        '_ShapeControl57
        '
        Me._ShapeControl57.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me._ShapeControl57.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl57.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl57.BorderWidth = 3
        Me._ShapeControl57.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl57.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl57.Location = New System.Drawing.Point(307, 359)
        Me._ShapeControl57.Name = "_ShapeControl57"
        Me._ShapeControl57.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl57.Size = New System.Drawing.Size(60, 1)
        Me._ShapeControl57.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl57.TabIndex = 67
        Me._ShapeControl57.UseGradient = False
        '
        'Sfp1InputPortInterface
        '
        Me.Sfp1InputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp1InputPortInterface.InterfaceName = "Rx1"
        Me.Sfp1InputPortInterface.Location = New System.Drawing.Point(27, 37)
        Me.Sfp1InputPortInterface.Name = "Sfp1InputPortInterface"
        Me.Sfp1InputPortInterface.PortName = "SFP 1"
        Me.Sfp1InputPortInterface.ReadOnly = False
        Me.Sfp1InputPortInterface.Size = New System.Drawing.Size(349, 17)
        Me.Sfp1InputPortInterface.TabIndex = 400
        Me.Sfp1InputPortInterface.VCText = ""
        Me.Sfp1InputPortInterface.VCVisible = False
        '
        'Sfp2InputPortInterface
        '
        Me.Sfp2InputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp2InputPortInterface.InterfaceName = "Rx2"
        Me.Sfp2InputPortInterface.Location = New System.Drawing.Point(27, 56)
        Me.Sfp2InputPortInterface.Name = "Sfp2InputPortInterface"
        Me.Sfp2InputPortInterface.PortName = "SFP 2"
        Me.Sfp2InputPortInterface.ReadOnly = False
        Me.Sfp2InputPortInterface.Size = New System.Drawing.Size(349, 17)
        Me.Sfp2InputPortInterface.TabIndex = 401
        Me.Sfp2InputPortInterface.VCText = ""
        Me.Sfp2InputPortInterface.VCVisible = False
        '
        'Int1InputPortInterface
        '
        Me.Int1InputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Int1InputPortInterface.InterfaceName = "Int1"
        Me.Int1InputPortInterface.Location = New System.Drawing.Point(27, 117)
        Me.Int1InputPortInterface.Name = "Int1InputPortInterface"
        Me.Int1InputPortInterface.PortName = "Int 1"
        Me.Int1InputPortInterface.ReadOnly = False
        Me.Int1InputPortInterface.Size = New System.Drawing.Size(349, 17)
        Me.Int1InputPortInterface.TabIndex = 402
        Me.Int1InputPortInterface.VCText = ""
        Me.Int1InputPortInterface.VCVisible = False
        '
        'Int2InputPortInterface
        '
        Me.Int2InputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Int2InputPortInterface.InterfaceName = "Int2"
        Me.Int2InputPortInterface.Location = New System.Drawing.Point(27, 136)
        Me.Int2InputPortInterface.Name = "Int2InputPortInterface"
        Me.Int2InputPortInterface.PortName = "Int 2"
        Me.Int2InputPortInterface.ReadOnly = False
        Me.Int2InputPortInterface.Size = New System.Drawing.Size(349, 17)
        Me.Int2InputPortInterface.TabIndex = 403
        Me.Int2InputPortInterface.VCText = ""
        Me.Int2InputPortInterface.VCVisible = False
        '
        'Int3InputPortInterface
        '
        Me.Int3InputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Int3InputPortInterface.InterfaceName = "Int3"
        Me.Int3InputPortInterface.Location = New System.Drawing.Point(27, 155)
        Me.Int3InputPortInterface.Name = "Int3InputPortInterface"
        Me.Int3InputPortInterface.PortName = "Int 3"
        Me.Int3InputPortInterface.ReadOnly = False
        Me.Int3InputPortInterface.Size = New System.Drawing.Size(349, 17)
        Me.Int3InputPortInterface.TabIndex = 404
        Me.Int3InputPortInterface.VCText = ""
        Me.Int3InputPortInterface.VCVisible = False
        '
        'Sfp3InputPortInterface
        '
        Me.Sfp3InputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp3InputPortInterface.InterfaceName = "Rx3"
        Me.Sfp3InputPortInterface.Location = New System.Drawing.Point(27, 75)
        Me.Sfp3InputPortInterface.Name = "Sfp3InputPortInterface"
        Me.Sfp3InputPortInterface.PortName = "SFP 3"
        Me.Sfp3InputPortInterface.ReadOnly = False
        Me.Sfp3InputPortInterface.Size = New System.Drawing.Size(349, 17)
        Me.Sfp3InputPortInterface.TabIndex = 405
        Me.Sfp3InputPortInterface.VCText = ""
        Me.Sfp3InputPortInterface.VCVisible = False
        '
        'Sfp4InputPortInterface
        '
        Me.Sfp4InputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp4InputPortInterface.InterfaceName = "Rx4"
        Me.Sfp4InputPortInterface.Location = New System.Drawing.Point(27, 94)
        Me.Sfp4InputPortInterface.Name = "Sfp4InputPortInterface"
        Me.Sfp4InputPortInterface.PortName = "SFP 4"
        Me.Sfp4InputPortInterface.ReadOnly = False
        Me.Sfp4InputPortInterface.Size = New System.Drawing.Size(349, 17)

    End Sub

#End Region

End Class
