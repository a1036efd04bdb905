Partial Class UNM3Panel
    Inherits GraphicPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UNM3Panel))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(122, 214)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 190
        Me.Label7.Text = "VC Filter"
        '
        'lblAsiIn2State
        '
        Me.lblAsiIn2State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblAsiIn2State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblAsiIn2State.BlendFactor = 1.0!
        Me.lblAsiIn2State.BlendPosition = 0.5!
        Me.lblAsiIn2State.BorderWidth = 1.0!
        Me.lblAsiIn2State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAsiIn2State.Location = New System.Drawing.Point(214, 242)
        Me.lblAsiIn2State.Name = "lblAsiIn2State"
        Me.lblAsiIn2State.PreventMouseWheelScroll = False
        Me.lblAsiIn2State.ShowAsNormalLabel = False
        Me.lblAsiIn2State.Size = New System.Drawing.Size(79, 14)
        Me.lblAsiIn2State.TabIndex = 82
        Me.lblAsiIn2State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAsiIn2State.TextMarginHorizontal = 0
        Me.lblAsiIn2State.TextMarginVertical = 0
        Me.lblAsiIn2State.VarName = "Asi In2"
        '
        'AsiIn2PortInterface
        '
        Me.AsiIn2PortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.AsiIn2PortInterface.BtsEnable = True
        Me.AsiIn2PortInterface.InterfaceName = "ASI 2"
        Me.AsiIn2PortInterface.Location = New System.Drawing.Point(20, 249)
        Me.AsiIn2PortInterface.Margin = New System.Windows.Forms.Padding(0)
        Me.AsiIn2PortInterface.Name = "AsiIn2PortInterface"
        Me.AsiIn2PortInterface.ReadOnly = False
        Me.AsiIn2PortInterface.Size = New System.Drawing.Size(355, 17)
        Me.AsiIn2PortInterface.StreamType = "TS"
        Me.AsiIn2PortInterface.TabIndex = 189
        Me.AsiIn2PortInterface.VcFilter = 0
        '
        'lblAsiIn1State
        '
        Me.lblAsiIn1State.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblAsiIn1State.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblAsiIn1State.BlendFactor = 1.0!
        Me.lblAsiIn1State.BlendPosition = 0.5!
        Me.lblAsiIn1State.BorderWidth = 1.0!
        Me.lblAsiIn1State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAsiIn1State.Location = New System.Drawing.Point(214, 223)
        Me.lblAsiIn1State.Name = "lblAsiIn1State"
        Me.lblAsiIn1State.PreventMouseWheelScroll = False
        Me.lblAsiIn1State.ShowAsNormalLabel = False
        Me.lblAsiIn1State.Size = New System.Drawing.Size(79, 14)
        Me.lblAsiIn1State.TabIndex = 81
        Me.lblAsiIn1State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAsiIn1State.TextMarginHorizontal = 0
        Me.lblAsiIn1State.TextMarginVertical = 0
        Me.lblAsiIn1State.VarName = "Asi In1"
        '
        'AsiIn1PortInterface
        '
        Me.AsiIn1PortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.AsiIn1PortInterface.BtsEnable = True
        Me.AsiIn1PortInterface.InterfaceName = "ASI 1"
        Me.AsiIn1PortInterface.Location = New System.Drawing.Point(20, 230)
        Me.AsiIn1PortInterface.Name = "AsiIn1PortInterface"
        Me.AsiIn1PortInterface.ReadOnly = False
        Me.AsiIn1PortInterface.Size = New System.Drawing.Size(355, 17)
        Me.AsiIn1PortInterface.StreamType = "TS"
        Me.AsiIn1PortInterface.TabIndex = 188
        Me.AsiIn1PortInterface.VcFilter = 0
        '
        'MyPanel1
        '
        Me.MyPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel1.BlendFactor = 1.0!
        Me.MyPanel1.BlendPosition = 0.5!
        Me.MyPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel1.BorderWidth = 1.0!
        Me.MyPanel1.Controls.Add(Me.Label22)
        Me.MyPanel1.Controls.Add(Me.lblRamDisk)
        Me.MyPanel1.Controls.Add(Me.lblCardState)
        Me.MyPanel1.Controls.Add(Me.lblDSP)
        Me.MyPanel1.Controls.Add(Me.PictureBox1)
        Me.MyPanel1.Controls.Add(Me.lblBoardTemp)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Controls.Add(Me.Label6)
        Me.MyPanel1.Controls.Add(Me.lblFPGA)
        Me.MyPanel1.Controls.Add(Me.Label2)
        Me.MyPanel1.Controls.Add(Me.lblCPLD)
        Me.MyPanel1.Controls.Add(Me.Label3)
        Me.MyPanel1.Curvature = 3
        Me.MyPanel1.Location = New System.Drawing.Point(15, 3)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(871, 21)
        Me.MyPanel1.TabIndex = 161
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel1.TextMarginHorizontal = 0
        Me.MyPanel1.TextMarginVertical = 0
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(79, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(57, 13)
        Me.Label22.TabIndex = 272
        Me.Label22.Text = "Card State"
        '
        'lblRamDisk
        '
        Me.lblRamDisk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRamDisk.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblRamDisk.BlendFactor = 1.0!
        Me.lblRamDisk.BlendPosition = 0.5!
        Me.lblRamDisk.BorderWidth = 1.0!
        Me.lblRamDisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRamDisk.Location = New System.Drawing.Point(822, 3)
        Me.lblRamDisk.Name = "lblRamDisk"
        Me.lblRamDisk.PreventMouseWheelScroll = False
        Me.lblRamDisk.ShowAsNormalLabel = False
        Me.lblRamDisk.Size = New System.Drawing.Size(42, 15)
        Me.lblRamDisk.TabIndex = 157
        Me.lblRamDisk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblRamDisk.TextMarginHorizontal = 0
        Me.lblRamDisk.TextMarginVertical = 0
        Me.lblRamDisk.VarName = Nothing
        '
        'lblCardState
        '
        Me.lblCardState.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblCardState.BlendFactor = 1.0!
        Me.lblCardState.BlendPosition = 0.5!
        Me.lblCardState.BorderWidth = 1.0!
        Me.lblCardState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardState.Location = New System.Drawing.Point(137, 4)
        Me.lblCardState.Name = "lblCardState"
        Me.lblCardState.PreventMouseWheelScroll = False
        Me.lblCardState.ShowAsNormalLabel = False
        Me.lblCardState.Size = New System.Drawing.Size(79, 14)
        Me.lblCardState.TabIndex = 271
        Me.lblCardState.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblCardState.TextMarginHorizontal = 0
        Me.lblCardState.TextMarginVertical = 0
        Me.lblCardState.VarName = "Card State"
        '
        'lblDSP
        '
        Me.lblDSP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDSP.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblDSP.BlendFactor = 1.0!
        Me.lblDSP.BlendPosition = 0.5!
        Me.lblDSP.BorderWidth = 1.0!
        Me.lblDSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSP.Location = New System.Drawing.Point(555, 3)
        Me.lblDSP.Name = "lblDSP"
        Me.lblDSP.PreventMouseWheelScroll = False
        Me.lblDSP.ShowAsNormalLabel = False
        Me.lblDSP.Size = New System.Drawing.Size(42, 15)
        Me.lblDSP.TabIndex = 160
        Me.lblDSP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDSP.TextMarginHorizontal = 0
        Me.lblDSP.TextMarginVertical = 0
        Me.lblDSP.VarName = Nothing
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.MiveTro.My.Resources.Resources.temp_meter
        Me.PictureBox1.Location = New System.Drawing.Point(4, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 150
        Me.PictureBox1.TabStop = False
        '
        'lblBoardTemp
        '
        Me.lblBoardTemp.AutoSize = True
        Me.lblBoardTemp.Location = New System.Drawing.Point(20, 4)
        Me.lblBoardTemp.Name = "lblBoardTemp"
        Me.lblBoardTemp.Size = New System.Drawing.Size(42, 13)
        Me.lblBoardTemp.TabIndex = 151
        Me.lblBoardTemp.Text = "55,4 °C"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(525, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "DSP"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(771, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 156
        Me.Label6.Text = "RamDisk"
        '
        'lblFPGA
        '
        Me.lblFPGA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFPGA.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblFPGA.BlendFactor = 1.0!
        Me.lblFPGA.BlendPosition = 0.5!
        Me.lblFPGA.BorderWidth = 1.0!
        Me.lblFPGA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFPGA.Location = New System.Drawing.Point(639, 3)
        Me.lblFPGA.Name = "lblFPGA"
        Me.lblFPGA.PreventMouseWheelScroll = False
        Me.lblFPGA.ShowAsNormalLabel = False
        Me.lblFPGA.Size = New System.Drawing.Size(42, 15)
        Me.lblFPGA.TabIndex = 159
        Me.lblFPGA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFPGA.TextMarginHorizontal = 0
        Me.lblFPGA.TextMarginVertical = 0
        Me.lblFPGA.VarName = Nothing
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(603, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "FPGA"
        '
        'lblCPLD
        '
        Me.lblCPLD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCPLD.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblCPLD.BlendFactor = 1.0!
        Me.lblCPLD.BlendPosition = 0.5!
        Me.lblCPLD.BorderWidth = 1.0!
        Me.lblCPLD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPLD.Location = New System.Drawing.Point(723, 3)
        Me.lblCPLD.Name = "lblCPLD"
        Me.lblCPLD.PreventMouseWheelScroll = False
        Me.lblCPLD.ShowAsNormalLabel = False
        Me.lblCPLD.Size = New System.Drawing.Size(42, 15)
        Me.lblCPLD.TabIndex = 158
        Me.lblCPLD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblCPLD.TextMarginHorizontal = 0
        Me.lblCPLD.TextMarginVertical = 0
        Me.lblCPLD.VarName = Nothing
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(687, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 155
        Me.Label3.Text = "CPLD"
        '
        'pnlBbRouter
        '
        Me.pnlBbRouter.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlBbRouter.BackColor = System.Drawing.Color.LightYellow
        Me.pnlBbRouter.BlendFactor = 1.0!
        Me.pnlBbRouter.BlendPosition = 0.5!
        Me.pnlBbRouter.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlBbRouter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBbRouter.BorderWidth = 1.5!
        Me.pnlBbRouter.Controls.Add(Me.IntOut2RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.DemOutRouterPort)
        Me.pnlBbRouter.Controls.Add(Me.ModInRouterPort)
        Me.pnlBbRouter.Controls.Add(Me.DmxInRouterPort)
        Me.pnlBbRouter.Controls.Add(Me.MpxOutRouterPort)
        Me.pnlBbRouter.Controls.Add(Me.DmxVc8RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.DmxVc7RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.DmxVc6RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.DmxVc5RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.DmxVc4RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.DmxVc3RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.DmxVc2RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.DmxVc1RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.MpxVc8RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.MpxVc7RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.MpxVc6RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.MpxVc5RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.MpxVc4RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.MpxVc3RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.MpxVc2RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.MpxVc1RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.EthOutRouterPort)
        Me.pnlBbRouter.Controls.Add(Me.EthInRouterPort)
        Me.pnlBbRouter.Controls.Add(Me.IntOut1RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.AsiOut2RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.AsiOut1RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.IntIn2RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.IntIn1RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.AsiIn2RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.AsiIn1RouterPort)
        Me.pnlBbRouter.Controls.Add(Me.trBbPanel)
        Me.pnlBbRouter.Curvature = 4
        Me.pnlBbRouter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBbRouter.Location = New System.Drawing.Point(375, 190)
        Me.pnlBbRouter.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlBbRouter.Name = "pnlBbRouter"
        Me.pnlBbRouter.PreventMouseWheelScroll = False
        Me.pnlBbRouter.Size = New System.Drawing.Size(160, 357)
        Me.pnlBbRouter.TabIndex = 0
        Me.pnlBbRouter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlBbRouter.TextMarginHorizontal = 0
        Me.pnlBbRouter.TextMarginVertical = 3
        '
        'IntOut2RouterPort
        '
        Me.IntOut2RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IntOut2RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.IntOut2RouterPort.ConnectableInputs = CType(resources.GetObject("IntOut2RouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.IntOut2RouterPort.ConnectionFrom = ""
        Me.IntOut2RouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.IntOut2RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntOut2RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntOut2RouterPort.Location = New System.Drawing.Point(138, 104)
        Me.IntOut2RouterPort.Name = "IntOut2RouterPort"
        Me.IntOut2RouterPort.PortColor = System.Drawing.Color.Transparent
        Me.IntOut2RouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.IntOut2RouterPort.PortName = "INT 2 Out"
        Me.IntOut2RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.IntOut2RouterPort.TabIndex = 218
        '
        'DemOutRouterPort
        '
        Me.DemOutRouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DemOutRouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.DemOutRouterPort.Connected = False
        Me.DemOutRouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DemOutRouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.DemOutRouterPort.Location = New System.Drawing.Point(2, 11)
        Me.DemOutRouterPort.Name = "DemOutRouterPort"
        Me.DemOutRouterPort.PortColor = System.Drawing.Color.DodgerBlue
        Me.DemOutRouterPort.PortColored = False
        Me.DemOutRouterPort.PortName = "Dem Out"
        Me.DemOutRouterPort.Size = New System.Drawing.Size(20, 10)
        Me.DemOutRouterPort.TabIndex = 217
        '
        'ModInRouterPort
        '
        Me.ModInRouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ModInRouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.ModInRouterPort.ConnectableInputs = CType(resources.GetObject("ModInRouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.ModInRouterPort.ConnectionFrom = ""
        Me.ModInRouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.ModInRouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModInRouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.ModInRouterPort.Location = New System.Drawing.Point(138, 11)
        Me.ModInRouterPort.Name = "ModInRouterPort"
        Me.ModInRouterPort.PortColor = System.Drawing.Color.Transparent
        Me.ModInRouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.ModInRouterPort.PortName = "Mod In"
        Me.ModInRouterPort.Size = New System.Drawing.Size(20, 10)
        Me.ModInRouterPort.TabIndex = 216
        '
        'DmxInRouterPort
        '
        Me.DmxInRouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DmxInRouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.DmxInRouterPort.ConnectableInputs = CType(resources.GetObject("DmxInRouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.DmxInRouterPort.ConnectionFrom = ""
        Me.DmxInRouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.DmxInRouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmxInRouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.DmxInRouterPort.Location = New System.Drawing.Point(138, 336)
        Me.DmxInRouterPort.Name = "DmxInRouterPort"
        Me.DmxInRouterPort.PortColor = System.Drawing.Color.Transparent
        Me.DmxInRouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.DmxInRouterPort.PortName = "DMA in"
        Me.DmxInRouterPort.Size = New System.Drawing.Size(20, 10)
        Me.DmxInRouterPort.TabIndex = 215
        '
        'MpxOutRouterPort
        '
        Me.MpxOutRouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MpxOutRouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.MpxOutRouterPort.Connected = False
        Me.MpxOutRouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MpxOutRouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.MpxOutRouterPort.Location = New System.Drawing.Point(2, 336)
        Me.MpxOutRouterPort.Name = "MpxOutRouterPort"
        Me.MpxOutRouterPort.PortColor = System.Drawing.Color.Gray
        Me.MpxOutRouterPort.PortColored = False
        Me.MpxOutRouterPort.PortName = "MPA"
        Me.MpxOutRouterPort.Size = New System.Drawing.Size(20, 10)
        Me.MpxOutRouterPort.TabIndex = 214
        '
        'DmxVc8RouterPort
        '
        Me.DmxVc8RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DmxVc8RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.DmxVc8RouterPort.Connected = False
        Me.DmxVc8RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmxVc8RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.DmxVc8RouterPort.Location = New System.Drawing.Point(2, 304)
        Me.DmxVc8RouterPort.Name = "DmxVc8RouterPort"
        Me.DmxVc8RouterPort.PortColor = System.Drawing.Color.Sienna
        Me.DmxVc8RouterPort.PortColored = False
        Me.DmxVc8RouterPort.PortName = "VC8"
        Me.DmxVc8RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.DmxVc8RouterPort.TabIndex = 213
        '
        'DmxVc7RouterPort
        '
        Me.DmxVc7RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DmxVc7RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.DmxVc7RouterPort.Connected = False
        Me.DmxVc7RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmxVc7RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.DmxVc7RouterPort.Location = New System.Drawing.Point(2, 287)
        Me.DmxVc7RouterPort.Name = "DmxVc7RouterPort"
        Me.DmxVc7RouterPort.PortColor = System.Drawing.Color.LimeGreen
        Me.DmxVc7RouterPort.PortColored = False
        Me.DmxVc7RouterPort.PortName = "VC7"
        Me.DmxVc7RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.DmxVc7RouterPort.TabIndex = 212
        '
        'DmxVc6RouterPort
        '
        Me.DmxVc6RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DmxVc6RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.DmxVc6RouterPort.Connected = False
        Me.DmxVc6RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmxVc6RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.DmxVc6RouterPort.Location = New System.Drawing.Point(2, 270)
        Me.DmxVc6RouterPort.Name = "DmxVc6RouterPort"
        Me.DmxVc6RouterPort.PortColor = System.Drawing.Color.HotPink
        Me.DmxVc6RouterPort.PortColored = False
        Me.DmxVc6RouterPort.PortName = "VC6"
        Me.DmxVc6RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.DmxVc6RouterPort.TabIndex = 211
        '
        'DmxVc5RouterPort
        '
        Me.DmxVc5RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DmxVc5RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.DmxVc5RouterPort.Connected = False
        Me.DmxVc5RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmxVc5RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.DmxVc5RouterPort.Location = New System.Drawing.Point(2, 253)
        Me.DmxVc5RouterPort.Name = "DmxVc5RouterPort"
        Me.DmxVc5RouterPort.PortColor = System.Drawing.Color.Teal
        Me.DmxVc5RouterPort.PortColored = False
        Me.DmxVc5RouterPort.PortName = "VC5"
        Me.DmxVc5RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.DmxVc5RouterPort.TabIndex = 210
        '
        'DmxVc4RouterPort
        '
        Me.DmxVc4RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DmxVc4RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.DmxVc4RouterPort.Connected = False
        Me.DmxVc4RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmxVc4RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.DmxVc4RouterPort.Location = New System.Drawing.Point(2, 236)
        Me.DmxVc4RouterPort.Name = "DmxVc4RouterPort"
        Me.DmxVc4RouterPort.PortColor = System.Drawing.Color.SlateBlue
        Me.DmxVc4RouterPort.PortColored = False
        Me.DmxVc4RouterPort.PortName = "VC4"
        Me.DmxVc4RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.DmxVc4RouterPort.TabIndex = 209
        '
        'DmxVc3RouterPort
        '
        Me.DmxVc3RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DmxVc3RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.DmxVc3RouterPort.Connected = False
        Me.DmxVc3RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmxVc3RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.DmxVc3RouterPort.Location = New System.Drawing.Point(2, 219)
        Me.DmxVc3RouterPort.Name = "DmxVc3RouterPort"
        Me.DmxVc3RouterPort.PortColor = System.Drawing.Color.DarkSeaGreen
        Me.DmxVc3RouterPort.PortColored = False
        Me.DmxVc3RouterPort.PortName = "VC3"
        Me.DmxVc3RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.DmxVc3RouterPort.TabIndex = 208
        '
        'DmxVc2RouterPort
        '
        Me.DmxVc2RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DmxVc2RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.DmxVc2RouterPort.Connected = False
        Me.DmxVc2RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmxVc2RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.DmxVc2RouterPort.Location = New System.Drawing.Point(2, 202)
        Me.DmxVc2RouterPort.Name = "DmxVc2RouterPort"
        Me.DmxVc2RouterPort.PortColor = System.Drawing.Color.Violet
        Me.DmxVc2RouterPort.PortColored = False
        Me.DmxVc2RouterPort.PortName = "VC2"
        Me.DmxVc2RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.DmxVc2RouterPort.TabIndex = 207
        '
        'DmxVc1RouterPort
        '
        Me.DmxVc1RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DmxVc1RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.DmxVc1RouterPort.Connected = False
        Me.DmxVc1RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmxVc1RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.DmxVc1RouterPort.Location = New System.Drawing.Point(2, 185)
        Me.DmxVc1RouterPort.Name = "DmxVc1RouterPort"
        Me.DmxVc1RouterPort.PortColor = System.Drawing.Color.Peru
        Me.DmxVc1RouterPort.PortColored = False
        Me.DmxVc1RouterPort.PortName = "VC1"
        Me.DmxVc1RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.DmxVc1RouterPort.TabIndex = 206
        '
        'MpxVc8RouterPort
        '
        Me.MpxVc8RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MpxVc8RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.MpxVc8RouterPort.ConnectableInputs = CType(resources.GetObject("MpxVc8RouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.MpxVc8RouterPort.ConnectionFrom = ""
        Me.MpxVc8RouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc8RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MpxVc8RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.MpxVc8RouterPort.Location = New System.Drawing.Point(138, 304)
        Me.MpxVc8RouterPort.Name = "MpxVc8RouterPort"
        Me.MpxVc8RouterPort.PortColor = System.Drawing.Color.Transparent
        Me.MpxVc8RouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc8RouterPort.PortName = "VC8"
        Me.MpxVc8RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.MpxVc8RouterPort.TabIndex = 205
        '
        'MpxVc7RouterPort
        '
        Me.MpxVc7RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MpxVc7RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.MpxVc7RouterPort.ConnectableInputs = CType(resources.GetObject("MpxVc7RouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.MpxVc7RouterPort.ConnectionFrom = ""
        Me.MpxVc7RouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc7RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MpxVc7RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.MpxVc7RouterPort.Location = New System.Drawing.Point(138, 287)
        Me.MpxVc7RouterPort.Name = "MpxVc7RouterPort"
        Me.MpxVc7RouterPort.PortColor = System.Drawing.Color.Transparent
        Me.MpxVc7RouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc7RouterPort.PortName = "VC7"
        Me.MpxVc7RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.MpxVc7RouterPort.TabIndex = 204
        '
        'MpxVc6RouterPort
        '
        Me.MpxVc6RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MpxVc6RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.MpxVc6RouterPort.ConnectableInputs = CType(resources.GetObject("MpxVc6RouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.MpxVc6RouterPort.ConnectionFrom = ""
        Me.MpxVc6RouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc6RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MpxVc6RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.MpxVc6RouterPort.Location = New System.Drawing.Point(138, 270)
        Me.MpxVc6RouterPort.Name = "MpxVc6RouterPort"
        Me.MpxVc6RouterPort.PortColor = System.Drawing.Color.Transparent
        Me.MpxVc6RouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc6RouterPort.PortName = "VC6"
        Me.MpxVc6RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.MpxVc6RouterPort.TabIndex = 203
        '
        'MpxVc5RouterPort
        '
        Me.MpxVc5RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MpxVc5RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.MpxVc5RouterPort.ConnectableInputs = CType(resources.GetObject("MpxVc5RouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.MpxVc5RouterPort.ConnectionFrom = ""
        Me.MpxVc5RouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc5RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MpxVc5RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.MpxVc5RouterPort.Location = New System.Drawing.Point(138, 253)
        Me.MpxVc5RouterPort.Name = "MpxVc5RouterPort"
        Me.MpxVc5RouterPort.PortColor = System.Drawing.Color.Transparent
        Me.MpxVc5RouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc5RouterPort.PortName = "VC5"
        Me.MpxVc5RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.MpxVc5RouterPort.TabIndex = 202
        '
        'MpxVc4RouterPort
        '
        Me.MpxVc4RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MpxVc4RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.MpxVc4RouterPort.ConnectableInputs = CType(resources.GetObject("MpxVc4RouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.MpxVc4RouterPort.ConnectionFrom = ""
        Me.MpxVc4RouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc4RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MpxVc4RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.MpxVc4RouterPort.Location = New System.Drawing.Point(138, 236)
        Me.MpxVc4RouterPort.Name = "MpxVc4RouterPort"
        Me.MpxVc4RouterPort.PortColor = System.Drawing.Color.Transparent
        Me.MpxVc4RouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc4RouterPort.PortName = "VC4"
        Me.MpxVc4RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.MpxVc4RouterPort.TabIndex = 201
        '
        'MpxVc3RouterPort
        '
        Me.MpxVc3RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MpxVc3RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.MpxVc3RouterPort.ConnectableInputs = CType(resources.GetObject("MpxVc3RouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.MpxVc3RouterPort.ConnectionFrom = ""
        Me.MpxVc3RouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc3RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MpxVc3RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.MpxVc3RouterPort.Location = New System.Drawing.Point(138, 219)
        Me.MpxVc3RouterPort.Name = "MpxVc3RouterPort"
        Me.MpxVc3RouterPort.PortColor = System.Drawing.Color.Transparent
        Me.MpxVc3RouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc3RouterPort.PortName = "VC3"
        Me.MpxVc3RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.MpxVc3RouterPort.TabIndex = 200
        '
        'MpxVc2RouterPort
        '
        Me.MpxVc2RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MpxVc2RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.MpxVc2RouterPort.ConnectableInputs = CType(resources.GetObject("MpxVc2RouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.MpxVc2RouterPort.ConnectionFrom = ""
        Me.MpxVc2RouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc2RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MpxVc2RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.MpxVc2RouterPort.Location = New System.Drawing.Point(138, 202)
        Me.MpxVc2RouterPort.Name = "MpxVc2RouterPort"
        Me.MpxVc2RouterPort.PortColor = System.Drawing.Color.Transparent
        Me.MpxVc2RouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc2RouterPort.PortName = "VC2"
        Me.MpxVc2RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.MpxVc2RouterPort.TabIndex = 199
        '
        'MpxVc1RouterPort
        '
        Me.MpxVc1RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MpxVc1RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.MpxVc1RouterPort.ConnectableInputs = CType(resources.GetObject("MpxVc1RouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.MpxVc1RouterPort.ConnectionFrom = ""
        Me.MpxVc1RouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc1RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MpxVc1RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.MpxVc1RouterPort.Location = New System.Drawing.Point(138, 185)
        Me.MpxVc1RouterPort.Name = "MpxVc1RouterPort"
        Me.MpxVc1RouterPort.PortColor = System.Drawing.Color.Transparent
        Me.MpxVc1RouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.MpxVc1RouterPort.PortName = "VC1"
        Me.MpxVc1RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.MpxVc1RouterPort.TabIndex = 198
        '
        'EthOutRouterPort
        '
        Me.EthOutRouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EthOutRouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.EthOutRouterPort.ConnectableInputs = CType(resources.GetObject("EthOutRouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.EthOutRouterPort.ConnectionFrom = ""
        Me.EthOutRouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.EthOutRouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EthOutRouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.EthOutRouterPort.Location = New System.Drawing.Point(138, 143)
        Me.EthOutRouterPort.Name = "EthOutRouterPort"
        Me.EthOutRouterPort.PortColor = System.Drawing.Color.Transparent
        Me.EthOutRouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.EthOutRouterPort.PortName = "GbE in"
        Me.EthOutRouterPort.Size = New System.Drawing.Size(20, 10)
        Me.EthOutRouterPort.TabIndex = 197
        '
        'EthInRouterPort
        '
        Me.EthInRouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EthInRouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.EthInRouterPort.Connected = False
        Me.EthInRouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EthInRouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.EthInRouterPort.Location = New System.Drawing.Point(2, 143)
        Me.EthInRouterPort.Name = "EthInRouterPort"
        Me.EthInRouterPort.PortColor = System.Drawing.Color.Orange
        Me.EthInRouterPort.PortColored = False
        Me.EthInRouterPort.PortName = "GbE"
        Me.EthInRouterPort.Size = New System.Drawing.Size(20, 10)
        Me.EthInRouterPort.TabIndex = 196
        '
        'IntOut1RouterPort
        '
        Me.IntOut1RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IntOut1RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.IntOut1RouterPort.ConnectableInputs = CType(resources.GetObject("IntOut1RouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.IntOut1RouterPort.ConnectionFrom = ""
        Me.IntOut1RouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.IntOut1RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntOut1RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntOut1RouterPort.Location = New System.Drawing.Point(138, 85)
        Me.IntOut1RouterPort.Name = "IntOut1RouterPort"
        Me.IntOut1RouterPort.PortColor = System.Drawing.Color.Transparent
        Me.IntOut1RouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.IntOut1RouterPort.PortName = "INT 1 Out"
        Me.IntOut1RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.IntOut1RouterPort.TabIndex = 194
        '
        'AsiOut2RouterPort
        '
        Me.AsiOut2RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AsiOut2RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.AsiOut2RouterPort.ConnectableInputs = CType(resources.GetObject("AsiOut2RouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.AsiOut2RouterPort.ConnectionFrom = ""
        Me.AsiOut2RouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.AsiOut2RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AsiOut2RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.AsiOut2RouterPort.Location = New System.Drawing.Point(138, 62)
        Me.AsiOut2RouterPort.Name = "AsiOut2RouterPort"
        Me.AsiOut2RouterPort.PortColor = System.Drawing.Color.Transparent
        Me.AsiOut2RouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.AsiOut2RouterPort.PortName = "ASI 2 Out"
        Me.AsiOut2RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.AsiOut2RouterPort.TabIndex = 193
        '
        'AsiOut1RouterPort
        '
        Me.AsiOut1RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AsiOut1RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.AsiOut1RouterPort.ConnectableInputs = CType(resources.GetObject("AsiOut1RouterPort.ConnectableInputs"), System.Collections.Generic.List(Of String))
        Me.AsiOut1RouterPort.ConnectionFrom = ""
        Me.AsiOut1RouterPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.AsiOut1RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AsiOut1RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.AsiOut1RouterPort.Location = New System.Drawing.Point(138, 43)
        Me.AsiOut1RouterPort.Name = "AsiOut1RouterPort"
        Me.AsiOut1RouterPort.PortColor = System.Drawing.Color.Transparent
        Me.AsiOut1RouterPort.PortCursor = System.Windows.Forms.Cursors.Default
        Me.AsiOut1RouterPort.PortName = "ASI 1 Out"
        Me.AsiOut1RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.AsiOut1RouterPort.TabIndex = 192
        '
        'IntIn2RouterPort
        '
        Me.IntIn2RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.IntIn2RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.IntIn2RouterPort.Connected = False
        Me.IntIn2RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntIn2RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntIn2RouterPort.Location = New System.Drawing.Point(2, 104)
        Me.IntIn2RouterPort.Name = "IntIn2RouterPort"
        Me.IntIn2RouterPort.PortColor = System.Drawing.Color.Sienna
        Me.IntIn2RouterPort.PortColored = False
        Me.IntIn2RouterPort.PortName = "INT 2 in"
        Me.IntIn2RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.IntIn2RouterPort.TabIndex = 191
        '
        'IntIn1RouterPort
        '
        Me.IntIn1RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.IntIn1RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.IntIn1RouterPort.Connected = False
        Me.IntIn1RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntIn1RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.IntIn1RouterPort.Location = New System.Drawing.Point(2, 85)
        Me.IntIn1RouterPort.Name = "IntIn1RouterPort"
        Me.IntIn1RouterPort.PortColor = System.Drawing.Color.LimeGreen
        Me.IntIn1RouterPort.PortColored = False
        Me.IntIn1RouterPort.PortName = "INT 1 in"
        Me.IntIn1RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.IntIn1RouterPort.TabIndex = 190
        '
        'AsiIn2RouterPort
        '
        Me.AsiIn2RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AsiIn2RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.AsiIn2RouterPort.Connected = False
        Me.AsiIn2RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AsiIn2RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.AsiIn2RouterPort.Location = New System.Drawing.Point(2, 62)
        Me.AsiIn2RouterPort.Name = "AsiIn2RouterPort"
        Me.AsiIn2RouterPort.PortColor = System.Drawing.Color.HotPink
        Me.AsiIn2RouterPort.PortColored = False
        Me.AsiIn2RouterPort.PortName = "ASI 2 in"
        Me.AsiIn2RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.AsiIn2RouterPort.TabIndex = 189
        '
        'AsiIn1RouterPort
        '
        Me.AsiIn1RouterPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AsiIn1RouterPort.BackColor = System.Drawing.Color.LightYellow
        Me.AsiIn1RouterPort.Connected = False
        Me.AsiIn1RouterPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AsiIn1RouterPort.LineColor = System.Drawing.SystemColors.WindowFrame
        Me.AsiIn1RouterPort.Location = New System.Drawing.Point(2, 43)
        Me.AsiIn1RouterPort.Name = "AsiIn1RouterPort"
        Me.AsiIn1RouterPort.PortColor = System.Drawing.Color.Teal
        Me.AsiIn1RouterPort.PortColored = False
        Me.AsiIn1RouterPort.PortName = "ASI 1 in"
        Me.AsiIn1RouterPort.Size = New System.Drawing.Size(20, 10)
        Me.AsiIn1RouterPort.TabIndex = 188
        '
        'trBbPanel
        '
        Me.trBbPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trBbPanel.BackColor = System.Drawing.Color.LightYellow
        Me.trBbPanel.Location = New System.Drawing.Point(23, 3)
        Me.trBbPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.trBbPanel.Name = "trBbPanel"
        Me.trBbPanel.Size = New System.Drawing.Size(114, 351)
        Me.trBbPanel.TabIndex = 39
        Me.trBbPanel.Text = "BB Router"
        Me.trBbPanel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlMPX
        '
        Me.pnlMPX.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlMPX.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlMPX.BlendFactor = 1.0!
        Me.pnlMPX.BlendPosition = 0.5!
        Me.pnlMPX.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlMPX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMPX.BorderWidth = 1.5!
        Me.pnlMPX.Controls.Add(Me.Label8)
        Me.pnlMPX.Controls.Add(Me.Label4)
        Me.pnlMPX.Controls.Add(Me.lblMpaIn6)
        Me.pnlMPX.Controls.Add(Me.lblMpaIn5)
        Me.pnlMPX.Controls.Add(Me.lblMpaIn4)
        Me.pnlMPX.Controls.Add(Me.lblMpaIn3)
        Me.pnlMPX.Controls.Add(Me.lblMpaIn2)
        Me.pnlMPX.Controls.Add(Me.lblMpaIn1)
        Me.pnlMPX.Controls.Add(Me.Label5)
        Me.pnlMPX.Curvature = 4
        Me.pnlMPX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMPX.Location = New System.Drawing.Point(554, 368)
        Me.pnlMPX.Name = "pnlMPX"
        Me.pnlMPX.PreventMouseWheelScroll = False
        Me.pnlMPX.Size = New System.Drawing.Size(110, 144)
        Me.pnlMPX.TabIndex = 26
        Me.pnlMPX.Text = "MPX"
        Me.pnlMPX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlMPX.TextMarginHorizontal = 0
        Me.pnlMPX.TextMarginVertical = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 125)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 13)
        Me.Label8.TabIndex = 150
        Me.Label8.Text = "VC8"
    End Sub


End Class
