<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConditionItem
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudTo = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSrcUnit = New System.Windows.Forms.Label()
        Me.nudFrom = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.nudValue = New System.Windows.Forms.NumericUpDown()
        Me.cmbValue = New MyControls.ReadOnlyComboBox()
        Me.cmbSrcValue = New MyControls.ReadOnlyComboBox()
        Me.btnIfT = New System.Windows.Forms.Button()
        Me.btnIfD = New System.Windows.Forms.Button()
        Me.btnIfC = New System.Windows.Forms.Button()
        Me.txtSrcValue = New System.Windows.Forms.TextBox()
        Me.pnlTarget = New System.Windows.Forms.Panel()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.btnMenu = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAddCondition = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.cmbSrcSlot = New MyControls.ReadOnlyComboBox()
        Me.cmbSrcVariable = New MyControls.ReadOnlyComboBox()
        Me.pnlSource = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkForce = New System.Windows.Forms.CheckBox()
        Me.pnlCombo = New System.Windows.Forms.Panel()
        Me.pnlNumeric = New System.Windows.Forms.Panel()
        Me.pnlText = New System.Windows.Forms.Panel()
        CType(Me.nudTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTarget.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.pnlSource.SuspendLayout()
        Me.pnlCombo.SuspendLayout()
        Me.pnlNumeric.SuspendLayout()
        Me.pnlText.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(119, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Tag = CType(1, Byte)
        Me.Label3.Text = "and <"
        '
        'nudTo
        '
        Me.nudTo.Location = New System.Drawing.Point(153, 2)
        Me.nudTo.Name = "nudTo"
        Me.nudTo.Size = New System.Drawing.Size(60, 20)
        Me.nudTo.TabIndex = 28
        Me.nudTo.Tag = CType(1, Byte)
        Me.nudTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(44, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 15)
        Me.Label2.TabIndex = 27
        Me.Label2.Tag = CType(1, Byte)
        Me.Label2.Text = "≥"
        '
        'lblSrcUnit
        '
        Me.lblSrcUnit.Location = New System.Drawing.Point(214, 2)
        Me.lblSrcUnit.Name = "lblSrcUnit"
        Me.lblSrcUnit.Size = New System.Drawing.Size(32, 19)
        Me.lblSrcUnit.TabIndex = 26
        Me.lblSrcUnit.Tag = CType(1, Byte)
        Me.lblSrcUnit.Text = "Label1"
        Me.lblSrcUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudFrom
        '
        Me.nudFrom.Location = New System.Drawing.Point(57, 2)
        Me.nudFrom.Name = "nudFrom"
        Me.nudFrom.Size = New System.Drawing.Size(60, 20)
        Me.nudFrom.TabIndex = 25
        Me.nudFrom.Tag = CType(1, Byte)
        Me.nudFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(8, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 19)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Set Target to"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnit
        '
        Me.lblUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUnit.Location = New System.Drawing.Point(258, 2)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(32, 19)
        Me.lblUnit.TabIndex = 32
        Me.lblUnit.Text = "lblUnit"
        Me.lblUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUnit.Visible = False
        '
        'nudValue
        '
        Me.nudValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudValue.Location = New System.Drawing.Point(156, 2)
        Me.nudValue.Name = "nudValue"
        Me.nudValue.Size = New System.Drawing.Size(100, 20)
        Me.nudValue.TabIndex = 31
        Me.nudValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudValue.Visible = False
        '
        'cmbValue
        '
        Me.cmbValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbValue.FormattingEnabled = True
        Me.cmbValue.Location = New System.Drawing.Point(156, 2)
        Me.cmbValue.Name = "cmbValue"
        Me.cmbValue.ReadOnly = True
        Me.cmbValue.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.FirstMatchingItemStartingWithString
        Me.cmbValue.Size = New System.Drawing.Size(130, 21)
        Me.cmbValue.TabIndex = 30
        '
        'cmbSrcValue
        '
        Me.cmbSrcValue.FormattingEnabled = True
        Me.cmbSrcValue.Location = New System.Drawing.Point(45, 2)
        Me.cmbSrcValue.Name = "cmbSrcValue"
        Me.cmbSrcValue.ReadOnly = True
        Me.cmbSrcValue.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.FirstLettersMatchItem
        Me.cmbSrcValue.Size = New System.Drawing.Size(168, 21)
        Me.cmbSrcValue.TabIndex = 34
        Me.cmbSrcValue.Tag = CType(0, Byte)
        '
        'btnIfT
        '
        Me.btnIfT.Location = New System.Drawing.Point(1, 1)
        Me.btnIfT.Name = "btnIfT"
        Me.btnIfT.Size = New System.Drawing.Size(41, 21)
        Me.btnIfT.TabIndex = 41
        Me.btnIfT.Tag = "2"
        Me.btnIfT.Text = "If"
        Me.btnIfT.UseVisualStyleBackColor = True
        '
        'btnIfD
        '
        Me.btnIfD.Location = New System.Drawing.Point(1, 1)
        Me.btnIfD.Name = "btnIfD"
        Me.btnIfD.Size = New System.Drawing.Size(41, 21)
        Me.btnIfD.TabIndex = 38
        Me.btnIfD.Tag = "0"
        Me.btnIfD.Text = "If"
        Me.btnIfD.UseVisualStyleBackColor = True
        '
        'btnIfC
        '
        Me.btnIfC.Location = New System.Drawing.Point(1, 1)
        Me.btnIfC.Name = "btnIfC"
        Me.btnIfC.Size = New System.Drawing.Size(41, 21)
        Me.btnIfC.TabIndex = 37
        Me.btnIfC.Tag = CType(1, Byte)
        Me.btnIfC.Text = "If"
        Me.btnIfC.UseVisualStyleBackColor = True
        '
        'txtSrcValue
        '
        Me.txtSrcValue.Location = New System.Drawing.Point(45, 2)
        Me.txtSrcValue.Name = "txtSrcValue"
        Me.txtSrcValue.Size = New System.Drawing.Size(168, 20)
        Me.txtSrcValue.TabIndex = 40
        Me.txtSrcValue.Tag = "2"
        '
        'pnlTarget
        '
        Me.pnlTarget.Controls.Add(Me.Label4)
        Me.pnlTarget.Controls.Add(Me.lblUnit)
        Me.pnlTarget.Controls.Add(Me.nudValue)
        Me.pnlTarget.Controls.Add(Me.cmbValue)
        Me.pnlTarget.Controls.Add(Me.txtValue)
        Me.pnlTarget.Location = New System.Drawing.Point(557, 0)
        Me.pnlTarget.Name = "pnlTarget"
        Me.pnlTarget.Size = New System.Drawing.Size(297, 24)
        Me.pnlTarget.TabIndex = 37
        Me.pnlTarget.Visible = False
        '
        'txtValue
        '
        Me.txtValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValue.Location = New System.Drawing.Point(156, 2)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(100, 20)
        Me.txtValue.TabIndex = 34
        '
        'btnMenu
        '
        Me.btnMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu.Location = New System.Drawing.Point(3, 2)
        Me.btnMenu.Name = "btnMenu"
        Me.btnMenu.Size = New System.Drawing.Size(19, 20)
        Me.btnMenu.TabIndex = 41
        Me.btnMenu.Text = "V"
        Me.btnMenu.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddCondition, Me.tsmiRemove})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowCheckMargin = True
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.ShowItemToolTips = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(160, 48)
        '
        'tsmiAddCondition
        '
        Me.tsmiAddCondition.Name = "tsmiAddCondition"
        Me.tsmiAddCondition.Size = New System.Drawing.Size(159, 22)
        Me.tsmiAddCondition.Text = "Insert Condition"
        '
        'tsmiRemove
        '
        Me.tsmiRemove.Enabled = False
        Me.tsmiRemove.Name = "tsmiRemove"
        Me.tsmiRemove.Size = New System.Drawing.Size(159, 22)
        Me.tsmiRemove.Text = "Remove"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(861, 2)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(104, 20)
        Me.txtDescription.TabIndex = 42
        '
        'cmbSrcSlot
        '
        Me.cmbSrcSlot.FormattingEnabled = True
        Me.cmbSrcSlot.Location = New System.Drawing.Point(31, 2)
        Me.cmbSrcSlot.Name = "cmbSrcSlot"
        Me.cmbSrcSlot.ReadOnly = True
        Me.cmbSrcSlot.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.FirstLettersMatchItem
        Me.cmbSrcSlot.Size = New System.Drawing.Size(132, 21)
        Me.cmbSrcSlot.TabIndex = 46
        '
        'cmbSrcVariable
        '
        Me.cmbSrcVariable.Enabled = False
        Me.cmbSrcVariable.FormattingEnabled = True
        Me.cmbSrcVariable.Location = New System.Drawing.Point(226, 2)
        Me.cmbSrcVariable.Name = "cmbSrcVariable"
        Me.cmbSrcVariable.ReadOnly = True
        Me.cmbSrcVariable.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.FirstLettersMatchItem
        Me.cmbSrcVariable.Size = New System.Drawing.Size(122, 21)
        Me.cmbSrcVariable.TabIndex = 43
        '
        'pnlSource
        '
        Me.pnlSource.Controls.Add(Me.Label5)
        Me.pnlSource.Controls.Add(Me.Label1)
        Me.pnlSource.Controls.Add(Me.cmbSrcVariable)
        Me.pnlSource.Controls.Add(Me.cmbSrcSlot)
        Me.pnlSource.Location = New System.Drawing.Point(23, 0)
        Me.pnlSource.Name = "pnlSource"
        Me.pnlSource.Size = New System.Drawing.Size(355, 24)
        Me.pnlSource.TabIndex = 47
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(169, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 48
        Me.Label5.Tag = CType(1, Byte)
        Me.Label5.Text = "Parameter"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 47
        Me.Label1.Tag = CType(1, Byte)
        Me.Label1.Text = "Slot"
        '
        'chkForce
        '
        Me.chkForce.AutoSize = True
        Me.chkForce.Checked = True
        Me.chkForce.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkForce.Location = New System.Drawing.Point(5, 5)
        Me.chkForce.Name = "chkForce"
        Me.chkForce.Size = New System.Drawing.Size(15, 14)
        Me.chkForce.TabIndex = 48
        Me.chkForce.UseVisualStyleBackColor = True
        Me.chkForce.Visible = False
        '
        'pnlCombo
        '
        Me.pnlCombo.Controls.Add(Me.cmbSrcValue)
        Me.pnlCombo.Controls.Add(Me.btnIfD)
        Me.pnlCombo.Location = New System.Drawing.Point(377, 0)
        Me.pnlCombo.Name = "pnlCombo"
        Me.pnlCombo.Size = New System.Drawing.Size(246, 24)
        Me.pnlCombo.TabIndex = 49
        Me.pnlCombo.Visible = False
        '
        'pnlNumeric
        '
        Me.pnlNumeric.Controls.Add(Me.btnIfC)
        Me.pnlNumeric.Controls.Add(Me.Label2)
        Me.pnlNumeric.Controls.Add(Me.Label3)
        Me.pnlNumeric.Controls.Add(Me.lblSrcUnit)
        Me.pnlNumeric.Controls.Add(Me.nudFrom)
        Me.pnlNumeric.Controls.Add(Me.nudTo)
        Me.pnlNumeric.Location = New System.Drawing.Point(377, 0)
        Me.pnlNumeric.Name = "pnlNumeric"
        Me.pnlNumeric.Size = New System.Drawing.Size(246, 24)
        Me.pnlNumeric.TabIndex = 50
        Me.pnlNumeric.Visible = False
        '
        'pnlText
        '
        Me.pnlText.Controls.Add(Me.btnIfT)
        Me.pnlText.Controls.Add(Me.txtSrcValue)
        Me.pnlText.Location = New System.Drawing.Point(377, 0)
        Me.pnlText.Name = "pnlText"
        Me.pnlText.Size = New System.Drawing.Size(246, 24)
        Me.pnlText.TabIndex = 51
        Me.pnlText.Visible = False
        '
        'ConditionItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.btnMenu)
        Me.Controls.Add(Me.chkForce)
        Me.Controls.Add(Me.pnlSource)
        Me.Controls.Add(Me.pnlNumeric)
        Me.Controls.Add(Me.pnlTarget)
        Me.Controls.Add(Me.pnlCombo)
        Me.Controls.Add(Me.pnlText)
        Me.Name = "ConditionItem"
        Me.Size = New System.Drawing.Size(966, 24)
        CType(Me.nudTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTarget.ResumeLayout(False)
        Me.pnlTarget.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.pnlSource.ResumeLayout(False)
        Me.pnlSource.PerformLayout()
        Me.pnlCombo.ResumeLayout(False)
        Me.pnlNumeric.ResumeLayout(False)
        Me.pnlNumeric.PerformLayout()
        Me.pnlText.ResumeLayout(False)
        Me.pnlText.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As Label
    Friend WithEvents nudTo As NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents lblSrcUnit As Label
    Friend WithEvents nudFrom As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents lblUnit As Label
    Friend WithEvents nudValue As NumericUpDown
    Friend WithEvents cmbValue As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbSrcValue As MyControls.ReadOnlyComboBox
    Friend WithEvents pnlTarget As Panel
    Friend WithEvents btnMenu As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents tsmiRemove As ToolStripMenuItem
    Friend WithEvents tsmiAddCondition As ToolStripMenuItem
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents cmbSrcSlot As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbSrcVariable As MyControls.ReadOnlyComboBox
    Friend WithEvents btnIfC As Button
    Friend WithEvents pnlSource As Panel
    Friend WithEvents btnIfD As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents chkForce As CheckBox
    Friend WithEvents txtSrcValue As TextBox
    Friend WithEvents btnIfT As Button
    Friend WithEvents txtValue As TextBox
    Friend WithEvents pnlCombo As Panel
    Friend WithEvents pnlNumeric As Panel
    Friend WithEvents pnlText As Panel
End Class
