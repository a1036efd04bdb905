<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAdvancedTools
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
        Me.chkNotCloseManagerOnDown = New System.Windows.Forms.CheckBox()
        Me.chkRefreshDebug = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkNotCloseManagerOnDown
        '
        Me.chkNotCloseManagerOnDown.Location = New System.Drawing.Point(12, 12)
        Me.chkNotCloseManagerOnDown.Name = "chkNotCloseManagerOnDown"
        Me.chkNotCloseManagerOnDown.TabIndex = 0
        Me.chkNotCloseManagerOnDown.AutoSize = True
        Me.chkNotCloseManagerOnDown.Text = "Keep managing a frame when it goes offline"
        '
        'chkRefreshDebug
        '
        Me.chkRefreshDebug.Location = New System.Drawing.Point(12, 35)
        Me.chkRefreshDebug.Name = "chkRefreshDebug"
        Me.chkRefreshDebug.TabIndex = 1
        Me.chkRefreshDebug.AutoSize = True
        Me.chkRefreshDebug.Text = "Show refresh debug menu"
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(116, 64)
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.TabIndex = 2
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(197, 64)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.TabIndex = 3
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Text = "Cancel"
        '
        'dlgAdvancedTools
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(284, 99)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.chkRefreshDebug)
        Me.Controls.Add(Me.chkNotCloseManagerOnDown)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlgAdvancedTools"
        Me.Text = "Advanced Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkNotCloseManagerOnDown As System.Windows.Forms.CheckBox
    Friend WithEvents chkRefreshDebug As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
