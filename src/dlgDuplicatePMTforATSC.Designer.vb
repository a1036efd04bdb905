<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDuplicatePMTforATSC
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtShortName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudSourceId = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudMjr = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudMnr = New System.Windows.Forms.NumericUpDown()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        CType(Me.nudSourceId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMjr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMnr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Short name:"
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        '
        'txtShortName
        '
        Me.txtShortName.MaxLength = 7
        Me.txtShortName.TabIndex = 1
        Me.txtShortName.Location = New System.Drawing.Point(130, 12)
        Me.txtShortName.Name = "txtShortName"
        Me.txtShortName.Size = New System.Drawing.Size(120, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Source id:"
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        '
        'nudSourceId
        '
        Me.nudSourceId.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudSourceId.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudSourceId.TabIndex = 3
        Me.nudSourceId.Location = New System.Drawing.Point(130, 38)
        Me.nudSourceId.Name = "nudSourceId"
        Me.nudSourceId.Size = New System.Drawing.Size(120, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Major channel number:"
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 13)
        '
        'nudMjr
        '
        Me.nudMjr.Maximum = New Decimal(New Integer() {1023, 0, 0, 0})
        Me.nudMjr.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudMjr.TabIndex = 5
        Me.nudMjr.Location = New System.Drawing.Point(130, 64)
        Me.nudMjr.Name = "nudMjr"
        Me.nudMjr.Size = New System.Drawing.Size(120, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Minor channel number:"
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 13)
        '
        'nudMnr
        '
        Me.nudMnr.Maximum = New Decimal(New Integer() {1023, 0, 0, 0})
        Me.nudMnr.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudMnr.TabIndex = 7
        Me.nudMnr.Location = New System.Drawing.Point(130, 90)
        Me.nudMnr.Name = "nudMnr"
        Me.nudMnr.Size = New System.Drawing.Size(120, 20)
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.TabIndex = 8
        Me.OK_Button.Text = "OK"
        Me.OK_Button.Location = New System.Drawing.Point(94, 116)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.TabIndex = 9
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.Location = New System.Drawing.Point(175, 116)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        '
        'dlgDuplicatePMTforATSC
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(264, 147)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.nudMnr)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.nudMjr)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nudSourceId)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtShortName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDuplicatePMTforATSC"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Duplicate Service"
        CType(Me.nudSourceId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMjr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMnr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtShortName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudSourceId As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudMjr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudMnr As System.Windows.Forms.NumericUpDown
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
