Partial Class GraphicMainframe

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiManage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCurrentAlarmList = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPing = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiShellTerminal = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiReadSN = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrWaitRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.bgwWaitBooting = New System.ComponentModel.BackgroundWorker()
        Me.bgwGetAlarms = New System.ComponentModel.BackgroundWorker()
        Me.bgwReboot = New System.ComponentModel.BackgroundWorker()
        Me.cmsMenu.SuspendLayout()
        Me.cmsGraphics.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsMenu
        '
        Me.cmsMenu.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiManage, Me.tsmiCurrentAlarmList, Me.tsmiPing, Me.tsmiShellTerminal, Me.tsmiReadSN, Me.ToolStripSeparator1, Me.tsmiGraphics, Me.tsmiSettings, Me.tsmiMonitoringFields, Me.tsmiRefreshDebug, Me.ToolStripSeparator10, Me.tsmiRemove})
        Me.cmsMenu.Name = "ContextMenuStrip"
        Me.cmsMenu.Size = New System.Drawing.Size(203, 236)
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
        'tsmiShellTerminal
        '
        Me.tsmiShellTerminal.Name = "tsmiShellTerminal"
        Me.tsmiShellTerminal.Size = New System.Drawing.Size(202, 22)
        Me.tsmiShellTerminal.Text = "Shell Terminal"
        '
        'tsmiReadSN
        '
        Me.tsmiReadSN.Name = "tsmiReadSN"
        Me.tsmiReadSN.Size = New System.Drawing.Size(202, 22)
        Me.tsmiReadSN.Text = "Read SN"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(199, 6)
        '
        'tsmiGraphics
        '
        Me.tsmiGraphics.Name = "tsmiGraphics"
        Me.tsmiGraphics.Size = New System.Drawing.Size(202, 22)
        Me.tsmiGraphics.Text = "Graphics"
        Me.tsmiGraphics.DropDown = Me.cmsGraphics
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
        Me.tsmiConnectToDuplex.Name = "tsmiConnectToDuplex"
        Me.tsmiConnectToDuplex.Size = New System.Drawing.Size(202, 22)
        Me.tsmiConnectToDuplex.Text = "Define a Duplex Connection with"
        '
        'tsmiConnectToSimplex
        '
        Me.tsmiConnectToSimplex.Name = "tsmiConnectToSimplex"
        Me.tsmiConnectToSimplex.Size = New System.Drawing.Size(202, 22)
        Me.tsmiConnectToSimplex.Text = "Define a Simplex Connection to"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(189, 6)
        '
        'tsmiRename
        '
        Me.tsmiRename.Name = "tsmiRename"
        Me.tsmiRename.Size = New System.Drawing.Size(202, 22)
        Me.tsmiRename.Text = "Edit Frame label"
        '
        'tsmiSettings
        '
        Me.tsmiSettings.Name = "tsmiSettings"
        Me.tsmiSettings.Size = New System.Drawing.Size(202, 22)
        Me.tsmiSettings.Text = "Settings"
        '
        'cmsSettings
        '
        Me.cmsSettings.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.cmsSettings.Name = "ContextMenuStrip"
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
        Me.tsmiRemove.Name = "tsmiRemove"
        Me.tsmiRemove.Size = New System.Drawing.Size(202, 22)
        Me.tsmiRemove.Text = "Remove"
        '
        'tmrWaitRefresh
        '
        Me.tmrWaitRefresh.Interval = 1000
        '
        'bgwGetAlarms
        '
        Me.bgwGetAlarms.WorkerSupportsCancellation = True
        Me.cmsMenu.ResumeLayout(False)
        Me.cmsGraphics.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
