<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgVerticalScaleSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkLog = New System.Windows.Forms.CheckBox()
        Me.chkAutoscale = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudMinimum = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudMaximum = New System.Windows.Forms.NumericUpDown()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        CType(Me.nudMinimum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaximum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkLog
        '
        Me.chkLog.AutoSize = True
        Me.chkLog.TabIndex = 0
        Me.chkLog.Text = "Logarithmic scale"
        Me.chkLog.Location = New System.Drawing.Point(12, 12)
        Me.chkLog.Name = "chkLog"
        Me.chkLog.Size = New System.Drawing.Size(110, 17)
        '
        'chkAutoscale
        '
        Me.chkAutoscale.AutoSize = True
        Me.chkAutoscale.TabIndex = 1
        Me.chkAutoscale.Text = "Autoscale"
        Me.chkAutoscale.Location = New System.Drawing.Point(12, 35)
        Me.chkAutoscale.Name = "chkAutoscale"
        Me.chkAutoscale.Size = New System.Drawing.Size(80, 17)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Minimum:"
        Me.Label1.Location = New System.Drawing.Point(12, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        '
        'nudMinimum
        '
        Me.nudMinimum.TabIndex = 3
        Me.nudMinimum.Location = New System.Drawing.Point(100, 60)
        Me.nudMinimum.Name = "nudMinimum"
        Me.nudMinimum.Size = New System.Drawing.Size(120, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Maximum:"
        Me.Label2.Location = New System.Drawing.Point(12, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        '
        'nudMaximum
        '
        Me.nudMaximum.TabIndex = 5
        Me.nudMaximum.Location = New System.Drawing.Point(100, 86)
        Me.nudMaximum.Name = "nudMaximum"
        Me.nudMaximum.Size = New System.Drawing.Size(120, 20)
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.Text = "OK"
        Me.OK_Button.Location = New System.Drawing.Point(64, 114)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.TabIndex = 7
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.Location = New System.Drawing.Point(145, 114)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        '
        'dlgVerticalScaleSetup
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(234, 145)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.nudMaximum)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudMinimum)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkAutoscale)
        Me.Controls.Add(Me.chkLog)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgVerticalScaleSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vertical Scale"
        CType(Me.nudMinimum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaximum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkLog As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoscale As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudMinimum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudMaximum As System.Windows.Forms.NumericUpDown
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
