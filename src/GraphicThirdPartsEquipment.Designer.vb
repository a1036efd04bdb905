Partial Class GraphicThirdPartsEquipment
    Inherits GraphicEquipment

    Friend WithEvents cmsMenu As System.Windows.Forms.ContextMenuStrip
    Private components As System.ComponentModel.IContainer
    Friend WithEvents tsmiManage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurrentAlarmList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiGraphics As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsGraphics As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiConnectToSimplex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsSettings As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiMonitoringFields As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRefreshDebug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiConnectToDuplex As System.Windows.Forms.ToolStripMenuItem

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GraphicThirdPartsEquipment))
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiManage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCurrentAlarmList = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPing = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiGraphics = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsGraphics = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiConnectToDuplex = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiConnectToSimplex = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRename = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsSettings = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiMonitoringFields = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRefreshDebug = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsMenu.SuspendLayout()
        Me.cmsGraphics.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsMenu
        '
        Me.cmsMenu.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiManage, Me.tsmiCurrentAlarmList, Me.tsmiPing, Me.ToolStripSeparator1, Me.tsmiGraphics, Me.tsmiSettings, Me.tsmiMonitoringFields, Me.tsmiRefreshDebug, Me.ToolStripSeparator10, Me.tsmiRemove})
        Me.cmsMenu.Name = "ContextMenuStrip"
        Me.cmsMenu.Size = New System.Drawing.Size(203, 192)
        '
        'tsmiManage
        '
        Me.tsmiManage.Name = "tsmiManage"
        Me.tsmiManage.Size = New System.Drawing.Size(202, 22)
        Me.tsmiManage.Text = "Manage"
        '
        'tsmiCurrentAlarmList
        '
        Me.tsmiCurrentAlarmList.Image = My.Resources.Resources.red_flashing
        Me.tsmiCurrentAlarmList.Name = "tsmiCurrentAlarmList"
        Me.tsmiCurrentAlarmList.Size = New System.Drawing.Size(202, 22)
        Me.tsmiCurrentAlarmList.Text = "Current Alarm List"
        '
        'tsmiPing
        '
        Me.tsmiPing.Name = "tsmiPing"
        Me.tsmiPing.Size = New System.Drawing.Size(202, 22)
        Me.tsmiPing.Text = "Ping"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(199, 6)
        '
        'tsmiGraphics
        '
        Me.tsmiGraphics.DropDown = Me.cmsGraphics
        Me.tsmiGraphics.Name = "tsmiGraphics"
        Me.tsmiGraphics.Size = New System.Drawing.Size(202, 22)
        Me.tsmiGraphics.Text = "Graphics"
        Me.tsmiGraphics.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmsGraphics
        '
        Me.cmsGraphics.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.cmsGraphics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiConnectToDuplex, Me.tsmiConnectToSimplex, Me.ToolStripSeparator4, Me.tsmiRename})
        Me.cmsGraphics.Name = "ContextMenuStrip"
        Me.cmsGraphics.ShowImageMargin = False
        Me.cmsGraphics.Size = New System.Drawing.Size(193, 76)
        '
        'tsmiConnectToDuplex
        '
        Me.tsmiConnectToDuplex.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiConnectToDuplex.Name = "tsmiConnectToDuplex"
        Me.tsmiConnectToDuplex.Size = New System.Drawing.Size(192, 22)
        Me.tsmiConnectToDuplex.Text = "Define a Duplex Connection with"
        Me.tsmiConnectToDuplex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiConnectToSimplex
        '
        Me.tsmiConnectToSimplex.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiConnectToSimplex.Name = "tsmiConnectToSimplex"
        Me.tsmiConnectToSimplex.Size = New System.Drawing.Size(192, 22)
        Me.tsmiConnectToSimplex.Text = "Define a Simplex Connection to"
        Me.tsmiConnectToSimplex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(189, 6)
        Me.ToolStripSeparator4.Visible = False
        '
        'tsmiRename
        '
        Me.tsmiRename.Name = "tsmiRename"
        Me.tsmiRename.Size = New System.Drawing.Size(192, 22)
        Me.tsmiRename.Text = "Edit Frame label"
        '
        'tsmiSettings
        '
        Me.tsmiSettings.DropDown = Me.cmsSettings
        Me.tsmiSettings.Image = CType(resources.GetObject("tsmiSettings.Image"), System.Drawing.Image)
        Me.tsmiSettings.Name = "tsmiSettings"
        Me.tsmiSettings.Size = New System.Drawing.Size(202, 22)
        Me.tsmiSettings.Text = "Settings"
        '
        'cmsSettings
        '
        Me.cmsSettings.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.cmsSettings.Name = "ContextMenuStrip"
        Me.cmsSettings.OwnerItem = Me.tsmiSettings
        Me.cmsSettings.Size = New System.Drawing.Size(61, 4)
        '
        'tsmiMonitoringFields
        '
        Me.tsmiMonitoringFields.Name = "tsmiMonitoringFields"
        Me.tsmiMonitoringFields.Size = New System.Drawing.Size(202, 22)
        Me.tsmiMonitoringFields.Text = "Monitoring Fields"
        '
        'tsmiRefreshDebug
        '
        Me.tsmiRefreshDebug.Name = "tsmiRefreshDebug"
        Me.tsmiRefreshDebug.Size = New System.Drawing.Size(202, 22)
        Me.tsmiRefreshDebug.Text = "Show Refreshing Debug Data"
        Me.tsmiRefreshDebug.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(199, 6)
        '
        'tsmiRemove
        '
        Me.tsmiRemove.Image = CType(resources.GetObject("tsmiRemove.Image"), System.Drawing.Image)
        Me.tsmiRemove.Name = "tsmiRemove"
        Me.tsmiRemove.Size = New System.Drawing.Size(202, 22)
        Me.tsmiRemove.Text = "Remove"
        Me.tsmiRemove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmsMenu.ResumeLayout(False)
        Me.cmsGraphics.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
