Partial Class Slot
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.MyPanel25 = New MyControls.MyPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblSlot = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.MyPanel23 = New MyControls.MyPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmsManual = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmbBoards = New System.Windows.Forms.ToolStripComboBox()
        Me.cmnuRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyPanel21 = New MyControls.MyPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Input1 = New MiveTro.Ports.Input()
        Me.Input8 = New MiveTro.Ports.Input()
        Me.Input7 = New MiveTro.Ports.Input()
        Me.Input6 = New MiveTro.Ports.Input()
        Me.Input5 = New MiveTro.Ports.Input()
        Me.Input2 = New MiveTro.Ports.Input()
        Me.Input3 = New MiveTro.Ports.Input()
        Me.Input4 = New MiveTro.Ports.Input()
        Me.Output1 = New MiveTro.Ports.Output()
        Me.Output2 = New MiveTro.Ports.Output()
        Me.Output3 = New MiveTro.Ports.Output()
        Me.Output8 = New MiveTro.Ports.Output()
        Me.Output4 = New MiveTro.Ports.Output()
        Me.Output7 = New MiveTro.Ports.Output()
        Me.Output6 = New MiveTro.Ports.Output()
        Me.Output5 = New MiveTro.Ports.Output()
        Me.MyPanel22 = New MyControls.MyPanel()
        Me.chk10MHz = New System.Windows.Forms.CheckBox()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.cmsManual.SuspendLayout()
        Me.MyPanel21.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.MyPanel25)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(124, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(710, 3)
        Me.Panel3.TabIndex = 15
        '
        'MyPanel25
        '
        Me.MyPanel25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel25.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel25.BackColor2 = System.Drawing.Color.Lavender
        Me.MyPanel25.BlendFactor = 1.0!
        Me.MyPanel25.BlendPosition = 0.5!
        Me.MyPanel25.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.MyPanel25.BorderMode = CType(5, MyControls.BorderMode)
        Me.MyPanel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel25.Location = New System.Drawing.Point(124, -1)
        Me.MyPanel25.Margin = New System.Windows.Forms.Padding(0)
        Me.MyPanel25.Name = "MyPanel25"
        Me.MyPanel25.PreventMouseWheelScroll = False
        Me.MyPanel25.Size = New System.Drawing.Size(462, 11)
        Me.MyPanel25.TabIndex = 13
        Me.MyPanel25.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel25.TextMarginHorizontal = 0
        Me.MyPanel25.TextMarginVertical = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel3, 1, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(960, 3)
        Me.TableLayoutPanel3.TabIndex = 16
        '
        'lblName
        '
        Me.lblName.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblName.Location = New System.Drawing.Point(865, 5)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(45, 13)
        Me.lblName.TabIndex = 11
        Me.lblName.Text = "lblName"
        '
        'lblSlot
        '
        Me.lblSlot.AutoSize = True
        Me.lblSlot.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.lblSlot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSlot.Location = New System.Drawing.Point(48, 5)
        Me.lblSlot.Name = "lblSlot"
        Me.lblSlot.Size = New System.Drawing.Size(34, 13)
        Me.lblSlot.TabIndex = 10
        Me.lblSlot.Text = "Slot 0"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.MyPanel23)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(124, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(710, 6)
        Me.Panel2.TabIndex = 15
        '
        'MyPanel23
        '
        Me.MyPanel23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel23.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel23.BackColor2 = System.Drawing.Color.Lavender
        Me.MyPanel23.BlendFactor = 1.0!
        Me.MyPanel23.BlendPosition = 0.5!
        Me.MyPanel23.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.MyPanel23.BorderMode = CType(5, MyControls.BorderMode)
        Me.MyPanel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel23.Curvature = 4
        Me.MyPanel23.CurveMode = CType(0, MyControls.CornerCurveMode)
        Me.MyPanel23.Location = New System.Drawing.Point(124, -1)
        Me.MyPanel23.Margin = New System.Windows.Forms.Padding(0)
        Me.MyPanel23.Name = "MyPanel23"
        Me.MyPanel23.PreventMouseWheelScroll = False
        Me.MyPanel23.Size = New System.Drawing.Size(462, 11)
        Me.MyPanel23.TabIndex = 13
        Me.MyPanel23.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel23.TextMarginHorizontal = 0
        Me.MyPanel23.TextMarginVertical = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 162)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(960, 6)
        Me.TableLayoutPanel2.TabIndex = 15
        '
        'cmsManual
        '
        Me.cmsManual.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmbBoards, Me.cmnuRemove})
        Me.cmsManual.Name = "cmsSelectBoard"
        Me.cmsManual.ShowImageMargin = False
        Me.cmsManual.Size = New System.Drawing.Size(157, 53)
        '
        'cmbBoards
        '
        Me.cmbBoards.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbBoards.Name = "cmbBoards"
        Me.cmbBoards.Size = New System.Drawing.Size(121, 23)
        '
        'cmnuRemove
        '
        Me.cmnuRemove.Enabled = False
        Me.cmnuRemove.Name = "cmnuRemove"
        Me.cmnuRemove.Size = New System.Drawing.Size(156, 22)
        Me.cmnuRemove.Text = "Remove"
        '
        'MyPanel21
        '
        Me.MyPanel21.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.MyPanel21.BlendFactor = 1.0!
        Me.MyPanel21.BlendPosition = 0.5!
        Me.MyPanel21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.MyPanel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel21.Controls.Add(Me.TableLayoutPanel1)
        Me.MyPanel21.Location = New System.Drawing.Point(0, 3)
        Me.MyPanel21.Name = "MyPanel21"
        Me.MyPanel21.PreventMouseWheelScroll = False
        Me.MyPanel21.Size = New System.Drawing.Size(960, 159)
        Me.MyPanel21.TabIndex = 8
        Me.MyPanel21.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel21.TextMarginHorizontal = 0
        Me.MyPanel21.TextMarginVertical = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chk10MHz, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(960, 157)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Input1)
        Me.Panel1.Controls.Add(Me.Input8)
        Me.Panel1.Controls.Add(Me.Input7)
        Me.Panel1.Controls.Add(Me.Input6)
        Me.Panel1.Controls.Add(Me.Input5)
        Me.Panel1.Controls.Add(Me.Input2)
        Me.Panel1.Controls.Add(Me.Input3)
        Me.Panel1.Controls.Add(Me.Input4)
        Me.Panel1.Controls.Add(Me.Output1)
        Me.Panel1.Controls.Add(Me.Output2)
        Me.Panel1.Controls.Add(Me.Output3)
        Me.Panel1.Controls.Add(Me.Output8)
        Me.Panel1.Controls.Add(Me.Output4)
        Me.Panel1.Controls.Add(Me.Output7)
        Me.Panel1.Controls.Add(Me.Output6)
        Me.Panel1.Controls.Add(Me.Output5)
        Me.Panel1.Controls.Add(Me.MyPanel22)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(124, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(710, 157)
        Me.Panel1.TabIndex = 0
        '
        'Input1
        '
        Me.Input1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Input1.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Input1.BackColor1 = System.Drawing.SystemColors.Control
        Me.Input1.BackColor2 = System.Drawing.SystemColors.Control
        Me.Input1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Input1.ConnectionFrom = Nothing
        Me.Input1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Input1.Location = New System.Drawing.Point(585, 2)
        Me.Input1.Name = "Input1"
        Me.Input1.Properties = Nothing
        Me.Input1.ReadOnly = False
        Me.Input1.Size = New System.Drawing.Size(125, 18)
        Me.Input1.TabIndex = 9
        Me.Input1.ToolTipMessage = Nothing
        '
        'Input8
        '
        Me.Input8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Input8.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Input8.BackColor1 = System.Drawing.SystemColors.Control
        Me.Input8.BackColor2 = System.Drawing.SystemColors.Control
        Me.Input8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Input8.ConnectionFrom = Nothing
        Me.Input8.Location = New System.Drawing.Point(585, 135)
        Me.Input8.Name = "Input8"
        Me.Input8.Properties = Nothing
        Me.Input8.ReadOnly = False
        Me.Input8.Size = New System.Drawing.Size(125, 18)
        Me.Input8.TabIndex = 20
        Me.Input8.ToolTipMessage = Nothing
        '
        'Input7
        '
        Me.Input7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Input7.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Input7.BackColor1 = System.Drawing.SystemColors.Control
        Me.Input7.BackColor2 = System.Drawing.SystemColors.Control
        Me.Input7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Input7.ConnectionFrom = Nothing
        Me.Input7.Location = New System.Drawing.Point(585, 116)
        Me.Input7.Name = "Input7"
        Me.Input7.Properties = Nothing
        Me.Input7.ReadOnly = False
        Me.Input7.Size = New System.Drawing.Size(125, 18)
        Me.Input7.TabIndex = 19
        Me.Input7.ToolTipMessage = Nothing
        '
        'Input6
        '
        Me.Input6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Input6.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Input6.BackColor1 = System.Drawing.SystemColors.Control
        Me.Input6.BackColor2 = System.Drawing.SystemColors.Control
        Me.Input6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Input6.ConnectionFrom = Nothing
        Me.Input6.Location = New System.Drawing.Point(585, 97)
        Me.Input6.Name = "Input6"
        Me.Input6.Properties = Nothing
        Me.Input6.ReadOnly = False
        Me.Input6.Size = New System.Drawing.Size(125, 18)
        Me.Input6.TabIndex = 18
        Me.Input6.ToolTipMessage = Nothing
        '
        'Input5
        '
        Me.Input5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Input5.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Input5.BackColor1 = System.Drawing.SystemColors.Control
        Me.Input5.BackColor2 = System.Drawing.SystemColors.Control
        Me.Input5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Input5.ConnectionFrom = Nothing
        Me.Input5.Location = New System.Drawing.Point(585, 78)
        Me.Input5.Name = "Input5"
        Me.Input5.Properties = Nothing
        Me.Input5.ReadOnly = False
        Me.Input5.Size = New System.Drawing.Size(125, 18)
        Me.Input5.TabIndex = 17
        Me.Input5.ToolTipMessage = Nothing
        '
        'Input2
        '
        Me.Input2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Input2.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Input2.BackColor1 = System.Drawing.SystemColors.Control
        Me.Input2.BackColor2 = System.Drawing.SystemColors.Control
        Me.Input2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Input2.ConnectionFrom = Nothing
        Me.Input2.Location = New System.Drawing.Point(585, 21)
        Me.Input2.Name = "Input2"
        Me.Input2.Properties = Nothing
        Me.Input2.ReadOnly = False
        Me.Input2.Size = New System.Drawing.Size(125, 18)
        Me.Input2.TabIndex = 10
        Me.Input2.ToolTipMessage = Nothing
        '
        'Input3
        '
        Me.Input3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Input3.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Input3.BackColor1 = System.Drawing.SystemColors.Control
        Me.Input3.BackColor2 = System.Drawing.SystemColors.Control
        Me.Input3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Input3.ConnectionFrom = Nothing
        Me.Input3.Location = New System.Drawing.Point(585, 40)
        Me.Input3.Name = "Input3"
        Me.Input3.Properties = Nothing
        Me.Input3.ReadOnly = False
        Me.Input3.Size = New System.Drawing.Size(125, 18)
        Me.Input3.TabIndex = 11
        Me.Input3.ToolTipMessage = Nothing
        '
        'Input4
        '
        Me.Input4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Input4.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Input4.BackColor1 = System.Drawing.SystemColors.Control
        Me.Input4.BackColor2 = System.Drawing.SystemColors.Control
        Me.Input4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Input4.ConnectionFrom = Nothing
        Me.Input4.Location = New System.Drawing.Point(585, 59)
        Me.Input4.Name = "Input4"
        Me.Input4.Properties = Nothing
        Me.Input4.ReadOnly = False
        Me.Input4.Size = New System.Drawing.Size(125, 18)
        Me.Input4.TabIndex = 12
        Me.Input4.ToolTipMessage = Nothing
        '
        'Output1
        '
        Me.Output1.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Output1.BackColor1 = System.Drawing.SystemColors.Control
        Me.Output1.BackColor2 = System.Drawing.SystemColors.Control
        Me.Output1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Output1.Connecting = False
        Me.Output1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Output1.Location = New System.Drawing.Point(0, 2)
        Me.Output1.Name = "Output1"
        Me.Output1.Properties = Nothing
        Me.Output1.ReadOnly = False
        Me.Output1.Size = New System.Drawing.Size(125, 18)
        Me.Output1.TabIndex = 5
        '
        'Output2
        '
        Me.Output2.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Output2.BackColor1 = System.Drawing.SystemColors.Control
        Me.Output2.BackColor2 = System.Drawing.SystemColors.Control
        Me.Output2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Output2.Connecting = False
        Me.Output2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Output2.Location = New System.Drawing.Point(0, 21)
        Me.Output2.Name = "Output2"
        Me.Output2.Properties = Nothing
        Me.Output2.ReadOnly = False
        Me.Output2.Size = New System.Drawing.Size(125, 18)
        Me.Output2.TabIndex = 6
        '
        'Output3
        '
        Me.Output3.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Output3.BackColor1 = System.Drawing.SystemColors.Control
        Me.Output3.BackColor2 = System.Drawing.SystemColors.Control
        Me.Output3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Output3.Connecting = False
        Me.Output3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Output3.Location = New System.Drawing.Point(0, 40)
        Me.Output3.Name = "Output3"
        Me.Output3.Properties = Nothing
        Me.Output3.ReadOnly = False
        Me.Output3.Size = New System.Drawing.Size(125, 18)
        Me.Output3.TabIndex = 7
        '
        'Output8
        '
        Me.Output8.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Output8.BackColor1 = System.Drawing.SystemColors.Control
        Me.Output8.BackColor2 = System.Drawing.SystemColors.Control
        Me.Output8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Output8.Connecting = False
        Me.Output8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Output8.Location = New System.Drawing.Point(0, 135)
        Me.Output8.Name = "Output8"
        Me.Output8.Properties = Nothing
        Me.Output8.ReadOnly = False
        Me.Output8.Size = New System.Drawing.Size(125, 18)
        Me.Output8.TabIndex = 16
        '
        'Output4
        '
        Me.Output4.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Output4.BackColor1 = System.Drawing.SystemColors.Control
        Me.Output4.BackColor2 = System.Drawing.SystemColors.Control
        Me.Output4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Output4.Connecting = False
        Me.Output4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Output4.Location = New System.Drawing.Point(0, 59)
        Me.Output4.Name = "Output4"
        Me.Output4.Properties = Nothing
        Me.Output4.ReadOnly = False
        Me.Output4.Size = New System.Drawing.Size(125, 18)
        Me.Output4.TabIndex = 8
        '
        'Output7
        '
        Me.Output7.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Output7.BackColor1 = System.Drawing.SystemColors.Control
        Me.Output7.BackColor2 = System.Drawing.SystemColors.Control
        Me.Output7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Output7.Connecting = False
        Me.Output7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Output7.Location = New System.Drawing.Point(0, 116)
        Me.Output7.Name = "Output7"
        Me.Output7.Properties = Nothing
        Me.Output7.ReadOnly = False
        Me.Output7.Size = New System.Drawing.Size(125, 18)
        Me.Output7.TabIndex = 15
        '
        'Output6
        '
        Me.Output6.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Output6.BackColor1 = System.Drawing.SystemColors.Control
        Me.Output6.BackColor2 = System.Drawing.SystemColors.Control
        Me.Output6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Output6.Connecting = False
        Me.Output6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Output6.Location = New System.Drawing.Point(0, 97)
        Me.Output6.Name = "Output6"
        Me.Output6.Properties = Nothing
        Me.Output6.ReadOnly = False
        Me.Output6.Size = New System.Drawing.Size(125, 18)
        Me.Output6.TabIndex = 14
        '
        'Output5
        '
        Me.Output5.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Output5.BackColor1 = System.Drawing.SystemColors.Control
        Me.Output5.BackColor2 = System.Drawing.SystemColors.Control
        Me.Output5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Output5.Connecting = False
        Me.Output5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Output5.Location = New System.Drawing.Point(0, 78)
        Me.Output5.Name = "Output5"
        Me.Output5.Properties = Nothing
        Me.Output5.ReadOnly = False
        Me.Output5.Size = New System.Drawing.Size(125, 18)
        Me.Output5.TabIndex = 9
        '
        'MyPanel22
        '
        Me.MyPanel22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel22.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel22.BackColor2 = System.Drawing.Color.Lavender
        Me.MyPanel22.BlendFactor = 1.0!
        Me.MyPanel22.BlendPosition = 0.5!
        Me.MyPanel22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.MyPanel22.BorderMode = CType(5, MyControls.BorderMode)
        Me.MyPanel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel22.Location = New System.Drawing.Point(124, -1)
        Me.MyPanel22.Name = "MyPanel22"
        Me.MyPanel22.PreventMouseWheelScroll = False
        Me.MyPanel22.Size = New System.Drawing.Size(462, 159)
        Me.MyPanel22.TabIndex = 4
        Me.MyPanel22.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel22.TextMarginHorizontal = 0
        Me.MyPanel22.TextMarginVertical = 0
        '
        'chk10MHz
        '
        Me.chk10MHz.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chk10MHz.AutoSize = True
        Me.chk10MHz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk10MHz.Location = New System.Drawing.Point(855, 70)
        Me.chk10MHz.Name = "chk10MHz"
        Me.chk10MHz.Size = New System.Drawing.Size(83, 17)
        Me.chk10MHz.TabIndex = 13
        Me.chk10MHz.Text = "10 MHz Ref"
        Me.chk10MHz.UseVisualStyleBackColor = True
        Me.chk10MHz.Visible = False
        '
        'Slot
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Controls.Add(Me.lblSlot)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.MyPanel21)
        Me.Name = "Slot"
        Me.Size = New System.Drawing.Size(960, 166)
        Me.Panel3.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.cmsManual.ResumeLayout(False)
        Me.MyPanel21.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents MyPanel25 As MyControls.MyPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblSlot As System.Windows.Forms.Label
    Friend WithEvents MyPanel21 As MyControls.MyPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Input1 As MiveTro.Ports.Input
    Friend WithEvents Input8 As MiveTro.Ports.Input
    Friend WithEvents Input7 As MiveTro.Ports.Input
    Friend WithEvents Input6 As MiveTro.Ports.Input
    Friend WithEvents Input5 As MiveTro.Ports.Input
    Friend WithEvents Input2 As MiveTro.Ports.Input
    Friend WithEvents Input3 As MiveTro.Ports.Input
    Friend WithEvents Input4 As MiveTro.Ports.Input
    Friend WithEvents Output1 As MiveTro.Ports.Output
    Friend WithEvents Output2 As MiveTro.Ports.Output
    Friend WithEvents Output3 As MiveTro.Ports.Output
    Friend WithEvents Output8 As MiveTro.Ports.Output
    Friend WithEvents Output4 As MiveTro.Ports.Output
    Friend WithEvents Output7 As MiveTro.Ports.Output
    Friend WithEvents Output6 As MiveTro.Ports.Output
    Friend WithEvents Output5 As MiveTro.Ports.Output
    Friend WithEvents MyPanel22 As MyControls.MyPanel
    Friend WithEvents chk10MHz As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents MyPanel23 As MyControls.MyPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmsManual As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnuRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbBoards As System.Windows.Forms.ToolStripComboBox

End Class
