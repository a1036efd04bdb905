<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfigurationItem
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
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.cmbSlot = New MyControls.ReadOnlyComboBox()
        Me.cmbVariable = New MyControls.ReadOnlyComboBox()
        Me.MyPanel21 = New MyControls.MyPanel()
        Me.btnAddCondition = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MyPanel21.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(2, 3)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(56, 21)
        Me.btnRemove.TabIndex = 17
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'cmbSlot
        '
        Me.cmbSlot.FormattingEnabled = True
        Me.cmbSlot.Location = New System.Drawing.Point(712, 4)
        Me.cmbSlot.Name = "cmbSlot"
        Me.cmbSlot.ReadOnly = True
        Me.cmbSlot.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BeginsWith
        Me.cmbSlot.Size = New System.Drawing.Size(130, 21)
        Me.cmbSlot.TabIndex = 19
        '
        'cmbVariable
        '
        Me.cmbVariable.Enabled = False
        Me.cmbVariable.FormattingEnabled = True
        Me.cmbVariable.Location = New System.Drawing.Point(712, 28)
        Me.cmbVariable.Name = "cmbVariable"
        Me.cmbVariable.ReadOnly = True
        Me.cmbVariable.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.BeginsWith
        Me.cmbVariable.Size = New System.Drawing.Size(130, 21)
        Me.cmbVariable.TabIndex = 18
        '
        'MyPanel21
        '
        Me.MyPanel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.MyPanel21.BackColor2 = System.Drawing.Color.DarkOrange
        Me.MyPanel21.BlendFactor = 1.0!
        Me.MyPanel21.BlendPosition = 0.5!
        Me.MyPanel21.Controls.Add(Me.btnAddCondition)
        Me.MyPanel21.Controls.Add(Me.Label1)
        Me.MyPanel21.Controls.Add(Me.cmbVariable)
        Me.MyPanel21.Controls.Add(Me.cmbSlot)
        Me.MyPanel21.Controls.Add(Me.Label6)
        Me.MyPanel21.Controls.Add(Me.Label5)
        Me.MyPanel21.Controls.Add(Me.btnRemove)
        Me.MyPanel21.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel21.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel21.Name = "MyPanel21"
        Me.MyPanel21.PreventMouseWheelScroll = False
        Me.MyPanel21.Size = New System.Drawing.Size(980, 54)
        Me.MyPanel21.TabIndex = 25
        Me.MyPanel21.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel21.TextMarginHorizontal = 0
        Me.MyPanel21.TextMarginVertical = 0
        '
        'btnAddCondition
        '
        Me.btnAddCondition.Location = New System.Drawing.Point(2, 30)
        Me.btnAddCondition.Name = "btnAddCondition"
        Me.btnAddCondition.Size = New System.Drawing.Size(82, 21)
        Me.btnAddCondition.TabIndex = 27
        Me.btnAddCondition.Text = "Add Condition"
        Me.btnAddCondition.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(859, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Comment"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(620, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Target Parameter"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(620, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Target Board"
        '
        'ConfigurationItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.MyPanel21)
        Me.Name = "ConfigurationItem"
        Me.Size = New System.Drawing.Size(980, 54)
        Me.MyPanel21.ResumeLayout(False)
        Me.MyPanel21.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents cmbSlot As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbVariable As MyControls.ReadOnlyComboBox
    Friend WithEvents MyPanel21 As MyControls.MyPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAddCondition As System.Windows.Forms.Button

End Class
