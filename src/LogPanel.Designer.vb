<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class LogPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogPanel))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbRefresh = New System.Windows.Forms.ToolStripButton()
        Me.tsbRefreshAll = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbEraseLog = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAddOtherFrames = New System.Windows.Forms.ToolStripButton()
        Me.tsbFilter = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAddFromFile = New System.Windows.Forms.ToolStripButton()
        Me.tssLast = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.bgwEraseLog = New System.ComponentModel.BackgroundWorker()
        Me._Viewer = New LogViewer.LogViewer()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Silver
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRefresh, Me.tsbRefreshAll, Me.ToolStripSeparator3, Me.tsbSave, Me.tsbEraseLog, Me.ToolStripSeparator1, Me.tsbAddOtherFrames, Me.tsbFilter, Me.ToolStripSeparator2, Me.tsbAddFromFile, Me.tssLast, Me.ToolStripLabel2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(834, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbRefresh
        '
        Me.tsbRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRefresh.Image = My.Resources.Resources.download2
        Me.tsbRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRefresh.Margin = New System.Windows.Forms.Padding(3, 1, 0, 2)
        Me.tsbRefresh.Name = "tsbRefresh"
        Me.tsbRefresh.Size = New System.Drawing.Size(23, 22)
        Me.tsbRefresh.Text = "Refresh"
        Me.tsbRefresh.ToolTipText = "Refresh"
        '
        'tsbRefreshAll
        '
        Me.tsbRefreshAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRefreshAll.Image = CType(resources.GetObject("tsbRefreshAll.Image"), System.Drawing.Image)
        Me.tsbRefreshAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRefreshAll.Name = "tsbRefreshAll"
        Me.tsbRefreshAll.Size = New System.Drawing.Size(23, 22)
        Me.tsbRefreshAll.Text = "Refresh All"
        Me.tsbRefreshAll.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(23, 22)
        Me.tsbSave.Tag = ""
        Me.tsbSave.Text = "ToolStripButton1"
        Me.tsbSave.ToolTipText = "Save Log"
        '
        'tsbEraseLog
        '
        Me.tsbEraseLog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEraseLog.Image = My.Resources.Resources.eraser
        Me.tsbEraseLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEraseLog.Name = "tsbEraseLog"
        Me.tsbEraseLog.Size = New System.Drawing.Size(23, 22)
        Me.tsbEraseLog.Text = "ToolStripButton1"
        Me.tsbEraseLog.ToolTipText = "Clear Log data memory"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAddOtherFrames
        '
        Me.tsbAddOtherFrames.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddOtherFrames.Image = My.Resources.Resources.OpenFolderMfr
        Me.tsbAddOtherFrames.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddOtherFrames.Name = "tsbAddOtherFrames"
        Me.tsbAddOtherFrames.Size = New System.Drawing.Size(23, 22)
        Me.tsbAddOtherFrames.Text = "ToolStripButton1"
        Me.tsbAddOtherFrames.ToolTipText = "Add other frame log to the current"
        '
        'tsbFilter
        '
        Me.tsbFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFilter.Enabled = False
        Me.tsbFilter.Image = My.Resources.Resources.filter
        Me.tsbFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFilter.Name = "tsbFilter"
        Me.tsbFilter.Size = New System.Drawing.Size(23, 22)
        Me.tsbFilter.Text = "ToolStripButton1"
        Me.tsbFilter.ToolTipText = "Filtering"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAddFromFile
        '
        Me.tsbAddFromFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddFromFile.Image = My.Resources.Resources.OpenFolder16Plus
        Me.tsbAddFromFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddFromFile.Name = "tsbAddFromFile"
        Me.tsbAddFromFile.Size = New System.Drawing.Size(23, 22)
        Me.tsbAddFromFile.Text = "ToolStripButton1"
        Me.tsbAddFromFile.ToolTipText = "Add Log from file"
        '
        'tssLast
        '
        Me.tssLast.Name = "tssLast"
        Me.tssLast.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(13, 22)
        Me.ToolStripLabel2.Text = "  "
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.SupportMultiDottedExtensions = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Log Viewer Files (*.lvf)|*.lvf"
        '
        '_Viewer
        '
        Me._Viewer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._Viewer.BackColor = System.Drawing.SystemColors.Control
        Me._Viewer.FirstVisibleDate = New Date(1899, 12, 30, 0, 0, 0, 0)
        Me._Viewer.Location = New System.Drawing.Point(-1, 24)
        Me._Viewer.Margin = New System.Windows.Forms.Padding(9)
        Me._Viewer.MaximumDate = New Date(1899, 12, 30, 0, 0, 0, 0)
        Me._Viewer.MinimumDate = New Date(1899, 12, 30, 0, 0, 0, 0)
        Me._Viewer.Name = "_Viewer"
        Me._Viewer.ShowFirstTitleBar = False
        Me._Viewer.Size = New System.Drawing.Size(836, 561)
        Me._Viewer.TabIndex = 2
        Me._Viewer.Text = "LogViewer1"
        '
        'LogPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me._Viewer)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "LogPanel"
        Me.Size = New System.Drawing.Size(834, 584)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEraseLog As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFilter As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAddFromFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssLast As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents _Viewer As LogViewer.LogViewer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents bgwEraseLog As System.ComponentModel.BackgroundWorker
    Friend WithEvents tsbRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbRefreshAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAddOtherFrames As System.Windows.Forms.ToolStripButton
End Class
