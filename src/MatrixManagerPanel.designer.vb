<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MatrixManagerPanel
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MatrixManagerPanel))
        Me.trPanel = New MyControls.TransparentPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDownload = New System.Windows.Forms.ToolStripButton()
        Me.tsbUpload = New System.Windows.Forms.ToolStripButton()
        Me.tsbSearch = New System.Windows.Forms.ToolStripButton()
        Me.tsbClearAllConnections = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbShowList = New System.Windows.Forms.ToolStripButton()
        Me.tsbImportBoard = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbBoardManager = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDlg = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDlg = New System.Windows.Forms.SaveFileDialog()
        Me.bgwWaitBooting = New System.ComponentModel.BackgroundWorker()
        Me.tmrPaintConnections = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.tmrRepaintAfterResize = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Expo1 = New MiveTro.EXPO()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'trPanel
        '
        Me.trPanel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.trPanel.Location = New System.Drawing.Point(237, 11)
        Me.trPanel.Name = "trPanel"
        Me.trPanel.Size = New System.Drawing.Size(460, 570)
        Me.trPanel.TabIndex = 25
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Silver
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbOpen, Me.ToolStripSeparator1, Me.tsbDownload, Me.tsbUpload, Me.tsbSearch, Me.tsbClearAllConnections, Me.ToolStripSeparator2, Me.tsbShowList, Me.tsbImportBoard, Me.ToolStripSeparator3, Me.tsbBoardManager})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(935, 25)
        Me.ToolStrip1.TabIndex = 27
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Margin = New System.Windows.Forms.Padding(3, 1, 0, 2)
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(23, 22)
        Me.tsbSave.Text = "ToolStripButton1"
        Me.tsbSave.ToolTipText = "Save"
        '
        'tsbOpen
        '
        Me.tsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpen.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpen.Text = "ToolStripButton1"
        Me.tsbOpen.ToolTipText = "Open"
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
        Me.tsbDownload.ToolTipText = "Download"
        '
        'tsbUpload
        '
        Me.tsbUpload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUpload.Image = CType(resources.GetObject("tsbUpload.Image"), System.Drawing.Image)
        Me.tsbUpload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUpload.Name = "tsbUpload"
        Me.tsbUpload.Size = New System.Drawing.Size(23, 22)
        Me.tsbUpload.Text = "ToolStripButton1"
        Me.tsbUpload.ToolTipText = "Upload"
        '
        'tsbSearch
        '
        Me.tsbSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSearch.Image = CType(resources.GetObject("tsbSearch.Image"), System.Drawing.Image)
        Me.tsbSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSearch.Name = "tsbSearch"
        Me.tsbSearch.Size = New System.Drawing.Size(23, 22)
        Me.tsbSearch.Text = "ToolStripButton1"
        Me.tsbSearch.ToolTipText = "Search new boards"
        '
        'tsbClearAllConnections
        '
        Me.tsbClearAllConnections.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClearAllConnections.Image = CType(resources.GetObject("tsbClearAllConnections.Image"), System.Drawing.Image)
        Me.tsbClearAllConnections.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearAllConnections.Name = "tsbClearAllConnections"
        Me.tsbClearAllConnections.Size = New System.Drawing.Size(23, 22)
        Me.tsbClearAllConnections.Text = "ToolStripButton1"
        Me.tsbClearAllConnections.ToolTipText = "Clear All Connections"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbShowList
        '
        Me.tsbShowList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbShowList.Image = CType(resources.GetObject("tsbShowList.Image"), System.Drawing.Image)
        Me.tsbShowList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbShowList.Name = "tsbShowList"
        Me.tsbShowList.Size = New System.Drawing.Size(23, 22)
        Me.tsbShowList.Text = "ToolStripButton1"
        Me.tsbShowList.ToolTipText = "Show the list of recognizable boards"
        '
        'tsbImportBoard
        '
        Me.tsbImportBoard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbImportBoard.Image = My.Resources.Resources.add_data
        Me.tsbImportBoard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImportBoard.Name = "tsbImportBoard"
        Me.tsbImportBoard.Size = New System.Drawing.Size(23, 22)
        Me.tsbImportBoard.Text = "ToolStripButton1"
        Me.tsbImportBoard.ToolTipText = "Import board definition"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator3.Visible = False
        '
        'tsbBoardManager
        '
        Me.tsbBoardManager.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBoardManager.Image = CType(resources.GetObject("tsbBoardManager.Image"), System.Drawing.Image)
        Me.tsbBoardManager.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBoardManager.Name = "tsbBoardManager"
        Me.tsbBoardManager.Size = New System.Drawing.Size(23, 22)
        Me.tsbBoardManager.Text = "ToolStripButton1"
        Me.tsbBoardManager.ToolTipText = "Board Manager"
        Me.tsbBoardManager.Visible = False
        '
        'OpenFileDlg
        '
        Me.OpenFileDlg.Filter = "Matrix files (*.mxf)|*.mxf"
        Me.OpenFileDlg.Title = "Open matrix"
        '
        'SaveFileDlg
        '
        Me.SaveFileDlg.Filter = "Matrix files (*.mxf)|*.mxf"
        Me.SaveFileDlg.Title = "Save matrix"
        '
        'bgwWaitBooting
        '
        '
        'tmrPaintConnections
        '
        Me.tmrPaintConnections.Interval = 25
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Routing Definition Files (*.rdf)|*.rdf"
        Me.OpenFileDialog1.Title = "Open matrix"
        '
        'tmrRepaintAfterResize
        '
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(935, 619)
        Me.Panel1.TabIndex = 28
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.trPanel)
        Me.Panel2.Controls.Add(Me.Expo1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(935, 594)
        Me.Panel2.TabIndex = 28
        '
        'Expo1
        '
        Me.Expo1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Expo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Expo1.Location = New System.Drawing.Point(-12, 545)
        Me.Expo1.Name = "Expo1"
        Me.Expo1.ReadOnly = False
        Me.Expo1.Size = New System.Drawing.Size(958, 46)
        Me.Expo1.TabIndex = 24
        Me.Expo1.VisiblePorts = MiveTro.EXPO.PortVisible.None
        '
        'MatrixManagerPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "MatrixManagerPanel"
        Me.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Size = New System.Drawing.Size(941, 622)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents trPanel As MyControls.TransparentPanel
    Friend WithEvents Expo1 As EXPO
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDownload As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbUpload As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbShowList As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bgwWaitBooting As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmrPaintConnections As System.Windows.Forms.Timer
    Friend WithEvents tsbBoardManager As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbImportBoard As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tmrRepaintAfterResize As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents tsbClearAllConnections As System.Windows.Forms.ToolStripButton
End Class
