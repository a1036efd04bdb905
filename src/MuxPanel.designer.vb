Partial Class MuxPanel
    Inherits System.Windows.Forms.UserControl

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MuxPanel))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblMuxManagerState = New System.Windows.Forms.Label()
        Me.TabStrip1 = New MyControls.TabStripControl()
        Me.tsbASI1 = New MyControls.TabStripButton()
        Me.tsbASI2 = New MyControls.TabStripButton()
        Me.tsbASI3 = New MyControls.TabStripButton()
        Me.tsbASI4 = New MyControls.TabStripButton()
        Me.tsbInt1 = New MyControls.TabStripButton()
        Me.tsbInt2 = New MyControls.TabStripButton()
        Me.tstInputs = New System.Windows.Forms.ToolStrip()
        Me.tsbInputCollapsePMTs = New System.Windows.Forms.ToolStripButton()
        Me.tsbInputPidAscending = New System.Windows.Forms.ToolStripButton()
        Me.chkShowRates = New System.Windows.Forms.ToolStripButton()
        Me.chkInputShowDetails = New System.Windows.Forms.ToolStripButton()
        Me.tslRefreshingInput = New System.Windows.Forms.ToolStripLabel()
        Me.MyPanel21 = New MyControls.MyPanel()
        Me.ASI1InputSW = New MyControls.StreamView.InputStreamView()
        Me.ASI2InputSW = New MyControls.StreamView.InputStreamView()
        Me.ASI4InputSW = New MyControls.StreamView.InputStreamView()
        Me.Int1InputSW = New MyControls.StreamView.InputStreamView()
        Me.Int2InputSW = New MyControls.StreamView.InputStreamView()
        Me.ASI3InputSW = New MyControls.StreamView.InputStreamView()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.OutputSW = New MyControls.StreamView.OutputStreamView()
        Me.tstOutput = New System.Windows.Forms.ToolStrip()
        Me.tsbOutputCollapsePMTs = New System.Windows.Forms.ToolStripButton()
        Me.tsbOutputPidAscending = New System.Windows.Forms.ToolStripButton()
        Me.tsbOutputProgAscending = New System.Windows.Forms.ToolStripButton()
        Me.chkOutputShowDetails = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbRemovePMT = New System.Windows.Forms.ToolStripButton()
        Me.tsbClonePMT = New System.Windows.Forms.ToolStripButton()
        Me.tsbCreateEmptyPMT = New System.Windows.Forms.ToolStripButton()
        Me.tsbAddAIT = New System.Windows.Forms.ToolStripButton()
        Me.tsbRemoveElementaryStream = New System.Windows.Forms.ToolStripButton()
        Me.tsbEditLanguage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEditPID = New System.Windows.Forms.ToolStripButton()
        Me.tsbEditProgN = New System.Windows.Forms.ToolStripButton()
        Me.tsbEditLCN = New System.Windows.Forms.ToolStripButton()
        Me.tsbEditSourceId = New System.Windows.Forms.ToolStripButton()
        Me.tsbEditMjrChannel = New System.Windows.Forms.ToolStripButton()
        Me.tsbEditMnrChannel = New System.Windows.Forms.ToolStripButton()
        Me.tsbEditService = New System.Windows.Forms.ToolStripButton()
        Me.tsbEditProvider = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbOutTables = New System.Windows.Forms.ToolStripButton()
        Me.tsbSetRateMargin = New System.Windows.Forms.ToolStripButton()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.PieChart1 = New Nexus.Windows.Forms.PieChart()
        Me.pnlOutputRate = New System.Windows.Forms.Panel()
        Me.txtOutputRate = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.tmrWaitRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.tmrBasePanelDoDownload = New System.Windows.Forms.Timer(Me.components)
        Me.lblMuxManagerVersion = New System.Windows.Forms.Label()
        Me.OutRatesCtrl1 = New MiveTro.OutRatesCtrl.OutRatesCtrl()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabStrip1.SuspendLayout()
        Me.tstInputs.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.tstOutput.SuspendLayout()
        Me.pnlOutputRate.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Location = New System.Drawing.Point(4, 4)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblMuxManagerState)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabStrip1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tstInputs)
        Me.SplitContainer1.Panel1.Controls.Add(Me.MyPanel21)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ASI1InputSW)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ASI2InputSW)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ASI4InputSW)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Int1InputSW)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Int2InputSW)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ASI3InputSW)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.MyPanel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1019, 602)
        Me.SplitContainer1.SplitterDistance = 340
        Me.SplitContainer1.TabIndex = 1
        '
        'lblMuxManagerState
        '
        Me.lblMuxManagerState.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMuxManagerState.BackColor = System.Drawing.SystemColors.Info
        Me.lblMuxManagerState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMuxManagerState.Location = New System.Drawing.Point(68, 289)
        Me.lblMuxManagerState.Name = "lblMuxManagerState"
        Me.lblMuxManagerState.Size = New System.Drawing.Size(225, 22)
        Me.lblMuxManagerState.TabIndex = 7
        Me.lblMuxManagerState.Text = "Waiting for PSI/SI tables"
        Me.lblMuxManagerState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMuxManagerState.Visible = False
        '
        'TabStrip1
        '
        Me.TabStrip1.AutoSize = False
        Me.TabStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.TabStrip1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.TabStrip1.DisabledTabBackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.TabStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TabStrip1.FlipButtons = False
        Me.TabStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbASI1, Me.tsbASI2, Me.tsbASI3, Me.tsbASI4, Me.tsbInt1, Me.tsbInt2})
        Me.TabStrip1.Location = New System.Drawing.Point(0, 43)
        Me.TabStrip1.Name = "TabStrip1"
        Me.TabStrip1.RenderStyle = System.Windows.Forms.ToolStripRenderMode.Custom
        Me.TabStrip1.SelectedIndex = 0
        Me.TabStrip1.SelectedTab = Me.tsbASI1
        Me.TabStrip1.SelectedTabBackColor = System.Drawing.SystemColors.Window
        Me.TabStrip1.SelectionColor = System.Drawing.Color.Khaki
        Me.TabStrip1.ShowSelection = True
        Me.TabStrip1.Size = New System.Drawing.Size(22, 557)
        Me.TabStrip1.TabBackColor = System.Drawing.SystemColors.Control
        Me.TabStrip1.TabIndex = 5
        Me.TabStrip1.Text = "TabStripControl1"
        Me.TabStrip1.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        '
        'tsbASI1
        '
        Me.tsbASI1.Checked = True
        Me.tsbASI1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbASI1.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbASI1.Image = My.Resources.Resources.green11
        Me.tsbASI1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbASI1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbASI1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbASI1.IsSelected = True
        Me.tsbASI1.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbASI1.Name = "tsbASI1"
        Me.tsbASI1.Padding = New System.Windows.Forms.Padding(0)
        Me.tsbASI1.SelectedFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsbASI1.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbASI1.Size = New System.Drawing.Size(21, 48)
        Me.tsbASI1.Tag = ""
        Me.tsbASI1.Text = "ASI 1"
        Me.tsbASI1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tsbASI2
        '
        Me.tsbASI2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbASI2.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbASI2.Image = My.Resources.Resources.green11
        Me.tsbASI2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbASI2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbASI2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbASI2.IsSelected = False
        Me.tsbASI2.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbASI2.Name = "tsbASI2"
        Me.tsbASI2.Padding = New System.Windows.Forms.Padding(0)
        Me.tsbASI2.SelectedFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsbASI2.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbASI2.Size = New System.Drawing.Size(21, 48)
        Me.tsbASI2.Text = "ASI 2"
        Me.tsbASI2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tsbASI3
        '
        Me.tsbASI3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbASI3.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbASI3.Image = My.Resources.Resources.green11
        Me.tsbASI3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbASI3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbASI3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbASI3.IsSelected = False
        Me.tsbASI3.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbASI3.Name = "tsbASI3"
        Me.tsbASI3.Padding = New System.Windows.Forms.Padding(0)
        Me.tsbASI3.SelectedFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsbASI3.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbASI3.Size = New System.Drawing.Size(21, 48)
        Me.tsbASI3.Text = "ASI 3"
        Me.tsbASI3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tsbASI4
        '
        Me.tsbASI4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbASI4.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbASI4.Image = My.Resources.Resources.green11
        Me.tsbASI4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbASI4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbASI4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbASI4.IsSelected = False
        Me.tsbASI4.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbASI4.Name = "tsbASI4"
        Me.tsbASI4.Padding = New System.Windows.Forms.Padding(0)
        Me.tsbASI4.SelectedFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsbASI4.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbASI4.Size = New System.Drawing.Size(21, 48)
        Me.tsbASI4.Text = "ASI 4"
        Me.tsbASI4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tsbInt1
        '
        Me.tsbInt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbInt1.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbInt1.Image = My.Resources.Resources.green11
        Me.tsbInt1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbInt1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbInt1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInt1.IsSelected = False
        Me.tsbInt1.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbInt1.Name = "tsbInt1"
        Me.tsbInt1.Padding = New System.Windows.Forms.Padding(0)
        Me.tsbInt1.SelectedFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsbInt1.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbInt1.Size = New System.Drawing.Size(21, 43)
        Me.tsbInt1.Text = "Int 1"
        Me.tsbInt1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tsbInt2
        '
        Me.tsbInt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbInt2.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbInt2.Image = My.Resources.Resources.green11
        Me.tsbInt2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbInt2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbInt2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInt2.IsSelected = False
        Me.tsbInt2.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbInt2.Name = "tsbInt2"
        Me.tsbInt2.Padding = New System.Windows.Forms.Padding(0)
        Me.tsbInt2.SelectedFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsbInt2.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbInt2.Size = New System.Drawing.Size(21, 43)
        Me.tsbInt2.Text = "Int 2"
        Me.tsbInt2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tstInputs
        '
        Me.tstInputs.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.tstInputs.Enabled = False
        Me.tstInputs.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstInputs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbInputCollapsePMTs, Me.tsbInputPidAscending, Me.chkShowRates, Me.chkInputShowDetails, Me.tslRefreshingInput})
        Me.tstInputs.Location = New System.Drawing.Point(0, 18)
        Me.tstInputs.Name = "tstInputs"
        Me.tstInputs.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tstInputs.Size = New System.Drawing.Size(338, 25)
        Me.tstInputs.TabIndex = 4
        '
        'tsbInputCollapsePMTs
        '
        Me.tsbInputCollapsePMTs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInputCollapsePMTs.Image = CType(resources.GetObject("tsbInputCollapsePMTs.Image"), System.Drawing.Image)
        Me.tsbInputCollapsePMTs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInputCollapsePMTs.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.tsbInputCollapsePMTs.Name = "tsbInputCollapsePMTs"
        Me.tsbInputCollapsePMTs.Size = New System.Drawing.Size(23, 22)
        Me.tsbInputCollapsePMTs.Tag = "True"
        Me.tsbInputCollapsePMTs.Text = "Collapse PMTs"
        '
        'tsbInputPidAscending
        '
        Me.tsbInputPidAscending.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInputPidAscending.Image = CType(resources.GetObject("tsbInputPidAscending.Image"), System.Drawing.Image)
        Me.tsbInputPidAscending.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInputPidAscending.Name = "tsbInputPidAscending"
        Me.tsbInputPidAscending.Size = New System.Drawing.Size(23, 22)
        Me.tsbInputPidAscending.ToolTipText = "Sort by PID in ascending order"
        '
        'chkShowRates
        '
        Me.chkShowRates.CheckOnClick = True
        Me.chkShowRates.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.chkShowRates.Image = My.Resources.Resources.rate
        Me.chkShowRates.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.chkShowRates.Name = "chkShowRates"
        Me.chkShowRates.Size = New System.Drawing.Size(23, 22)
        Me.chkShowRates.Text = "ToolStripButton1"
        Me.chkShowRates.ToolTipText = "Show Rates column"
        '
        'chkInputShowDetails
        '
        Me.chkInputShowDetails.Checked = True
        Me.chkInputShowDetails.CheckOnClick = True
        Me.chkInputShowDetails.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInputShowDetails.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.chkInputShowDetails.Image = CType(resources.GetObject("chkInputShowDetails.Image"), System.Drawing.Image)
        Me.chkInputShowDetails.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.chkInputShowDetails.Name = "chkInputShowDetails"
        Me.chkInputShowDetails.Size = New System.Drawing.Size(23, 22)
        Me.chkInputShowDetails.Text = "ToolStripButton1"
        Me.chkInputShowDetails.ToolTipText = "Hide Details column"
        '
        'tslRefreshingInput
        '
        Me.tslRefreshingInput.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslRefreshingInput.Name = "tslRefreshingInput"
        Me.tslRefreshingInput.Size = New System.Drawing.Size(63, 22)
        Me.tslRefreshingInput.Text = "Refreshing"
        Me.tslRefreshingInput.Visible = False
        '
        'MyPanel21
        '
        Me.MyPanel21.BackColor = System.Drawing.Color.LightYellow
        Me.MyPanel21.BackColor2 = System.Drawing.Color.Khaki
        Me.MyPanel21.BlendFactor = 1.0!
        Me.MyPanel21.BlendPosition = 0.5!
        Me.MyPanel21.BorderColor = System.Drawing.Color.SteelBlue
        Me.MyPanel21.BorderWidth = 1.0!
        Me.MyPanel21.CurveMode = MyControls.CornerCurveMode.OnlyNorth
        Me.MyPanel21.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel21.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.MyPanel21.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel21.Name = "MyPanel21"
        Me.MyPanel21.PreventMouseWheelScroll = False
        Me.MyPanel21.Size = New System.Drawing.Size(338, 18)
        Me.MyPanel21.TabIndex = 3
        Me.MyPanel21.Text = "Inputs"
        Me.MyPanel21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel21.TextMarginHorizontal = 3
        Me.MyPanel21.TextMarginVertical = 0
        '
        'ASI1InputSW
        '
        Me.ASI1InputSW.AllowDrop = True
        Me.ASI1InputSW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ASI1InputSW.BorderStyle = MyControls.TreeListView.Enums.BorderStyle_PA.None
        Me.ASI1InputSW.ColumnTrackingColor = System.Drawing.Color.Gainsboro
        Me.ASI1InputSW.Location = New System.Drawing.Point(23, 41)
        Me.ASI1InputSW.Name = "ASI1InputSW"
        Me.ASI1InputSW.RowTrackingColor = System.Drawing.Color.Gainsboro
        Me.ASI1InputSW.ShowDetails = True
        Me.ASI1InputSW.ShowRates = False
        Me.ASI1InputSW.ShowSiTablesDetails = False
        Me.ASI1InputSW.Size = New System.Drawing.Size(314, 560)
        Me.ASI1InputSW.Sorting = MyControls.StreamView.InputStreamView.SortOrdering.Ascending
        Me.ASI1InputSW.Standard = MyClasses.DTVStream.DTVStandard.DVB
        Me.ASI1InputSW.TabIndex = 6
        Me.ASI1InputSW.Tag = "0"
        Me.ASI1InputSW.VisualStyles = False
        '
        'ASI2InputSW
        '
        Me.ASI2InputSW.AllowDrop = True
        Me.ASI2InputSW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ASI2InputSW.BorderStyle = MyControls.TreeListView.Enums.BorderStyle_PA.None
        Me.ASI2InputSW.ColumnTrackingColor = System.Drawing.Color.Gainsboro
        Me.ASI2InputSW.Location = New System.Drawing.Point(23, 41)
        Me.ASI2InputSW.Name = "ASI2InputSW"
        Me.ASI2InputSW.RowTrackingColor = System.Drawing.Color.Gainsboro
        Me.ASI2InputSW.ShowDetails = True
        Me.ASI2InputSW.ShowRates = False
        Me.ASI2InputSW.ShowSiTablesDetails = False
        Me.ASI2InputSW.Size = New System.Drawing.Size(314, 560)
        Me.ASI2InputSW.Sorting = MyControls.StreamView.InputStreamView.SortOrdering.Ascending
        Me.ASI2InputSW.Standard = MyClasses.DTVStream.DTVStandard.DVB
        Me.ASI2InputSW.TabIndex = 8
        Me.ASI2InputSW.Tag = "1"
        Me.ASI2InputSW.Visible = False
        Me.ASI2InputSW.VisualStyles = False
        '
        'ASI4InputSW
        '
        Me.ASI4InputSW.AllowDrop = True
        Me.ASI4InputSW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ASI4InputSW.BorderStyle = MyControls.TreeListView.Enums.BorderStyle_PA.None
        Me.ASI4InputSW.ColumnTrackingColor = System.Drawing.Color.Gainsboro
        Me.ASI4InputSW.Location = New System.Drawing.Point(23, 41)
        Me.ASI4InputSW.Name = "ASI4InputSW"
        Me.ASI4InputSW.RowTrackingColor = System.Drawing.Color.Gainsboro
        Me.ASI4InputSW.ShowDetails = True
        Me.ASI4InputSW.ShowRates = False
        Me.ASI4InputSW.ShowSiTablesDetails = False
        Me.ASI4InputSW.Size = New System.Drawing.Size(314, 560)
        Me.ASI4InputSW.Sorting = MyControls.StreamView.InputStreamView.SortOrdering.Ascending
        Me.ASI4InputSW.Standard = MyClasses.DTVStream.DTVStandard.DVB
        Me.ASI4InputSW.TabIndex = 10
        Me.ASI4InputSW.Tag = "3"
        Me.ASI4InputSW.VisualStyles = False
        '
        'Int1InputSW
        '
        Me.Int1InputSW.AllowDrop = True
        Me.Int1InputSW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Int1InputSW.BorderStyle = MyControls.TreeListView.Enums.BorderStyle_PA.None
        Me.Int1InputSW.ColumnTrackingColor = System.Drawing.Color.Gainsboro
        Me.Int1InputSW.Location = New System.Drawing.Point(23, 41)
        Me.Int1InputSW.Name = "Int1InputSW"
        Me.Int1InputSW.RowTrackingColor = System.Drawing.Color.Gainsboro
        Me.Int1InputSW.ShowDetails = True
        Me.Int1InputSW.ShowRates = False
        Me.Int1InputSW.ShowSiTablesDetails = False
        Me.Int1InputSW.Size = New System.Drawing.Size(314, 560)
        Me.Int1InputSW.Sorting = MyControls.StreamView.InputStreamView.SortOrdering.Ascending
        Me.Int1InputSW.Standard = MyClasses.DTVStream.DTVStandard.DVB
        Me.Int1InputSW.TabIndex = 11
        Me.Int1InputSW.Tag = "4"
        Me.Int1InputSW.VisualStyles = False
        '
        'Int2InputSW
        '
        Me.Int2InputSW.AllowDrop = True
        Me.Int2InputSW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Int2InputSW.BorderStyle = MyControls.TreeListView.Enums.BorderStyle_PA.None
        Me.Int2InputSW.ColumnTrackingColor = System.Drawing.Color.Gainsboro
        Me.Int2InputSW.Location = New System.Drawing.Point(23, 41)
        Me.Int2InputSW.Name = "Int2InputSW"
        Me.Int2InputSW.RowTrackingColor = System.Drawing.Color.Gainsboro
        Me.Int2InputSW.ShowDetails = True
        Me.Int2InputSW.ShowRates = False
        Me.Int2InputSW.ShowSiTablesDetails = False
        Me.Int2InputSW.Size = New System.Drawing.Size(314, 560)
        Me.Int2InputSW.Sorting = MyControls.StreamView.InputStreamView.SortOrdering.Ascending
        Me.Int2InputSW.Standard = MyClasses.DTVStream.DTVStandard.DVB
        Me.Int2InputSW.TabIndex = 12
        Me.Int2InputSW.Tag = "5"
        Me.Int2InputSW.VisualStyles = False
        '
        'ASI3InputSW
        '
        Me.ASI3InputSW.AllowDrop = True
        Me.ASI3InputSW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ASI3InputSW.BorderStyle = MyControls.TreeListView.Enums.BorderStyle_PA.None
        Me.ASI3InputSW.ColumnTrackingColor = System.Drawing.Color.Gainsboro
        Me.ASI3InputSW.Location = New System.Drawing.Point(23, 41)
        Me.ASI3InputSW.Name = "ASI3InputSW"
        Me.ASI3InputSW.RowTrackingColor = System.Drawing.Color.Gainsboro
        Me.ASI3InputSW.ShowDetails = True
        Me.ASI3InputSW.ShowRates = False
        Me.ASI3InputSW.ShowSiTablesDetails = False
        Me.ASI3InputSW.Size = New System.Drawing.Size(314, 560)
        Me.ASI3InputSW.Sorting = MyControls.StreamView.InputStreamView.SortOrdering.Ascending
        Me.ASI3InputSW.Standard = MyClasses.DTVStream.DTVStandard.DVB
        Me.ASI3InputSW.TabIndex = 9
        Me.ASI3InputSW.Tag = "2"
        Me.ASI3InputSW.VisualStyles = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.SplitContainer2.Location = New System.Drawing.Point(-1, 18)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.OutputSW)
        Me.SplitContainer2.Panel1.Controls.Add(Me.tstOutput)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnApply)
        Me.SplitContainer2.Panel2.Controls.Add(Me.PieChart1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.pnlOutputRate)
        Me.SplitContainer2.Panel2.Controls.Add(Me.OutRatesCtrl1)
        Me.SplitContainer2.Size = New System.Drawing.Size(675, 582)
        Me.SplitContainer2.SplitterDistance = 463
        Me.SplitContainer2.SplitterWidth = 3
        Me.SplitContainer2.TabIndex = 5
        '
        'OutputSW
        '
        Me.OutputSW.ActivationType = System.Windows.Forms.ItemActivation.OneClick
        Me.OutputSW.AllowDrop = True
        Me.OutputSW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.OutputSW.BorderStyle = MyControls.TreeListView.Enums.BorderStyle_PA.None
        Me.OutputSW.ColumnTrackingColor = System.Drawing.Color.Gainsboro
        Me.OutputSW.Editable = True
        Me.OutputSW.Location = New System.Drawing.Point(1, 23)
        Me.OutputSW.Name = "OutputSW"
        Me.OutputSW.RowTrackingColor = System.Drawing.Color.Gainsboro
        Me.OutputSW.ShowDetailsColumn = True
        Me.OutputSW.Size = New System.Drawing.Size(462, 560)
        Me.OutputSW.Sorting = MyControls.StreamView.OutputStreamView.SortOrdering.Ascending
        Me.OutputSW.Standard = MyClasses.DTVStream.DTVStandard.DVB
        Me.OutputSW.TabIndex = 4
        Me.OutputSW.VisualStyles = False
        '
        'tstOutput
        '
        Me.tstOutput.AutoSize = False
        Me.tstOutput.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.tstOutput.Enabled = False
        Me.tstOutput.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstOutput.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbOutputCollapsePMTs, Me.tsbOutputPidAscending, Me.tsbOutputProgAscending, Me.chkOutputShowDetails, Me.ToolStripSeparator7, Me.tsbRemovePMT, Me.tsbClonePMT, Me.tsbCreateEmptyPMT, Me.tsbAddAIT, Me.tsbRemoveElementaryStream, Me.tsbEditLanguage, Me.ToolStripSeparator1, Me.tsbEditPID, Me.tsbEditProgN, Me.tsbEditLCN, Me.tsbEditSourceId, Me.tsbEditMjrChannel, Me.tsbEditMnrChannel, Me.tsbEditService, Me.tsbEditProvider, Me.ToolStripSeparator8, Me.tsbOutTables, Me.tsbSetRateMargin})
        Me.tstOutput.Location = New System.Drawing.Point(0, 0)
        Me.tstOutput.Name = "tstOutput"
        Me.tstOutput.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tstOutput.Size = New System.Drawing.Size(463, 25)
        Me.tstOutput.TabIndex = 3
        Me.tstOutput.Text = "ToolStrip2"
        '
        'tsbOutputCollapsePMTs
        '
        Me.tsbOutputCollapsePMTs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOutputCollapsePMTs.Image = CType(resources.GetObject("tsbOutputCollapsePMTs.Image"), System.Drawing.Image)
        Me.tsbOutputCollapsePMTs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOutputCollapsePMTs.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.tsbOutputCollapsePMTs.Name = "tsbOutputCollapsePMTs"
        Me.tsbOutputCollapsePMTs.Size = New System.Drawing.Size(23, 22)
        Me.tsbOutputCollapsePMTs.Tag = "True"
        Me.tsbOutputCollapsePMTs.Text = "Collapse PMTs"
        '
        'tsbOutputPidAscending
        '
        Me.tsbOutputPidAscending.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOutputPidAscending.Image = CType(resources.GetObject("tsbOutputPidAscending.Image"), System.Drawing.Image)
        Me.tsbOutputPidAscending.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOutputPidAscending.Name = "tsbOutputPidAscending"
        Me.tsbOutputPidAscending.Size = New System.Drawing.Size(23, 22)
        Me.tsbOutputPidAscending.ToolTipText = "Sort by PID in ascending order"
        '
        'tsbOutputProgAscending
        '
        Me.tsbOutputProgAscending.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOutputProgAscending.Image = My.Resources.Resources.sidascending
        Me.tsbOutputProgAscending.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOutputProgAscending.Name = "tsbOutputProgAscending"
        Me.tsbOutputProgAscending.Size = New System.Drawing.Size(23, 22)
        Me.tsbOutputProgAscending.Text = "ToolStripButton1"
        Me.tsbOutputProgAscending.ToolTipText = "Sort by Service ID in ascending order"
        '
        'chkOutputShowDetails
        '
        Me.chkOutputShowDetails.Checked = True
        Me.chkOutputShowDetails.CheckOnClick = True
        Me.chkOutputShowDetails.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOutputShowDetails.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.chkOutputShowDetails.Image = CType(resources.GetObject("chkOutputShowDetails.Image"), System.Drawing.Image)
        Me.chkOutputShowDetails.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.chkOutputShowDetails.Name = "chkOutputShowDetails"
        Me.chkOutputShowDetails.Size = New System.Drawing.Size(23, 22)
        Me.chkOutputShowDetails.Text = "ToolStripButton1"
        Me.chkOutputShowDetails.ToolTipText = "Hide Details column"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tsbRemovePMT
        '
        Me.tsbRemovePMT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRemovePMT.Enabled = False
        Me.tsbRemovePMT.Image = CType(resources.GetObject("tsbRemovePMT.Image"), System.Drawing.Image)
        Me.tsbRemovePMT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRemovePMT.Name = "tsbRemovePMT"
        Me.tsbRemovePMT.Size = New System.Drawing.Size(23, 22)
        Me.tsbRemovePMT.ToolTipText = "Remove selected Service from the stream"
        '
        'tsbClonePMT
        '
        Me.tsbClonePMT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClonePMT.Enabled = False
        Me.tsbClonePMT.Image = My.Resources.Resources.copyProg
        Me.tsbClonePMT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClonePMT.Name = "tsbClonePMT"
        Me.tsbClonePMT.Size = New System.Drawing.Size(23, 22)
        Me.tsbClonePMT.Text = "ToolStripButton1"
        Me.tsbClonePMT.ToolTipText = "Create a clone of the selected Service"
        '
        'tsbCreateEmptyPMT
        '
        Me.tsbCreateEmptyPMT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCreateEmptyPMT.Image = My.Resources.Resources.new_service
        Me.tsbCreateEmptyPMT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCreateEmptyPMT.Name = "tsbCreateEmptyPMT"
        Me.tsbCreateEmptyPMT.Size = New System.Drawing.Size(23, 22)
        Me.tsbCreateEmptyPMT.Text = "Create empty PMT"
        '
        'tsbAddAIT
        '
        Me.tsbAddAIT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddAIT.Enabled = False
        Me.tsbAddAIT.Image = My.Resources.Resources.ait
        Me.tsbAddAIT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddAIT.Name = "tsbAddAIT"
        Me.tsbAddAIT.Size = New System.Drawing.Size(23, 22)
        Me.tsbAddAIT.Text = "ToolStripButton1"
        '
        'tsbRemoveElementaryStream
        '
        Me.tsbRemoveElementaryStream.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRemoveElementaryStream.Enabled = False
        Me.tsbRemoveElementaryStream.Image = My.Resources.Resources.remove_es
        Me.tsbRemoveElementaryStream.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRemoveElementaryStream.Name = "tsbRemoveElementaryStream"
        Me.tsbRemoveElementaryStream.Size = New System.Drawing.Size(23, 22)
        Me.tsbRemoveElementaryStream.Text = "Remove selected Elementary Stream"
        '
        'tsbEditLanguage
        '
        Me.tsbEditLanguage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEditLanguage.Enabled = False
        Me.tsbEditLanguage.Image = My.Resources.Resources.world
        Me.tsbEditLanguage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEditLanguage.Name = "tsbEditLanguage"
        Me.tsbEditLanguage.Size = New System.Drawing.Size(23, 22)
        Me.tsbEditLanguage.Text = "Edit Language"
        Me.tsbEditLanguage.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbEditPID
        '
        Me.tsbEditPID.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEditPID.Enabled = False
        Me.tsbEditPID.Image = My.Resources.Resources.editPID
        Me.tsbEditPID.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEditPID.Name = "tsbEditPID"
        Me.tsbEditPID.Size = New System.Drawing.Size(23, 22)
        Me.tsbEditPID.Text = "ToolStripButton1"
        Me.tsbEditPID.ToolTipText = "Edit PID value"
        '
        'tsbEditProgN
        '
        Me.tsbEditProgN.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEditProgN.Enabled = False
        Me.tsbEditProgN.Image = My.Resources.Resources.editProg
        Me.tsbEditProgN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEditProgN.Name = "tsbEditProgN"
        Me.tsbEditProgN.Size = New System.Drawing.Size(23, 22)
        Me.tsbEditProgN.Text = "ToolStripButton1"
        Me.tsbEditProgN.ToolTipText = "Edit Program Number value"
        '
        'tsbEditLCN
        '
        Me.tsbEditLCN.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEditLCN.Enabled = False
        Me.tsbEditLCN.Image = My.Resources.Resources.editLCN
        Me.tsbEditLCN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEditLCN.Name = "tsbEditLCN"
        Me.tsbEditLCN.Size = New System.Drawing.Size(23, 22)
        Me.tsbEditLCN.Text = "ToolStripButton1"
        Me.tsbEditLCN.ToolTipText = "Edit LCN value"
        '
        'tsbEditSourceId
        '
        Me.tsbEditSourceId.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEditSourceId.Enabled = False
        Me.tsbEditSourceId.Image = My.Resources.Resources.editSourceId
        Me.tsbEditSourceId.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEditSourceId.Name = "tsbEditSourceId"
        Me.tsbEditSourceId.Size = New System.Drawing.Size(23, 22)
        Me.tsbEditSourceId.Text = "Edit Source Id value"
        Me.tsbEditSourceId.Visible = False
        '
        'tsbEditMjrChannel
        '
        Me.tsbEditMjrChannel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEditMjrChannel.Enabled = False
        Me.tsbEditMjrChannel.Image = My.Resources.Resources.editMjr
        Me.tsbEditMjrChannel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEditMjrChannel.Name = "tsbEditMjrChannel"
        Me.tsbEditMjrChannel.Size = New System.Drawing.Size(23, 22)
        Me.tsbEditMjrChannel.Text = "Edit Major Channel value"
        Me.tsbEditMjrChannel.Visible = False
        '
        'tsbEditMnrChannel
        '
        Me.tsbEditMnrChannel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEditMnrChannel.Enabled = False
        Me.tsbEditMnrChannel.Image = My.Resources.Resources.editMnr
        Me.tsbEditMnrChannel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEditMnrChannel.Name = "tsbEditMnrChannel"
        Me.tsbEditMnrChannel.Size = New System.Drawing.Size(23, 22)
        Me.tsbEditMnrChannel.Text = "Edit Minor Channel value"
        Me.tsbEditMnrChannel.Visible = False
        '
        'tsbEditService
        '
        Me.tsbEditService.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEditService.Enabled = False
        Me.tsbEditService.Image = My.Resources.Resources.editSN
        Me.tsbEditService.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEditService.Name = "tsbEditService"
        Me.tsbEditService.Size = New System.Drawing.Size(23, 22)
        Me.tsbEditService.Text = "Edit Service Name"
        '
        'tsbEditProvider
        '
        Me.tsbEditProvider.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEditProvider.Enabled = False
        Me.tsbEditProvider.Image = My.Resources.Resources.editPN
        Me.tsbEditProvider.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEditProvider.Name = "tsbEditProvider"
        Me.tsbEditProvider.Size = New System.Drawing.Size(23, 22)
        Me.tsbEditProvider.Text = "Edit Provider Name"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'tsbOutTables
        '
        Me.tsbOutTables.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOutTables.Image = My.Resources.Resources.edittable
        Me.tsbOutTables.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOutTables.Name = "tsbOutTables"
        Me.tsbOutTables.Size = New System.Drawing.Size(23, 20)
        Me.tsbOutTables.Text = "ToolStripButton1"
        Me.tsbOutTables.ToolTipText = "Edit Service Information"
        '
        'tsbSetRateMargin
        '
        Me.tsbSetRateMargin.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbSetRateMargin.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSetRateMargin.Image = My.Resources.Resources.pie
        Me.tsbSetRateMargin.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSetRateMargin.Name = "tsbSetRateMargin"
        Me.tsbSetRateMargin.Size = New System.Drawing.Size(23, 20)
        Me.tsbSetRateMargin.Text = "Set Stuffing Margin Rate"
        '
        'btnApply
        '
        Me.btnApply.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(68, 553)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 10
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'PieChart1
        '
        Me.PieChart1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PieChart1.BackColor = System.Drawing.SystemColors.Control
        Me.PieChart1.Inclination = 0.9!
        Me.PieChart1.Location = New System.Drawing.Point(2, 27)
        Me.PieChart1.Name = "PieChart1"
        Me.PieChart1.Radius = 84.0!
        Me.PieChart1.Rotation = 3.0!
        Me.PieChart1.Size = New System.Drawing.Size(211, 140)
        Me.PieChart1.TabIndex = 9
        Me.PieChart1.Text = "PieChart1"
        Me.PieChart1.Thickness = 10.0!
        '
        'pnlOutputRate
        '
        Me.pnlOutputRate.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlOutputRate.Controls.Add(Me.txtOutputRate)
        Me.pnlOutputRate.Controls.Add(Me.Label3)
        Me.pnlOutputRate.Location = New System.Drawing.Point(25, 3)
        Me.pnlOutputRate.Name = "pnlOutputRate"
        Me.pnlOutputRate.Size = New System.Drawing.Size(160, 20)
        Me.pnlOutputRate.TabIndex = 8
        '
        'txtOutputRate
        '
        Me.txtOutputRate.BackColor = System.Drawing.SystemColors.Window
        Me.txtOutputRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOutputRate.Location = New System.Drawing.Point(67, 0)
        Me.txtOutputRate.Name = "txtOutputRate"
        Me.txtOutputRate.ReadOnly = True
        Me.txtOutputRate.Size = New System.Drawing.Size(92, 20)
        Me.txtOutputRate.TabIndex = 1
        Me.txtOutputRate.TabStop = False
        Me.txtOutputRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Output Rate"
        '
        'MyPanel1
        '
        Me.MyPanel1.BackColor = System.Drawing.Color.LightYellow
        Me.MyPanel1.BackColor2 = System.Drawing.Color.Khaki
        Me.MyPanel1.BlendFactor = 1.0!
        Me.MyPanel1.BlendPosition = 0.5!
        Me.MyPanel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.MyPanel1.BorderWidth = 1.0!
        Me.MyPanel1.CurveMode = MyControls.CornerCurveMode.OnlyNorth
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel1.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.MyPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(673, 18)
        Me.MyPanel1.TabIndex = 4
        Me.MyPanel1.Text = "Output"
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel1.TextMarginHorizontal = 3
        Me.MyPanel1.TextMarginVertical = 0
        '
        'tmrWaitRefresh
        '
        Me.tmrWaitRefresh.Interval = 1000
        '
        'lblMuxManagerVersion
        '
        Me.lblMuxManagerVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMuxManagerVersion.AutoSize = True
        Me.lblMuxManagerVersion.Location = New System.Drawing.Point(2, 609)
        Me.lblMuxManagerVersion.Name = "lblMuxManagerVersion"
        Me.lblMuxManagerVersion.Size = New System.Drawing.Size(0, 13)
        Me.lblMuxManagerVersion.TabIndex = 2
        '
        'OutRatesCtrl1
        '
        Me.OutRatesCtrl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.OutRatesCtrl1.BackColor = System.Drawing.SystemColors.Control
        Me.OutRatesCtrl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutRatesCtrl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OutRatesCtrl1.Location = New System.Drawing.Point(2, 176)
        Me.OutRatesCtrl1.Name = "OutRatesCtrl1"
        Me.OutRatesCtrl1.Size = New System.Drawing.Size(207, 368)
        Me.OutRatesCtrl1.TabIndex = 0
        Me.OutRatesCtrl1.Text = "OutRatesCtrl1"
        '
        'MuxPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.lblMuxManagerVersion)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "MuxPanel"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(1027, 626)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabStrip1.ResumeLayout(False)
        Me.TabStrip1.PerformLayout()
        Me.tstInputs.ResumeLayout(False)
        Me.tstInputs.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.tstOutput.ResumeLayout(False)
        Me.tstOutput.PerformLayout()
        Me.pnlOutputRate.ResumeLayout(False)
        Me.pnlOutputRate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
