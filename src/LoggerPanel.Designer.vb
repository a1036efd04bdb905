<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoggerPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoggerPanel))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolBar = New System.Windows.Forms.ToolStrip()
        Me.tsbOpenCapture = New System.Windows.Forms.ToolStripButton()
        Me.tsbSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCaptureConfig = New System.Windows.Forms.ToolStripButton()
        Me.tsbPause = New System.Windows.Forms.ToolStripButton()
        Me.tsbStopCapture = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSwitchView = New System.Windows.Forms.ToolStripButton()
        Me.tsbAutoScrollTable = New System.Windows.Forms.ToolStripButton()
        Me.tsbPageSetup = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrintPreview = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tsbCopyToClipboard = New System.Windows.Forms.ToolStripButton()
        Me.tsbSaveChartImage = New System.Windows.Forms.ToolStripButton()
        Me.tsbDebugMode = New System.Windows.Forms.ToolStripButton()
        Me.tslState = New System.Windows.Forms.ToolStripLabel()
        Me.tmrAcquisition = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MyPanel23 = New MyControls.MyPanel()
        Me.ImageButton1 = New MyControls.ImageButton()
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.Table = New System.Windows.Forms.DataGridView()
        Me.Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Graph = New ZedGraph.ZedGraphControl()
        Me.MyToolStrip1 = New MyToolStrip()
        Me.tsbCaptureList = New MyToolStrip.MyToolStripButton()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSelectColumn = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabStripButton1 = New MyControls.TabStripButton()
        Me.TabStripButton2 = New MyControls.TabStripButton()
        Me.TabStripButton3 = New MyControls.TabStripButton()
        Me.tsbCaptureFields = New MyControls.TabStripButton()
        Me.TabStripButton4 = New MyControls.TabStripButton()
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.PageSetupDialog = New System.Windows.Forms.PageSetupDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.bgwSnmpGet = New System.ComponentModel.BackgroundWorker()
        Me.ToolBar.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.MyPanel23.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        CType(Me.Table, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyToolStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.BackColor = System.Drawing.Color.Silver
        Me.ToolBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbOpenCapture, Me.tsbSaveAs, Me.ToolStripSeparator12, Me.tsbCaptureConfig, Me.tsbPause, Me.tsbStopCapture, Me.ToolStripSeparator1, Me.tsbSwitchView, Me.tsbAutoScrollTable, Me.tsbPageSetup, Me.tsbPrintPreview, Me.tsbPrint, Me.tsbCopyToClipboard, Me.tsbSaveChartImage, Me.tsbDebugMode, Me.tslState})
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolBar.Size = New System.Drawing.Size(800, 25)
        Me.ToolBar.TabIndex = 75
        Me.ToolBar.Text = "ToolStrip1"
        '
        'tsbOpenCapture
        '
        Me.tsbOpenCapture.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpenCapture.Image = CType(resources.GetObject("tsbOpenCapture.Image"), System.Drawing.Image)
        Me.tsbOpenCapture.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbOpenCapture.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.tsbOpenCapture.Name = "tsbOpenCapture"
        Me.tsbOpenCapture.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpenCapture.Text = "Open Capture File"
        Me.tsbOpenCapture.ToolTipText = "Open Capture File"
        '
        'tsbSaveAs
        '
        Me.tsbSaveAs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveAs.Enabled = False
        Me.tsbSaveAs.Image = CType(resources.GetObject("tsbSaveAs.Image"), System.Drawing.Image)
        Me.tsbSaveAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveAs.Name = "tsbSaveAs"
        Me.tsbSaveAs.Size = New System.Drawing.Size(23, 22)
        Me.tsbSaveAs.Text = "Save Capture As"
        Me.tsbSaveAs.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'tsbCaptureConfig
        '
        Me.tsbCaptureConfig.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCaptureConfig.Image = My.Resources.Resources.capture_config
        Me.tsbCaptureConfig.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCaptureConfig.Name = "tsbCaptureConfig"
        Me.tsbCaptureConfig.Size = New System.Drawing.Size(23, 22)
        Me.tsbCaptureConfig.Text = "ToolStripButton2"
        Me.tsbCaptureConfig.ToolTipText = "Capture Config"
        '
        'tsbPause
        '
        Me.tsbPause.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPause.Enabled = False
        Me.tsbPause.Image = My.Resources.Resources.pause
        Me.tsbPause.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPause.Name = "tsbPause"
        Me.tsbPause.Size = New System.Drawing.Size(23, 22)
        Me.tsbPause.Tag = "Pause"
        Me.tsbPause.Text = " "
        Me.tsbPause.ToolTipText = "Pause"
        '
        'tsbStopCapture
        '
        Me.tsbStopCapture.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbStopCapture.Enabled = False
        Me.tsbStopCapture.Image = My.Resources.Resources._stop
        Me.tsbStopCapture.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbStopCapture.Name = "tsbStopCapture"
        Me.tsbStopCapture.Size = New System.Drawing.Size(23, 22)
        Me.tsbStopCapture.Text = "ToolStripButton1"
        Me.tsbStopCapture.ToolTipText = "Stop Capture"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSwitchView
        '
        Me.tsbSwitchView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSwitchView.Enabled = False
        Me.tsbSwitchView.Image = My.Resources.Resources.table
        Me.tsbSwitchView.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSwitchView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSwitchView.Name = "tsbSwitchView"
        Me.tsbSwitchView.Size = New System.Drawing.Size(23, 22)
        Me.tsbSwitchView.Tag = "Table"
        Me.tsbSwitchView.Text = "ToolStripButton1"
        Me.tsbSwitchView.ToolTipText = "Show Table"
        '
        'tsbAutoScrollTable
        '
        Me.tsbAutoScrollTable.CheckOnClick = True
        Me.tsbAutoScrollTable.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAutoScrollTable.Image = My.Resources.Resources.table_autoscroll
        Me.tsbAutoScrollTable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAutoScrollTable.Name = "tsbAutoScrollTable"
        Me.tsbAutoScrollTable.Size = New System.Drawing.Size(23, 22)
        Me.tsbAutoScrollTable.Text = "ToolStripButton1"
        Me.tsbAutoScrollTable.ToolTipText = "Auto Scroll"
        '
        'tsbPageSetup
        '
        Me.tsbPageSetup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPageSetup.Image = My.Resources.Resources.page_setup
        Me.tsbPageSetup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPageSetup.Name = "tsbPageSetup"
        Me.tsbPageSetup.Size = New System.Drawing.Size(23, 22)
        Me.tsbPageSetup.Text = "ToolStripButton1"
        Me.tsbPageSetup.ToolTipText = "Page Setup"
        '
        'tsbPrintPreview
        '
        Me.tsbPrintPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintPreview.Image = CType(resources.GetObject("tsbPrintPreview.Image"), System.Drawing.Image)
        Me.tsbPrintPreview.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbPrintPreview.Name = "tsbPrintPreview"
        Me.tsbPrintPreview.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrintPreview.Text = "Print Preview"
        '
        'tsbPrint
        '
        Me.tsbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrint.Image = CType(resources.GetObject("tsbPrint.Image"), System.Drawing.Image)
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrint.Text = "Print"
        '
        'tsbCopyToClipboard
        '
        Me.tsbCopyToClipboard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopyToClipboard.Image = My.Resources.Resources.clipboard
        Me.tsbCopyToClipboard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopyToClipboard.Name = "tsbCopyToClipboard"
        Me.tsbCopyToClipboard.Size = New System.Drawing.Size(23, 22)
        Me.tsbCopyToClipboard.Text = "ToolStripButton1"
        Me.tsbCopyToClipboard.ToolTipText = "Copy"
        '
        'tsbSaveChartImage
        '
        Me.tsbSaveChartImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveChartImage.Image = My.Resources.Resources.save_chart_image
        Me.tsbSaveChartImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveChartImage.Name = "tsbSaveChartImage"
        Me.tsbSaveChartImage.Size = New System.Drawing.Size(23, 22)
        Me.tsbSaveChartImage.Text = "ToolStripButton1"
        Me.tsbSaveChartImage.ToolTipText = "Save Image As ..."
        '
        'tsbDebugMode
        '
        Me.tsbDebugMode.CheckOnClick = True
        Me.tsbDebugMode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDebugMode.Image = My.Resources.Resources.debug
        Me.tsbDebugMode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDebugMode.Name = "tsbDebugMode"
        Me.tsbDebugMode.Size = New System.Drawing.Size(23, 22)
        Me.tsbDebugMode.Text = "ToolStripButton1"
        Me.tsbDebugMode.ToolTipText = "Debug Mode"
        Me.tsbDebugMode.Visible = False
        '
        'tslState
        '
        Me.tslState.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslState.Name = "tslState"
        Me.tslState.Size = New System.Drawing.Size(0, 22)
        '
        'tmrAcquisition
        '
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.MyPanel23)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel2.Controls.Add(Me.MyPanel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.MyToolStrip1)
        Me.SplitContainer1.Size = New System.Drawing.Size(800, 575)
        Me.SplitContainer1.SplitterDistance = 172
        Me.SplitContainer1.TabIndex = 76
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 21)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(172, 554)
        Me.Panel1.TabIndex = 23
        '
        'MyPanel23
        '
        Me.MyPanel23.BackColor = System.Drawing.Color.DimGray
        Me.MyPanel23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.MyPanel23.BlendFactor = 1.0!
        Me.MyPanel23.BlendPosition = 0.5!
        Me.MyPanel23.BorderColor = System.Drawing.Color.DimGray
        Me.MyPanel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel23.Controls.Add(Me.ImageButton1)
        Me.MyPanel23.CurveMode = MyControls.CornerCurveMode.None
        Me.MyPanel23.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel23.ForeColor = System.Drawing.Color.White
        Me.MyPanel23.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel23.Name = "MyPanel23"
        Me.MyPanel23.PreventMouseWheelScroll = False
        Me.MyPanel23.Size = New System.Drawing.Size(172, 21)
        Me.MyPanel23.TabIndex = 22
        Me.MyPanel23.Text = "Capture List"
        Me.MyPanel23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel23.TextMarginHorizontal = 2
        Me.MyPanel23.TextMarginVertical = 0
        '
        'ImageButton1
        '
        Me.ImageButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageButton1.BackColor = System.Drawing.Color.DimGray
        Me.ImageButton1.HoverImage = My.Resources.Resources.x_pressed
        Me.ImageButton1.Image = My.Resources.Resources.x
        Me.ImageButton1.IsBackgroungTransparent = False
        Me.ImageButton1.Location = New System.Drawing.Point(152, 3)
        Me.ImageButton1.Name = "ImageButton1"
        Me.ImageButton1.PressedImage = My.Resources.Resources.x_pressed
        Me.ImageButton1.Size = New System.Drawing.Size(16, 16)
        Me.ImageButton1.TabIndex = 0
        Me.ImageButton1.Text = "ImageButton1"
        '
        'MyPanel1
        '
        Me.MyPanel1.AutoScroll = True
        Me.MyPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel1.BlendFactor = 1.0!
        Me.MyPanel1.BlendPosition = 0.5!
        Me.MyPanel1.Controls.Add(Me.Table)
        Me.MyPanel1.Controls.Add(Me.Graph)
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel1.Location = New System.Drawing.Point(26, 0)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = True
        Me.MyPanel1.Size = New System.Drawing.Size(598, 575)
        Me.MyPanel1.TabIndex = 3
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel1.TextMarginHorizontal = 0
        Me.MyPanel1.TextMarginVertical = 0
        '
        'Table
        '
        Me.Table.AllowUserToAddRows = False
        Me.Table.AllowUserToDeleteRows = False
        Me.Table.AllowUserToResizeRows = False
        Me.Table.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Table.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Table.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Table.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Table.ColumnHeadersHeight = 32
        Me.Table.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Table.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Time})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Table.DefaultCellStyle = DataGridViewCellStyle2
        Me.Table.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Table.EnableHeadersVisualStyles = False
        Me.Table.Location = New System.Drawing.Point(0, 322)
        Me.Table.Name = "Table"
        Me.Table.ReadOnly = True
        Me.Table.RowHeadersVisible = False
        Me.Table.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Table.Size = New System.Drawing.Size(598, 253)
        Me.Table.TabIndex = 2
        Me.Table.Visible = False
        '
        'Time
        '
        Me.Time.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Time.HeaderText = "Time"
        Me.Time.Name = "Time"
        Me.Time.ReadOnly = True
        '
        'Graph
        '
        Me.Graph.Dock = System.Windows.Forms.DockStyle.Top
        Me.Graph.IsAntiAlias = True
        Me.Graph.IsAutoScrollRange = True
        Me.Graph.IsEnableVZoom = False
        Me.Graph.IsShowCopyMessage = False
        Me.Graph.IsShowHScrollBar = True
        Me.Graph.IsShowPointValues = True
        Me.Graph.IsZoomOnMouseCenter = True
        Me.Graph.Location = New System.Drawing.Point(0, 0)
        Me.Graph.Name = "Graph"
        Me.Graph.ScrollGrace = 0R
        Me.Graph.ScrollMaxX = 0R
        Me.Graph.ScrollMaxY = 0R
        Me.Graph.ScrollMaxY2 = 0R
        Me.Graph.ScrollMinX = 0R
        Me.Graph.ScrollMinY = 0R
        Me.Graph.ScrollMinY2 = 0R
        Me.Graph.Size = New System.Drawing.Size(598, 322)
        Me.Graph.TabIndex = 1
        '
        'MyToolStrip1
        '
        Me.MyToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MyToolStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.MyToolStrip1.FlipButtons = True
        Me.MyToolStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.MyToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbCaptureList})
        Me.MyToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MyToolStrip1.Name = "MyToolStrip1"
        Me.MyToolStrip1.RenderStyle = System.Windows.Forms.ToolStripRenderMode.Custom
        Me.MyToolStrip1.RotateImageWithText = True
        Me.MyToolStrip1.SelectedIndex = -1
        Me.MyToolStrip1.SelectedTab = Nothing
        Me.MyToolStrip1.SelectionColor = System.Drawing.Color.Gray
        Me.MyToolStrip1.ShowSelection = True
        Me.MyToolStrip1.Size = New System.Drawing.Size(26, 575)
        Me.MyToolStrip1.TabIndex = 2
        Me.MyToolStrip1.Text = "MyToolStrip1"
        Me.MyToolStrip1.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical90
        Me.MyToolStrip1.UseVisualStyles = False
        '
        'tsbCaptureList
        '
        Me.tsbCaptureList.AlarmState = False
        Me.tsbCaptureList.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tsbCaptureList.BorderColor = System.Drawing.Color.Transparent
        Me.tsbCaptureList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbCaptureList.ForeColor = System.Drawing.Color.White
        Me.tsbCaptureList.HotTextColor = System.Drawing.Color.White
        Me.tsbCaptureList.Image = CType(resources.GetObject("tsbCaptureList.Image"), System.Drawing.Image)
        Me.tsbCaptureList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCaptureList.IsSelected = False
        Me.tsbCaptureList.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbCaptureList.Name = "tsbCaptureList"
        Me.tsbCaptureList.Padding = New System.Windows.Forms.Padding(0)
        Me.tsbCaptureList.SelectedBackcolor = System.Drawing.Color.Gray
        Me.tsbCaptureList.SelectedFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsbCaptureList.SelectedTextColor = System.Drawing.Color.White
        Me.tsbCaptureList.SelectEnabled = False
        Me.tsbCaptureList.Size = New System.Drawing.Size(25, 77)
        Me.tsbCaptureList.Text = "Capture List"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiSelectColumn, Me.tsmiSelectAll})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(152, 70)
        '
        'tsmiCopy
        '
        Me.tsmiCopy.Image = My.Resources.Resources.clipboard
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.Size = New System.Drawing.Size(151, 22)
        Me.tsmiCopy.Text = "Copy"
        '
        'tsmiSelectColumn
        '
        Me.tsmiSelectColumn.Name = "tsmiSelectColumn"
        Me.tsmiSelectColumn.Size = New System.Drawing.Size(151, 22)
        Me.tsmiSelectColumn.Text = "Select Column"
        '
        'tsmiSelectAll
        '
        Me.tsmiSelectAll.Name = "tsmiSelectAll"
        Me.tsmiSelectAll.Size = New System.Drawing.Size(151, 22)
        Me.tsmiSelectAll.Text = "Select All"
        '
        'TabStripButton1
        '
        Me.TabStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TabStripButton1.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.TabStripButton1.Image = CType(resources.GetObject("TabStripButton1.Image"), System.Drawing.Image)
        Me.TabStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TabStripButton1.IsSelected = False
        Me.TabStripButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabStripButton1.Name = "TabStripButton1"
        Me.TabStripButton1.Padding = New System.Windows.Forms.Padding(0)
        Me.TabStripButton1.SelectedFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TabStripButton1.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.TabStripButton1.Size = New System.Drawing.Size(23, 23)
        Me.TabStripButton1.Text = "TabStripButton1"
        '
        'TabStripButton2
        '
        Me.TabStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TabStripButton2.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.TabStripButton2.Image = CType(resources.GetObject("TabStripButton2.Image"), System.Drawing.Image)
        Me.TabStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TabStripButton2.IsSelected = False
        Me.TabStripButton2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabStripButton2.Name = "TabStripButton2"
        Me.TabStripButton2.Padding = New System.Windows.Forms.Padding(0)
        Me.TabStripButton2.SelectedFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TabStripButton2.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.TabStripButton2.Size = New System.Drawing.Size(23, 23)
        Me.TabStripButton2.Text = "TabStripButton2"
        '
        'TabStripButton3
        '
        Me.TabStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TabStripButton3.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.TabStripButton3.Image = CType(resources.GetObject("TabStripButton3.Image"), System.Drawing.Image)
        Me.TabStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TabStripButton3.IsSelected = False
        Me.TabStripButton3.Margin = New System.Windows.Forms.Padding(0)
        Me.TabStripButton3.Name = "TabStripButton3"
        Me.TabStripButton3.Padding = New System.Windows.Forms.Padding(0)
        Me.TabStripButton3.SelectedFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TabStripButton3.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.TabStripButton3.Size = New System.Drawing.Size(23, 23)
        Me.TabStripButton3.Text = "TabStripButton3"
        '
        'tsbCaptureFields
        '
        Me.tsbCaptureFields.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbCaptureFields.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbCaptureFields.Image = CType(resources.GetObject("tsbCaptureFields.Image"), System.Drawing.Image)
        Me.tsbCaptureFields.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCaptureFields.IsSelected = False
        Me.tsbCaptureFields.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbCaptureFields.Name = "tsbCaptureFields"
        Me.tsbCaptureFields.Padding = New System.Windows.Forms.Padding(0)
        Me.tsbCaptureFields.SelectedFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tsbCaptureFields.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.tsbCaptureFields.Size = New System.Drawing.Size(25, 77)
        Me.tsbCaptureFields.Text = "Capture List"
        Me.tsbCaptureFields.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical90
        '
        'TabStripButton4
        '
        Me.TabStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TabStripButton4.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.TabStripButton4.Image = CType(resources.GetObject("TabStripButton4.Image"), System.Drawing.Image)
        Me.TabStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TabStripButton4.IsSelected = False
        Me.TabStripButton4.Margin = New System.Windows.Forms.Padding(0)
        Me.TabStripButton4.Name = "TabStripButton4"
        Me.TabStripButton4.Padding = New System.Windows.Forms.Padding(0)
        Me.TabStripButton4.SelectedFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TabStripButton4.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.TabStripButton4.Size = New System.Drawing.Size(23, 23)
        Me.TabStripButton4.Text = "TabStripButton4"
        '
        'PrintPreviewDialog
        '
        Me.PrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog.Enabled = True
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject("PrintPreviewDialog.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog.Name = "PrintPreviewDialog"
        Me.PrintPreviewDialog.Visible = False
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Filter = "Capture Files (*.cpt)|*.cpt"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "Capture Files (*.cpt)|*.cpt"
        Me.OpenFileDialog.Title = "Open ..."
        '
        'bgwSnmpGet
        '
        '
        'LoggerPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolBar)
        Me.Name = "LoggerPanel"
        Me.Size = New System.Drawing.Size(800, 600)
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.MyPanel23.ResumeLayout(False)
        Me.MyPanel1.ResumeLayout(False)
        CType(Me.Table, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyToolStrip1.ResumeLayout(False)
        Me.MyToolStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbOpenCapture As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrintPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCaptureConfig As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbStopCapture As System.Windows.Forms.ToolStripButton
    Friend WithEvents tmrAcquisition As System.Windows.Forms.Timer
    Friend WithEvents tsbSaveAs As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Graph As ZedGraph.ZedGraphControl
    Friend WithEvents MyPanel23 As MyControls.MyPanel
    Friend WithEvents tsbCaptureFields As MyControls.TabStripButton
    Friend WithEvents TabStripButton1 As MyControls.TabStripButton
    Friend WithEvents TabStripButton2 As MyControls.TabStripButton
    Friend WithEvents TabStripButton3 As MyControls.TabStripButton
    Friend WithEvents TabStripButton4 As MyControls.TabStripButton
    Friend WithEvents MyToolStrip1 As MyToolStrip
    Friend WithEvents tsbCaptureList As MyToolStrip.MyToolStripButton
    Friend WithEvents ImageButton1 As MyControls.ImageButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MyPanel1 As MyControls.MyPanel
    Friend WithEvents tsbPageSetup As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetupDialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Table As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSwitchView As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAutoScrollTable As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCopyToClipboard As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSaveChartImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents bgwSnmpGet As System.ComponentModel.BackgroundWorker
    Friend WithEvents tsbPause As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmiSelectColumn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Time As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tsbDebugMode As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslState As System.Windows.Forms.ToolStripLabel

End Class
