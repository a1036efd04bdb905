<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TableOutPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TableOutPanel))
        Me.pnlTop = New MyControls.MyPanel()
        Me.imbClose = New MyControls.ImageButton()
        Me.rdbIndividualAddressing = New System.Windows.Forms.RadioButton()
        Me.rdbT2Settings = New System.Windows.Forms.RadioButton()
        Me.pnlLeft = New MyControls.MyPanel()
        Me.pnlRight = New MyControls.MyPanel()
        Me.pnlBottom = New MyControls.MyPanel()
        Me.bgwDownload = New System.ComponentModel.BackgroundWorker()
        Me.bgwUpload = New System.ComponentModel.BackgroundWorker()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiBaseEnable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLiteEnable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAutomaticMode = New System.Windows.Forms.ToolStripButton()
        Me.tsbScreenShot = New System.Windows.Forms.ToolStripButton()
        Me.T2SettingsPanel1 = New MiveTro.T2SettingsPanel()
        Me.IndividualAddressingPanel1 = New MiveTro.IndividualAddressingPanel()
        Me.pnlTop.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlTop.BackColor2 = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlTop.BlendFactor = 1.0!
        Me.pnlTop.BlendPosition = 0.5!
        Me.pnlTop.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTop.Controls.Add(Me.imbClose)
        Me.pnlTop.Controls.Add(Me.rdbIndividualAddressing)
        Me.pnlTop.Controls.Add(Me.rdbT2Settings)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.ForeColor = System.Drawing.Color.White
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.PreventMouseWheelScroll = False
        Me.pnlTop.Size = New System.Drawing.Size(850, 29)
        Me.pnlTop.TabIndex = 5
        Me.pnlTop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlTop.TextMarginHorizontal = 0
        Me.pnlTop.TextMarginVertical = 0
        '
        'imbClose
        '
        Me.imbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imbClose.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.imbClose.HoverImage = My.Resources.Resources.x_hover
        Me.imbClose.Image = My.Resources.Resources.x
        Me.imbClose.IsBackgroungTransparent = False
        Me.imbClose.Location = New System.Drawing.Point(826, 6)
        Me.imbClose.Name = "imbClose"
        Me.imbClose.PressedImage = My.Resources.Resources.x_pressed
        Me.imbClose.Size = New System.Drawing.Size(16, 16)
        Me.imbClose.TabIndex = 9
        Me.imbClose.Text = "ImageButton1"
        '
        'rdbIndividualAddressing
        '
        Me.rdbIndividualAddressing.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbIndividualAddressing.AutoSize = True
        Me.rdbIndividualAddressing.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdbIndividualAddressing.ForeColor = System.Drawing.Color.White
        Me.rdbIndividualAddressing.Location = New System.Drawing.Point(78, 3)
        Me.rdbIndividualAddressing.Name = "rdbIndividualAddressing"
        Me.rdbIndividualAddressing.Size = New System.Drawing.Size(117, 23)
        Me.rdbIndividualAddressing.TabIndex = 10
        Me.rdbIndividualAddressing.Text = "Individual Addressing"
        Me.rdbIndividualAddressing.UseVisualStyleBackColor = True
        '
        'rdbT2Settings
        '
        Me.rdbT2Settings.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbT2Settings.AutoSize = True
        Me.rdbT2Settings.Checked = True
        Me.rdbT2Settings.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdbT2Settings.ForeColor = System.Drawing.Color.White
        Me.rdbT2Settings.Location = New System.Drawing.Point(4, 3)
        Me.rdbT2Settings.Name = "rdbT2Settings"
        Me.rdbT2Settings.Size = New System.Drawing.Size(71, 23)
        Me.rdbT2Settings.TabIndex = 9
        Me.rdbT2Settings.TabStop = True
        Me.rdbT2Settings.Text = "T2 Settings"
        Me.rdbT2Settings.UseVisualStyleBackColor = True
        '
        'pnlLeft
        '
        Me.pnlLeft.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlLeft.BlendFactor = 1.0!
        Me.pnlLeft.BlendPosition = 0.5!
        Me.pnlLeft.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 29)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.PreventMouseWheelScroll = False
        Me.pnlLeft.Size = New System.Drawing.Size(4, 568)
        Me.pnlLeft.TabIndex = 6
        Me.pnlLeft.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlLeft.TextMarginHorizontal = 0
        Me.pnlLeft.TextMarginVertical = 0
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlRight.BlendFactor = 1.0!
        Me.pnlRight.BlendPosition = 0.5!
        Me.pnlRight.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlRight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRight.Location = New System.Drawing.Point(846, 29)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.PreventMouseWheelScroll = False
        Me.pnlRight.Size = New System.Drawing.Size(4, 568)
        Me.pnlRight.TabIndex = 7
        Me.pnlRight.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlRight.TextMarginHorizontal = 0
        Me.pnlRight.TextMarginVertical = 0
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBottom.BlendFactor = 1.0!
        Me.pnlBottom.BlendPosition = 0.5!
        Me.pnlBottom.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(4, 593)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.PreventMouseWheelScroll = False
        Me.pnlBottom.Size = New System.Drawing.Size(842, 4)
        Me.pnlBottom.TabIndex = 8
        Me.pnlBottom.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlBottom.TextMarginHorizontal = 0
        Me.pnlBottom.TextMarginVertical = 0
        '
        'bgwDownload
        '
        '
        'bgwUpload
        '
        '
        'btnApply
        '
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(765, 564)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 9
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Enabled = False
        Me.btnCancel.Location = New System.Drawing.Point(664, 564)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(95, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Clear Changes"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(9, 557)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(832, 1)
        Me.Panel1.TabIndex = 12
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1, Me.ToolStripSeparator1, Me.tsbAutomaticMode, Me.tsbScreenShot})
        Me.ToolStrip1.Location = New System.Drawing.Point(4, 29)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(842, 25)
        Me.ToolStrip1.TabIndex = 14
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiBaseEnable, Me.tsmiLiteEnable})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(54, 22)
        Me.ToolStripDropDownButton1.Text = "Profile"
        '
        'tsmiBaseEnable
        '
        Me.tsmiBaseEnable.Name = "tsmiBaseEnable"
        Me.tsmiBaseEnable.Size = New System.Drawing.Size(156, 22)
        Me.tsmiBaseEnable.Text = "tsmiBaseEnable"
        '
        'tsmiLiteEnable
        '
        Me.tsmiLiteEnable.Name = "tsmiLiteEnable"
        Me.tsmiLiteEnable.Size = New System.Drawing.Size(156, 22)
        Me.tsmiLiteEnable.Text = "tsmiLiteEnable"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAutomaticMode
        '
        Me.tsbAutomaticMode.Checked = True
        Me.tsbAutomaticMode.CheckOnClick = True
        Me.tsbAutomaticMode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbAutomaticMode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAutomaticMode.Image = My.Resources.Resources.auto_on
        Me.tsbAutomaticMode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAutomaticMode.Margin = New System.Windows.Forms.Padding(3, 1, 0, 2)
        Me.tsbAutomaticMode.Name = "tsbAutomaticMode"
        Me.tsbAutomaticMode.Size = New System.Drawing.Size(23, 22)
        Me.tsbAutomaticMode.Text = "Auto"
        Me.tsbAutomaticMode.ToolTipText = "Automatic Mode"
        '
        'tsbScreenShot
        '
        Me.tsbScreenShot.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbScreenShot.Image = My.Resources.Resources.camera_icon_3
        Me.tsbScreenShot.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbScreenShot.Name = "tsbScreenShot"
        Me.tsbScreenShot.Size = New System.Drawing.Size(23, 22)
        Me.tsbScreenShot.Text = "Capture T2 Settings Views"
        '
        'T2SettingsPanel1
        '
        Me.T2SettingsPanel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.T2SettingsPanel1.BaseEnabled = True
        Me.T2SettingsPanel1.LiteEnabled = True
        Me.T2SettingsPanel1.Location = New System.Drawing.Point(5, 54)
        Me.T2SettingsPanel1.Name = "T2SettingsPanel1"
        Me.T2SettingsPanel1.Size = New System.Drawing.Size(840, 496)
        Me.T2SettingsPanel1.TabIndex = 11
        '
        'IndividualAddressingPanel1
        '
        Me.IndividualAddressingPanel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.IndividualAddressingPanel1.Location = New System.Drawing.Point(4, 31)
        Me.IndividualAddressingPanel1.Name = "IndividualAddressingPanel1"
        Me.IndividualAddressingPanel1.Padding = New System.Windows.Forms.Padding(6)
        Me.IndividualAddressingPanel1.ReadOnly = False
        Me.IndividualAddressingPanel1.Size = New System.Drawing.Size(842, 521)
        Me.IndividualAddressingPanel1.TabIndex = 13
        Me.IndividualAddressingPanel1.Visible = False
        '
        'TableOutPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.T2SettingsPanel1)
        Me.Controls.Add(Me.IndividualAddressingPanel1)
        Me.Name = "TableOutPanel"
        Me.Size = New System.Drawing.Size(850, 597)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlTop As MyControls.MyPanel
    Friend WithEvents pnlLeft As MyControls.MyPanel
    Friend WithEvents pnlRight As MyControls.MyPanel
    Friend WithEvents pnlBottom As MyControls.MyPanel
    Friend WithEvents rdbIndividualAddressing As System.Windows.Forms.RadioButton
    Friend WithEvents rdbT2Settings As System.Windows.Forms.RadioButton
    Friend WithEvents bgwDownload As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwUpload As System.ComponentModel.BackgroundWorker
    Friend WithEvents imbClose As MyControls.ImageButton
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents T2SettingsPanel1 As T2SettingsPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents IndividualAddressingPanel1 As IndividualAddressingPanel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAutomaticMode As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbScreenShot As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiBaseEnable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLiteEnable As System.Windows.Forms.ToolStripMenuItem
End Class
