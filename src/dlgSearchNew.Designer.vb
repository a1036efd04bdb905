<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSearchNew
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
        Me.chkSlot0 = New System.Windows.Forms.CheckBox()
        Me.chkSlot1 = New System.Windows.Forms.CheckBox()
        Me.chkSlot2 = New System.Windows.Forms.CheckBox()
        Me.chkSlot3 = New System.Windows.Forms.CheckBox()
        Me.chkSlot4 = New System.Windows.Forms.CheckBox()
        Me.chkSlot5 = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkSlot0
        '
        Me.chkSlot0.AutoSize = True
        Me.chkSlot0.TabIndex = 0
        Me.chkSlot0.Text = "Slot 0"
        Me.chkSlot0.Location = New System.Drawing.Point(12, 12)
        Me.chkSlot0.Name = "chkSlot0"
        Me.chkSlot0.Size = New System.Drawing.Size(75, 17)
        '
        'chkSlot1
        '
        Me.chkSlot1.AutoSize = True
        Me.chkSlot1.TabIndex = 1
        Me.chkSlot1.Text = "Slot 1"
        Me.chkSlot1.Location = New System.Drawing.Point(92, 12)
        Me.chkSlot1.Name = "chkSlot1"
        Me.chkSlot1.Size = New System.Drawing.Size(75, 17)
        '
        'chkSlot2
        '
        Me.chkSlot2.AutoSize = True
        Me.chkSlot2.TabIndex = 2
        Me.chkSlot2.Text = "Slot 2"
        Me.chkSlot2.Location = New System.Drawing.Point(172, 12)
        Me.chkSlot2.Name = "chkSlot2"
        Me.chkSlot2.Size = New System.Drawing.Size(75, 17)
        '
        'chkSlot3
        '
        Me.chkSlot3.AutoSize = True
        Me.chkSlot3.TabIndex = 3
        Me.chkSlot3.Text = "Slot 3"
        Me.chkSlot3.Location = New System.Drawing.Point(12, 36)
        Me.chkSlot3.Name = "chkSlot3"
        Me.chkSlot3.Size = New System.Drawing.Size(75, 17)
        '
        'chkSlot4
        '
        Me.chkSlot4.AutoSize = True
        Me.chkSlot4.TabIndex = 4
        Me.chkSlot4.Text = "Slot 4"
        Me.chkSlot4.Location = New System.Drawing.Point(92, 36)
        Me.chkSlot4.Name = "chkSlot4"
        Me.chkSlot4.Size = New System.Drawing.Size(75, 17)
        '
        'chkSlot5
        '
        Me.chkSlot5.AutoSize = True
        Me.chkSlot5.TabIndex = 5
        Me.chkSlot5.Text = "Slot 5"
        Me.chkSlot5.Location = New System.Drawing.Point(172, 36)
        Me.chkSlot5.Name = "chkSlot5"
        Me.chkSlot5.Size = New System.Drawing.Size(75, 17)
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.Text = "OK"
        Me.OK_Button.Location = New System.Drawing.Point(94, 64)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.TabIndex = 7
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.Location = New System.Drawing.Point(175, 64)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        '
        'dlgSearchNew
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(264, 95)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.chkSlot5)
        Me.Controls.Add(Me.chkSlot4)
        Me.Controls.Add(Me.chkSlot3)
        Me.Controls.Add(Me.chkSlot2)
        Me.Controls.Add(Me.chkSlot1)
        Me.Controls.Add(Me.chkSlot0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSearchNew"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Search Boards"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkSlot0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSlot1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSlot2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSlot3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSlot4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSlot5 As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
