<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DvbPacketFilterPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DvbPacketFilterPanel))
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.ListFilter = New System.Windows.Forms.ListBox()
        Me.lblPass = New System.Windows.Forms.Label()
        Me.btnFilterAll = New System.Windows.Forms.Button()
        Me.btnPass = New System.Windows.Forms.Button()
        Me.btnPassAll = New System.Windows.Forms.Button()
        Me.nudPass = New System.Windows.Forms.NumericUpDown()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.nudFilter = New System.Windows.Forms.NumericUpDown()
        Me.btnFilterFromTo = New System.Windows.Forms.Button()
        Me.btnPassFromTo = New System.Windows.Forms.Button()
        Me.nudTo = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudFrom = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListPass = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDownload = New System.Windows.Forms.ToolStripButton()
        Me.tsbUpload = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.nudPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFilter
        '
        Me.lblFilter.AutoSize = True
        Me.lblFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilter.Location = New System.Drawing.Point(434, 7)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(67, 13)
        Me.lblFilter.TabIndex = 31
        Me.lblFilter.Text = "Filtered PIDs"
        '
        'ListFilter
        '
        Me.ListFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListFilter.FormatString = "                0000"
        Me.ListFilter.FormattingEnabled = True
        Me.ListFilter.Location = New System.Drawing.Point(437, 25)
        Me.ListFilter.Name = "ListFilter"
        Me.ListFilter.ScrollAlwaysVisible = True
        Me.ListFilter.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.ListFilter.Size = New System.Drawing.Size(144, 628)
        Me.ListFilter.Sorted = True
        Me.ListFilter.TabIndex = 30
        '
        'lblPass
        '
        Me.lblPass.AutoSize = True
        Me.lblPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass.Location = New System.Drawing.Point(265, 7)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(70, 13)
        Me.lblPass.TabIndex = 29
        Me.lblPass.Text = "Passing PIDs"
        '
        'btnFilterAll
        '
        Me.btnFilterAll.Location = New System.Drawing.Point(125, 38)
        Me.btnFilterAll.Name = "btnFilterAll"
        Me.btnFilterAll.Size = New System.Drawing.Size(75, 23)
        Me.btnFilterAll.TabIndex = 24
        Me.btnFilterAll.Text = "Filter All"
        Me.btnFilterAll.UseVisualStyleBackColor = True
        '
        'btnPass
        '
        Me.btnPass.Location = New System.Drawing.Point(148, 96)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.Size = New System.Drawing.Size(75, 23)
        Me.btnPass.TabIndex = 14
        Me.btnPass.Text = "Pass"
        Me.btnPass.UseVisualStyleBackColor = True
        '
        'btnPassAll
        '
        Me.btnPassAll.Location = New System.Drawing.Point(44, 38)
        Me.btnPassAll.Name = "btnPassAll"
        Me.btnPassAll.Size = New System.Drawing.Size(75, 23)
        Me.btnPassAll.TabIndex = 17
        Me.btnPassAll.Text = "Pass All"
        Me.btnPassAll.UseVisualStyleBackColor = True
        '
        'nudPass
        '
        Me.nudPass.Location = New System.Drawing.Point(22, 98)
        Me.nudPass.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudPass.Name = "nudPass"
        Me.nudPass.Size = New System.Drawing.Size(120, 20)
        Me.nudPass.TabIndex = 13
        Me.nudPass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnFilter
        '
        Me.btnFilter.Location = New System.Drawing.Point(148, 130)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(75, 23)
        Me.btnFilter.TabIndex = 16
        Me.btnFilter.Text = "Filter"
        Me.btnFilter.UseVisualStyleBackColor = True
        '
        'nudFilter
        '
        Me.nudFilter.Location = New System.Drawing.Point(22, 132)
        Me.nudFilter.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudFilter.Name = "nudFilter"
        Me.nudFilter.Size = New System.Drawing.Size(120, 20)
        Me.nudFilter.TabIndex = 15
        Me.nudFilter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnFilterFromTo
        '
        Me.btnFilterFromTo.Location = New System.Drawing.Point(149, 233)
        Me.btnFilterFromTo.Name = "btnFilterFromTo"
        Me.btnFilterFromTo.Size = New System.Drawing.Size(75, 23)
        Me.btnFilterFromTo.TabIndex = 17
        Me.btnFilterFromTo.Text = "Filter"
        Me.btnFilterFromTo.UseVisualStyleBackColor = True
        '
        'btnPassFromTo
        '
        Me.btnPassFromTo.Location = New System.Drawing.Point(68, 233)
        Me.btnPassFromTo.Name = "btnPassFromTo"
        Me.btnPassFromTo.Size = New System.Drawing.Size(75, 23)
        Me.btnPassFromTo.TabIndex = 17
        Me.btnPassFromTo.Text = "Pass"
        Me.btnPassFromTo.UseVisualStyleBackColor = True
        '
        'nudTo
        '
        Me.nudTo.Location = New System.Drawing.Point(160, 197)
        Me.nudTo.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudTo.Name = "nudTo"
        Me.nudTo.Size = New System.Drawing.Size(64, 20)
        Me.nudTo.TabIndex = 17
        Me.nudTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(134, 199)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "To"
        '
        'nudFrom
        '
        Me.nudFrom.Location = New System.Drawing.Point(56, 197)
        Me.nudFrom.Maximum = New Decimal(New Integer() {8191, 0, 0, 0})
        Me.nudFrom.Name = "nudFrom"
        Me.nudFrom.Size = New System.Drawing.Size(64, 20)
        Me.nudFrom.TabIndex = 18
        Me.nudFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 199)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "From"
        '
        'ListPass
        '
        Me.ListPass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListPass.FormatString = "                0000"
        Me.ListPass.FormattingEnabled = True
        Me.ListPass.Location = New System.Drawing.Point(268, 25)
        Me.ListPass.Name = "ListPass"
        Me.ListPass.ScrollAlwaysVisible = True
        Me.ListPass.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.ListPass.Size = New System.Drawing.Size(144, 628)
        Me.ListPass.Sorted = True
        Me.ListPass.TabIndex = 26
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.lblFilter)
        Me.Panel1.Controls.Add(Me.ListPass)
        Me.Panel1.Controls.Add(Me.ListFilter)
        Me.Panel1.Controls.Add(Me.lblPass)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(942, 653)
        Me.Panel1.TabIndex = 32
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.Controls.Add(Me.ToolStrip1)
        Me.Panel2.Controls.Add(Me.btnFilterFromTo)
        Me.Panel2.Controls.Add(Me.btnPass)
        Me.Panel2.Controls.Add(Me.btnPassFromTo)
        Me.Panel2.Controls.Add(Me.btnFilterAll)
        Me.Panel2.Controls.Add(Me.nudTo)
        Me.Panel2.Controls.Add(Me.nudPass)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.btnFilter)
        Me.Panel2.Controls.Add(Me.nudFrom)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.btnPassAll)
        Me.Panel2.Controls.Add(Me.nudFilter)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(245, 653)
        Me.Panel2.TabIndex = 32
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbOpen, Me.ToolStripSeparator1, Me.tsbDownload, Me.tsbUpload})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(245, 25)
        Me.ToolStrip1.TabIndex = 25
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(23, 22)
        Me.tsbSave.Text = "ToolStripButton1"
        Me.tsbSave.ToolTipText = "Save filtering table"
        '
        'tsbOpen
        '
        Me.tsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpen.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpen.Text = "ToolStripButton2"
        Me.tsbOpen.ToolTipText = "Open saved filtering table"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbDownload
        '
        Me.tsbDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDownload.Image = CType(resources.GetObject("tsbDownload.Image"), System.Drawing.Image)
        Me.tsbDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDownload.Name = "tsbDownload"
        Me.tsbDownload.Size = New System.Drawing.Size(23, 22)
        Me.tsbDownload.Text = "ToolStripButton1"
        Me.tsbDownload.ToolTipText = "Download filtering table"
        '
        'tsbUpload
        '
        Me.tsbUpload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUpload.Image = CType(resources.GetObject("tsbUpload.Image"), System.Drawing.Image)
        Me.tsbUpload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUpload.Name = "tsbUpload"
        Me.tsbUpload.Size = New System.Drawing.Size(23, 22)
        Me.tsbUpload.Text = "ToolStripButton1"
        Me.tsbUpload.ToolTipText = "Upload filtering table"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "tbl"
        Me.OpenFileDialog1.Filter = "Filtering Table files (*.ftf)|*.ftf"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "tbl"
        Me.SaveFileDialog1.Filter = "Filtering Table files (*.ftf)|*.ftf"
        '
        'DvbPacketFilterPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel1)
        Me.Name = "DvbPacketFilterPanel"
        Me.Padding = New System.Windows.Forms.Padding(6)
        Me.Size = New System.Drawing.Size(954, 665)
        CType(Me.nudPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents ListFilter As System.Windows.Forms.ListBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents btnFilterAll As System.Windows.Forms.Button
    Friend WithEvents btnPass As System.Windows.Forms.Button
    Friend WithEvents btnPassAll As System.Windows.Forms.Button
    Friend WithEvents nudPass As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents nudFilter As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnFilterFromTo As System.Windows.Forms.Button
    Friend WithEvents btnPassFromTo As System.Windows.Forms.Button
    Friend WithEvents nudTo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudFrom As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListPass As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDownload As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbUpload As System.Windows.Forms.ToolStripButton
End Class
