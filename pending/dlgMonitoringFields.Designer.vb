<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgMonitoringFields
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
        Me.trvAvailable = New System.Windows.Forms.TreeView()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.trvMonitoringFields = New System.Windows.Forms.TreeView()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Variables of the equipment:"
        '
        'trvAvailable
        '
        Me.trvAvailable.Location = New System.Drawing.Point(12, 25)
        Me.trvAvailable.Size = New System.Drawing.Size(260, 290)
        Me.trvAvailable.Name = "trvAvailable"
        Me.trvAvailable.TabIndex = 1
        Me.trvAvailable.HideSelection = False
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(278, 130)
        Me.btnAdd.Size = New System.Drawing.Size(28, 23)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = ">"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(278, 159)
        Me.btnRemove.Size = New System.Drawing.Size(28, 23)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.TabIndex = 3
        Me.btnRemove.Text = "<"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(312, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Shown on the map:"
        '
        'trvMonitoringFields
        '
        Me.trvMonitoringFields.Location = New System.Drawing.Point(312, 25)
        Me.trvMonitoringFields.Size = New System.Drawing.Size(260, 290)
        Me.trvMonitoringFields.Name = "trvMonitoringFields"
        Me.trvMonitoringFields.TabIndex = 5
        Me.trvMonitoringFields.HideSelection = False
        Me.trvMonitoringFields.ShowLines = False
        Me.trvMonitoringFields.ShowRootLines = False
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(416, 326)
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(497, 326)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.TabIndex = 7
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Text = "Cancel"
        '
        'dlgMonitoringFields
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(584, 361)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.trvMonitoringFields)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.trvAvailable)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlgMonitoringFields"
        Me.Text = "Monitoring Fields"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents trvAvailable As System.Windows.Forms.TreeView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents trvMonitoringFields As System.Windows.Forms.TreeView
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
