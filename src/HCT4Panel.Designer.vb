<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HCT4Panel
    Inherits GraphicPanel

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HCT4Panel))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbMapView = New System.Windows.Forms.ToolStripButton()
        Me.tsbChartView = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbActiveMaps = New System.Windows.Forms.ToolStripButton()
        Me.tsbImportMap = New System.Windows.Forms.ToolStripButton()
        Me.tsbOptions = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbNMEA = New System.Windows.Forms.ToolStripButton()
        Me.tsbNmeaMonitor = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAutoPanZoom = New System.Windows.Forms.ToolStripButton()
        Me.tsddMapOpacity = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmbMapOpacity = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tstbMapOpacity = New ToolStripTrackBar()
        Me.tsbShowId = New System.Windows.Forms.ToolStripButton()
        Me.tsmiMapOpacity = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RemotePanel1 = New MiveTro.RemotePanel()
        Me.LocalPanel1 = New MiveTro.LocalPanel()
        Me.btnZoomOut = New System.Windows.Forms.Button()
        Me.btnZoomIn = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ElevationPanel1 = New MiveTro.ElevationPanel()
        Me.GisControl = New MiveTro.GisControl()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiPlaceRemoteHere = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartItem1 = New MiveTro.ChartItem()
        Me.tmrClearOtherPoints = New System.Windows.Forms.Timer(Me.components)
        Me.MyToolStripButton1 = New MyToolStrip.MyToolStripButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.cmbMapOpacity.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Silver
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbMapView, Me.tsbChartView, Me.ToolStripSeparator2, Me.tsbActiveMaps, Me.tsbImportMap, Me.tsbOptions, Me.ToolStripSeparator1, Me.tsbNMEA, Me.tsbNmeaMonitor, Me.ToolStripSeparator3, Me.tsbAutoPanZoom, Me.tsddMapOpacity, Me.tsbShowId})
        Me.ToolStrip1.Location = New System.Drawing.Point(6, 6)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(888, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbMapView
        '
        Me.tsbMapView.Checked = True
        Me.tsbMapView.CheckOnClick = True
        Me.tsbMapView.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbMapView.Image = My.Resources.Resources.world
        Me.tsbMapView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMapView.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.tsbMapView.Name = "tsbMapView"
        Me.tsbMapView.Size = New System.Drawing.Size(79, 22)
        Me.tsbMapView.Text = "Map View"
        '
        'tsbChartView
        '
        Me.tsbChartView.CheckOnClick = True
        Me.tsbChartView.Image = My.Resources.Resources.chart_view
        Me.tsbChartView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbChartView.Name = "tsbChartView"
        Me.tsbChartView.Size = New System.Drawing.Size(84, 22)
        Me.tsbChartView.Text = "Chart View"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbActiveMaps
        '
        Me.tsbActiveMaps.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbActiveMaps.Image = My.Resources.Resources.active_maps
        Me.tsbActiveMaps.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbActiveMaps.Name = "tsbActiveMaps"
        Me.tsbActiveMaps.Size = New System.Drawing.Size(23, 22)
        Me.tsbActiveMaps.Text = "ToolStripButton1"
        Me.tsbActiveMaps.ToolTipText = "Active Maps"
        '
        'tsbImportMap
        '
        Me.tsbImportMap.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbImportMap.Image = My.Resources.Resources.open_map
        Me.tsbImportMap.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImportMap.Name = "tsbImportMap"
        Me.tsbImportMap.Size = New System.Drawing.Size(23, 22)
        Me.tsbImportMap.Text = "Import Map"
        '
        'tsbOptions
        '
        Me.tsbOptions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOptions.Image = CType(resources.GetObject("tsbOptions.Image"), System.Drawing.Image)
        Me.tsbOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOptions.Name = "tsbOptions"
        Me.tsbOptions.Size = New System.Drawing.Size(23, 22)
        Me.tsbOptions.Text = "ToolStripButton1"
        Me.tsbOptions.ToolTipText = "Options"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbNMEA
        '
        Me.tsbNMEA.CheckOnClick = True
        Me.tsbNMEA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNMEA.Enabled = False
        Me.tsbNMEA.Image = My.Resources.Resources.NMEA
        Me.tsbNMEA.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNMEA.Name = "tsbNMEA"
        Me.tsbNMEA.Size = New System.Drawing.Size(23, 22)
        Me.tsbNMEA.Text = "ToolStripButton1"
        Me.tsbNMEA.ToolTipText = "Start NMEA over IP reception"
        '
        'tsbNmeaMonitor
        '
        Me.tsbNmeaMonitor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNmeaMonitor.Enabled = False
        Me.tsbNmeaMonitor.Image = My.Resources.Resources.NMEA_monitor
        Me.tsbNmeaMonitor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNmeaMonitor.Name = "tsbNmeaMonitor"
        Me.tsbNmeaMonitor.Size = New System.Drawing.Size(23, 22)
        Me.tsbNmeaMonitor.Text = "NMEA Monitor"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAutoPanZoom
        '
        Me.tsbAutoPanZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAutoPanZoom.Enabled = False
        Me.tsbAutoPanZoom.Image = My.Resources.Resources.zoompan
        Me.tsbAutoPanZoom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAutoPanZoom.Name = "tsbAutoPanZoom"
        Me.tsbAutoPanZoom.Size = New System.Drawing.Size(23, 22)
        Me.tsbAutoPanZoom.Text = "ToolStripButton1"
        Me.tsbAutoPanZoom.ToolTipText = "Automatically adjust pan and zoom"
        '
        'tsddMapOpacity
        '
        Me.tsddMapOpacity.AutoSize = False
        Me.tsddMapOpacity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsddMapOpacity.DropDown = Me.cmbMapOpacity
        Me.tsddMapOpacity.Image = My.Resources.Resources.map_opacity
        Me.tsddMapOpacity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddMapOpacity.Name = "tsddMapOpacity"
        Me.tsddMapOpacity.ShowDropDownArrow = False
        Me.tsddMapOpacity.Size = New System.Drawing.Size(23, 22)
        Me.tsddMapOpacity.Text = "ToolStripDropDownButton1"
        Me.tsddMapOpacity.ToolTipText = "Map Opacity"
        '
        'cmbMapOpacity
        '
        Me.cmbMapOpacity.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstbMapOpacity})
        Me.cmbMapOpacity.Name = "ContextMenuStrip1"
        Me.cmbMapOpacity.OwnerItem = Me.tsddMapOpacity
        Me.cmbMapOpacity.ShowImageMargin = False
        Me.cmbMapOpacity.Size = New System.Drawing.Size(140, 27)
        '
        'tstbMapOpacity
        '
        Me.tstbMapOpacity.BackColor = System.Drawing.SystemColors.Window
        Me.tstbMapOpacity.LargeChange = 5
        Me.tstbMapOpacity.Maximum = 100
        Me.tstbMapOpacity.Minimum = 20
        Me.tstbMapOpacity.Name = "tstbMapOpacity"
        Me.tstbMapOpacity.Size = New System.Drawing.Size(104, 20)
        Me.tstbMapOpacity.SmallChange = 1
        Me.tstbMapOpacity.Text = "ToolStripTrackBar1"
        Me.tstbMapOpacity.Value = 70
        '
        'tsbShowId
        '
        Me.tsbShowId.CheckOnClick = True
        Me.tsbShowId.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbShowId.Image = My.Resources.Resources.point_id
        Me.tsbShowId.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbShowId.Name = "tsbShowId"
        Me.tsbShowId.Size = New System.Drawing.Size(23, 22)
        Me.tsbShowId.ToolTipText = "Show IDs"
        '
        'tsmiMapOpacity
        '
        Me.tsmiMapOpacity.Name = "tsmiMapOpacity"
        Me.tsmiMapOpacity.Size = New System.Drawing.Size(104, 24)
        Me.tsmiMapOpacity.Text = "ToolStripMenuItem2"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.RemotePanel1)
        Me.Panel1.Controls.Add(Me.LocalPanel1)
        Me.Panel1.Location = New System.Drawing.Point(6, 31)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(266, 568)
        Me.Panel1.TabIndex = 4
        '
        'RemotePanel1
        '
        Me.RemotePanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RemotePanel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.RemotePanel1.Location = New System.Drawing.Point(3, 459)
        Me.RemotePanel1.Name = "RemotePanel1"
        Me.RemotePanel1.Size = New System.Drawing.Size(260, 106)
        Me.RemotePanel1.TabIndex = 1
        '
        'LocalPanel1
        '
        Me.LocalPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LocalPanel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LocalPanel1.Location = New System.Drawing.Point(3, 3)
        Me.LocalPanel1.MovementSmoothingEnable = True
        Me.LocalPanel1.Name = "LocalPanel1"
        Me.LocalPanel1.ParentBoard = Nothing
        Me.LocalPanel1.Size = New System.Drawing.Size(260, 453)
        Me.LocalPanel1.TabIndex = 0
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZoomOut.BackColor = System.Drawing.Color.Transparent
        Me.btnZoomOut.ForeColor = System.Drawing.Color.DimGray
        Me.btnZoomOut.Image = My.Resources.Resources.Zoom_Out
        Me.btnZoomOut.Location = New System.Drawing.Point(868, 64)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(24, 24)
        Me.btnZoomOut.TabIndex = 7
        Me.btnZoomOut.UseVisualStyleBackColor = False
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZoomIn.BackColor = System.Drawing.Color.Transparent
        Me.btnZoomIn.ForeColor = System.Drawing.Color.DimGray
        Me.btnZoomIn.Image = My.Resources.Resources.Zoom_In
        Me.btnZoomIn.Location = New System.Drawing.Point(868, 37)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(24, 24)
        Me.btnZoomIn.TabIndex = 6
        Me.btnZoomIn.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Controls.Add(Me.ElevationPanel1)
        Me.Panel2.Location = New System.Drawing.Point(272, 487)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(622, 112)
        Me.Panel2.TabIndex = 8
        '
        'ElevationPanel1
        '
        Me.ElevationPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ElevationPanel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ElevationPanel1.Location = New System.Drawing.Point(0, 3)
        Me.ElevationPanel1.Name = "ElevationPanel1"
        Me.ElevationPanel1.ProfileVisible = True
        Me.ElevationPanel1.Size = New System.Drawing.Size(619, 106)
        Me.ElevationPanel1.TabIndex = 2
        '
        'GisControl
        '
        Me.GisControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GisControl.BackColor = System.Drawing.SystemColors.Control
        Me.GisControl.CentrePoint2D = CType(resources.GetObject("GisControl.CentrePoint2D"), EGIS.ShapeFileLib.PointD)
        Me.GisControl.ContextMenuStrip = Me.ContextMenuStrip1
        Me.GisControl.Cursor = System.Windows.Forms.Cursors.Default
        Me.GisControl.DrawLineOfView = False
        Me.GisControl.DrawLocalRemoteLine = True
        Me.GisControl.DrawLocalTrackPersistence = False
        Me.GisControl.DrawRemoteTrackPersistence = False
        Me.GisControl.Location = New System.Drawing.Point(272, 31)
        Me.GisControl.LocPoint = Nothing
        Me.GisControl.LocPointRotation = False
        Me.GisControl.MapBackColor = System.Drawing.SystemColors.Control
        Me.GisControl.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.GisControl.MaxZoomLevel = 4096.0R
        Me.GisControl.MinZoomLevel = 256.0R
        Me.GisControl.Name = "GisControl"
        Me.GisControl.PanSelectMode = EGIS.Controls.PanSelectMode.Left
        Me.GisControl.PersistenceDepth = CType(32768, UInt16)
        Me.GisControl.RemPoint = Nothing
        Me.GisControl.RemPointRotation = True
        Me.GisControl.RenderQuality = EGIS.ShapeFileLib.RenderQuality.Medium
        Me.GisControl.ShowBorder = False
        Me.GisControl.ShowIDs = False
        Me.GisControl.Size = New System.Drawing.Size(622, 456)
        Me.GisControl.TabIndex = 5
        Me.GisControl.Tag = "143; 230; 255"
        Me.GisControl.Text = "GisControl1"
        Me.GisControl.UseMercatorProjection = True
        Me.GisControl.ZoomLevel = 48.0R
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPlaceRemoteHere})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(170, 26)
        '
        'tsmiPlaceRemoteHere
        '
        Me.tsmiPlaceRemoteHere.Name = "tsmiPlaceRemoteHere"
        Me.tsmiPlaceRemoteHere.Size = New System.Drawing.Size(169, 22)
        Me.tsmiPlaceRemoteHere.Text = "Place remote here"
        '
        'ChartItem1
        '
        Me.ChartItem1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChartItem1.IsEnableHZoom = False
        Me.ChartItem1.IsEnableVZoom = False
        Me.ChartItem1.IsSynchronizeXAxes = True
        Me.ChartItem1.LevelTheo = -40.0R
        Me.ChartItem1.LevelThreshold = -70.0R
        Me.ChartItem1.Location = New System.Drawing.Point(232, 31)
        Me.ChartItem1.MerLimit = 20.0R
        Me.ChartItem1.Name = "ChartItem1"
        Me.ChartItem1.ScrollGrace = 0.0R
        Me.ChartItem1.ScrollMaxX = 0.0R
        Me.ChartItem1.ScrollMaxY = 0.0R
        Me.ChartItem1.ScrollMaxY2 = 0.0R
        Me.ChartItem1.ScrollMinX = 0.0R
        Me.ChartItem1.ScrollMinY = 0.0R
        Me.ChartItem1.ScrollMinY2 = 0.0R
        Me.ChartItem1.Size = New System.Drawing.Size(662, 459)
        Me.ChartItem1.TabIndex = 9
        '
        'tmrClearOtherPoints
        '
        Me.tmrClearOtherPoints.Interval = 500
        '
        'MyToolStripButton1
        '
        Me.MyToolStripButton1.AlarmState = False
        Me.MyToolStripButton1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.MyToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MyToolStripButton1.HotTextColor = System.Drawing.SystemColors.ControlText
        Me.MyToolStripButton1.Image = CType(resources.GetObject("MyToolStripButton1.Image"), System.Drawing.Image)
        Me.MyToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MyToolStripButton1.IsSelected = False
        Me.MyToolStripButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.MyToolStripButton1.Name = "MyToolStripButton1"
        Me.MyToolStripButton1.Padding = New System.Windows.Forms.Padding(0)
        Me.MyToolStripButton1.SelectedBackcolor = System.Drawing.SystemColors.Control
        Me.MyToolStripButton1.SelectedFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MyToolStripButton1.SelectedTextColor = System.Drawing.SystemColors.ControlText
        Me.MyToolStripButton1.Size = New System.Drawing.Size(23, 23)
        Me.MyToolStripButton1.Text = "MyToolStripButton1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'HCT4Panel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnZoomOut)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.btnZoomIn)
        Me.Controls.Add(Me.GisControl)
        Me.Controls.Add(Me.ChartItem1)
        Me.Name = "HCT4Panel"
        Me.Padding = New System.Windows.Forms.Padding(6)
        Me.Size = New System.Drawing.Size(900, 605)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.cmbMapOpacity.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbOptions As System.Windows.Forms.ToolStripButton
    Friend WithEvents LocalPanel1 As LocalPanel
    Friend WithEvents RemotePanel1 As RemotePanel
    Friend WithEvents ElevationPanel1 As ElevationPanel
    Friend WithEvents tsbImportMap As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNMEA As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomIn As System.Windows.Forms.Button
    Friend WithEvents btnZoomOut As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GisControl As GisControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbMapView As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbChartView As System.Windows.Forms.ToolStripButton
    Friend WithEvents ChartItem1 As ChartItem
    Friend WithEvents tsbAutoPanZoom As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiPlaceRemoteHere As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbActiveMaps As System.Windows.Forms.ToolStripButton
    Friend WithEvents tmrClearOtherPoints As System.Windows.Forms.Timer
    Friend WithEvents tsddMapOpacity As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiMapOpacity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbMapOpacity As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tstbMapOpacity As ToolStripTrackBar
    Friend MyToolStripButton1 As MyToolStrip.MyToolStripButton
    Friend WithEvents tsbShowId As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tsbNmeaMonitor As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
End Class
