Partial Class Site
    Inherits System.Windows.Forms.Control

    Friend WithEvents cmsMenu As System.Windows.Forms.ContextMenuStrip
    Private components As System.ComponentModel.IContainer
    Friend WithEvents tsmitemAddMainframe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmitemEditSiteName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmitemDelete As System.Windows.Forms.ToolStripMenuItem

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmitemAddMainframe = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmitemEditSiteName = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmitemDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsMenu
        '
        Me.cmsMenu.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmitemAddMainframe, Me.ToolStripSeparator1, Me.tsmitemEditSiteName, Me.tsmitemDelete})
        Me.cmsMenu.Name = "ContextMenuStrip"
        Me.cmsMenu.ShowImageMargin = False
        Me.cmsMenu.ShowItemToolTips = False
        Me.cmsMenu.Size = New System.Drawing.Size(114, 76)
        '
        'tsmitemAddMainframe
        '
        Me.tsmitemAddMainframe.Name = "tsmitemAddMainframe"
        Me.tsmitemAddMainframe.Size = New System.Drawing.Size(113, 22)
        Me.tsmitemAddMainframe.Text = "Add Mainframe"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(110, 6)
        '
        'tsmitemEditSiteName
        '
        Me.tsmitemEditSiteName.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmitemEditSiteName.Name = "tsmitemEditSiteName"
        Me.tsmitemEditSiteName.Size = New System.Drawing.Size(113, 22)
        Me.tsmitemEditSiteName.Text = "Edit Site Name"
        Me.tsmitemEditSiteName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmitemDelete
        '
        Me.tsmitemDelete.Name = "tsmitemDelete"
        Me.tsmitemDelete.Size = New System.Drawing.Size(113, 22)
        Me.tsmitemDelete.Text = "Remove"
        '
        'Site
        '
        Me.cmsMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
