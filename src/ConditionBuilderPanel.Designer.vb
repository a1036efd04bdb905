<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConditionBuilderPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConditionBuilderPanel))
        Me.Panel = New MyControls.MyPanel()
        Me.Panel1 = New MyControls.MyPanel()
        Me.lblDelay = New System.Windows.Forms.Label()
        Me.nudDelay = New System.Windows.Forms.NumericUpDown()
        Me.chkEnable = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbNewItem = New System.Windows.Forms.ToolStripButton()
        Me.tsbClearAll = New System.Windows.Forms.ToolStripButton()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel.SuspendLayout()
        CType(Me.nudDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel
        '
        Me.Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel.BackColor2 = System.Drawing.SystemColors.ControlLight
        Me.Panel.BlendFactor = 1.0!
        Me.Panel.BlendPosition = 0.5!
        Me.Panel.Controls.Add(Me.Panel1)
        Me.Panel.Controls.Add(Me.lblDelay)
        Me.Panel.Controls.Add(Me.nudDelay)
        Me.Panel.Controls.Add(Me.chkEnable)
        Me.Panel.Controls.Add(Me.ToolStrip1)
        Me.Panel.Location = New System.Drawing.Point(3, 3)
        Me.Panel.Margin = New System.Windows.Forms.Padding(9)
        Me.Panel.Name = "Panel"
        Me.Panel.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel.PreventMouseWheelScroll = False
        Me.Panel.Size = New System.Drawing.Size(994, 596)
        Me.Panel.TabIndex = 18
        Me.Panel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Panel.TextMarginHorizontal = 0
        Me.Panel.TextMarginVertical = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor2 = System.Drawing.SystemColors.ControlLight
        Me.Panel1.BlendFactor = 1.0!
        Me.Panel1.BlendPosition = 0.5!
        Me.Panel1.Location = New System.Drawing.Point(1, 81)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.PreventMouseWheelScroll = False
        Me.Panel1.Size = New System.Drawing.Size(992, 514)
        Me.Panel1.TabIndex = 20
        Me.Panel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Panel1.TextMarginHorizontal = 0
        Me.Panel1.TextMarginVertical = 0
        '
        'lblDelay
        '
        Me.lblDelay.AutoSize = True
        Me.lblDelay.Location = New System.Drawing.Point(152, 34)
        Me.lblDelay.Name = "lblDelay"
        Me.lblDelay.Size = New System.Drawing.Size(87, 13)
        Me.lblDelay.TabIndex = 24
        Me.lblDelay.Text = "Delay on boot [s]"
        '
        'nudDelay
        '
        Me.nudDelay.Location = New System.Drawing.Point(155, 50)
        Me.nudDelay.Maximum = New Decimal(New Integer() {604800, 0, 0, 0})
        Me.nudDelay.Name = "nudDelay"
        Me.nudDelay.Size = New System.Drawing.Size(84, 20)
        Me.nudDelay.TabIndex = 23
        Me.nudDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkEnable
        '
        Me.chkEnable.AutoSize = True
        Me.chkEnable.Checked = True
        Me.chkEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnable.Location = New System.Drawing.Point(27, 33)
        Me.chkEnable.Name = "chkEnable"
        Me.chkEnable.Size = New System.Drawing.Size(98, 17)
        Me.chkEnable.TabIndex = 21
        Me.chkEnable.Text = "Enable Service"
        Me.chkEnable.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Silver
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNewItem, Me.tsbClearAll, Me.tsbSave, Me.tsbOpen})
        Me.ToolStrip1.Location = New System.Drawing.Point(1, 1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(992, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNewItem
        '
        Me.tsbNewItem.Image = CType(resources.GetObject("tsbNewItem.Image"), System.Drawing.Image)
        Me.tsbNewItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewItem.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.tsbNewItem.Name = "tsbNewItem"
        Me.tsbNewItem.Size = New System.Drawing.Size(76, 22)
        Me.tsbNewItem.Text = "Add Item"
        '
        'tsbClearAll
        '
        Me.tsbClearAll.Image = CType(resources.GetObject("tsbClearAll.Image"), System.Drawing.Image)
        Me.tsbClearAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearAll.Name = "tsbClearAll"
        Me.tsbClearAll.Size = New System.Drawing.Size(71, 22)
        Me.tsbClearAll.Text = "Clear All"
        '
        'tsbSave
        '
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(128, 22)
        Me.tsbSave.Text = "Save Configuration"
        '
        'tsbOpen
        '
        Me.tsbOpen.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(133, 22)
        Me.tsbOpen.Text = "Open Configuration"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(916, 607)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 20
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Conditions Builder Files (*.cbf)|*.cbf"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Conditions Builder Files (*.cbf)|*.cbf"
        '
        'ConditionBuilderPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.Panel)
        Me.Name = "ConditionBuilderPanel"
        Me.Size = New System.Drawing.Size(1000, 630)
        Me.Panel.ResumeLayout(False)
        Me.Panel.PerformLayout()
        CType(Me.nudDelay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel As MyControls.MyPanel
    Friend WithEvents Panel1 As MyControls.MyPanel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClearAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents chkEnable As System.Windows.Forms.CheckBox
    Friend WithEvents lblDelay As System.Windows.Forms.Label
    Friend WithEvents nudDelay As System.Windows.Forms.NumericUpDown
End Class
