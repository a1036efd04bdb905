<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SchedulerItem
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.TimeUpDown1 = New MyControls.TimeUpDown()
        Me.cmbVariable = New MyControls.ReadOnlyComboBox()
        Me.cmbValue = New MyControls.ReadOnlyComboBox()
        Me.chkEnabled = New System.Windows.Forms.CheckBox()
        Me.cmbSite = New MyControls.ReadOnlyComboBox()
        Me.cmbMainframe = New MyControls.ReadOnlyComboBox()
        Me.cmbSlot = New MyControls.ReadOnlyComboBox()
        Me.cmbDays = New MyControls.ReadOnlyComboBox()
        Me.nudValue = New System.Windows.Forms.NumericUpDown()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        CType(Me.nudValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNumber
        '
        Me.lblNumber.Location = New System.Drawing.Point(50, 0)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(20, 24)
        Me.lblNumber.TabIndex = 0
        Me.lblNumber.Text = "00"
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TimeUpDown1
        '
        Me.TimeUpDown1.AutoSize = True
        Me.TimeUpDown1.Enabled = False
        Me.TimeUpDown1.Hour = 0
        Me.TimeUpDown1.Location = New System.Drawing.Point(762, 2)
        Me.TimeUpDown1.Minute = 0
        Me.TimeUpDown1.Name = "TimeUpDown1"
        Me.TimeUpDown1.Size = New System.Drawing.Size(55, 23)
        Me.TimeUpDown1.TabIndex = 2
        '
        'cmbVariable
        '
        Me.cmbVariable.Enabled = False
        Me.cmbVariable.FormattingEnabled = True
        Me.cmbVariable.Location = New System.Drawing.Point(522, 2)
        Me.cmbVariable.Name = "cmbVariable"
        Me.cmbVariable.ReadOnly = True
        Me.cmbVariable.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.DefaultMode
        Me.cmbVariable.Size = New System.Drawing.Size(134, 21)
        Me.cmbVariable.TabIndex = 4
        '
        'cmbValue
        '
        Me.cmbValue.Enabled = False
        Me.cmbValue.FormattingEnabled = True
        Me.cmbValue.Location = New System.Drawing.Point(832, 2)
        Me.cmbValue.Name = "cmbValue"
        Me.cmbValue.ReadOnly = True
        Me.cmbValue.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.DefaultMode
        Me.cmbValue.Size = New System.Drawing.Size(104, 21)
        Me.cmbValue.TabIndex = 5
        '
        'chkEnabled
        '
        Me.chkEnabled.AutoSize = True
        Me.chkEnabled.Enabled = False
        Me.chkEnabled.Location = New System.Drawing.Point(961, 6)
        Me.chkEnabled.Name = "chkEnabled"
        Me.chkEnabled.Size = New System.Drawing.Size(15, 14)
        Me.chkEnabled.TabIndex = 6
        Me.chkEnabled.UseVisualStyleBackColor = True
        '
        'cmbSite
        '
        Me.cmbSite.FormattingEnabled = True
        Me.cmbSite.Location = New System.Drawing.Point(82, 2)
        Me.cmbSite.Name = "cmbSite"
        Me.cmbSite.ReadOnly = True
        Me.cmbSite.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.DefaultMode
        Me.cmbSite.Size = New System.Drawing.Size(143, 21)
        Me.cmbSite.TabIndex = 7
        '
        'cmbMainframe
        '
        Me.cmbMainframe.Enabled = False
        Me.cmbMainframe.FormattingEnabled = True
        Me.cmbMainframe.Location = New System.Drawing.Point(231, 2)
        Me.cmbMainframe.Name = "cmbMainframe"
        Me.cmbMainframe.ReadOnly = True
        Me.cmbMainframe.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.DefaultMode
        Me.cmbMainframe.Size = New System.Drawing.Size(143, 21)
        Me.cmbMainframe.TabIndex = 8
        '
        'cmbSlot
        '
        Me.cmbSlot.Enabled = False
        Me.cmbSlot.FormattingEnabled = True
        Me.cmbSlot.Location = New System.Drawing.Point(396, 2)
        Me.cmbSlot.Name = "cmbSlot"
        Me.cmbSlot.ReadOnly = True
        Me.cmbSlot.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.DefaultMode
        Me.cmbSlot.Size = New System.Drawing.Size(120, 21)
        Me.cmbSlot.TabIndex = 9
        '
        'cmbDays
        '
        Me.cmbDays.Enabled = False
        Me.cmbDays.FormattingEnabled = True
        Me.cmbDays.Location = New System.Drawing.Point(677, 2)
        Me.cmbDays.Name = "cmbDays"
        Me.cmbDays.ReadOnly = True
        Me.cmbDays.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.DefaultMode
        Me.cmbDays.Size = New System.Drawing.Size(82, 21)
        Me.cmbDays.TabIndex = 10
        '
        'nudValue
        '
        Me.nudValue.Location = New System.Drawing.Point(832, 2)
        Me.nudValue.Name = "nudValue"
        Me.nudValue.Size = New System.Drawing.Size(87, 20)
        Me.nudValue.TabIndex = 15
        Me.nudValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudValue.Visible = False
        '
        'lblUnit
        '
        Me.lblUnit.Location = New System.Drawing.Point(919, 4)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(26, 16)
        Me.lblUnit.TabIndex = 16
        Me.lblUnit.Text = "lblUnit"
        Me.lblUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUnit.Visible = False
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(3, 2)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(38, 21)
        Me.btnClear.TabIndex = 17
        Me.btnClear.Text = "clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'SchedulerItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.lblUnit)
        Me.Controls.Add(Me.cmbDays)
        Me.Controls.Add(Me.cmbSlot)
        Me.Controls.Add(Me.cmbMainframe)
        Me.Controls.Add(Me.cmbSite)
        Me.Controls.Add(Me.chkEnabled)
        Me.Controls.Add(Me.cmbVariable)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.nudValue)
        Me.Controls.Add(Me.cmbValue)
        Me.Controls.Add(Me.TimeUpDown1)
        Me.Name = "SchedulerItem"
        Me.Size = New System.Drawing.Size(990, 25)
        CType(Me.nudValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents TimeUpDown1 As MyControls.TimeUpDown
    Friend WithEvents cmbVariable As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbValue As MyControls.ReadOnlyComboBox
    Friend WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSite As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbMainframe As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbSlot As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbDays As MyControls.ReadOnlyComboBox
    Friend WithEvents nudValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents btnClear As Button
End Class
