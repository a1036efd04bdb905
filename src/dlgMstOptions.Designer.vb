<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgMstOptions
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
        Me.chkOfflineStateAsAlarm = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudAllowedFailedRequestes = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudRefreshInterval = New System.Windows.Forms.NumericUpDown()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        CType(Me.nudAllowedFailedRequestes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRefreshInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkOfflineStateAsAlarm
        '
        Me.chkOfflineStateAsAlarm.Location = New System.Drawing.Point(12, 12)
        Me.chkOfflineStateAsAlarm.Name = "chkOfflineStateAsAlarm"
        Me.chkOfflineStateAsAlarm.TabIndex = 0
        Me.chkOfflineStateAsAlarm.AutoSize = True
        Me.chkOfflineStateAsAlarm.Text = "Default: offline state as alarm"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Failed requests before offline:"
        '
        'nudAllowedFailedRequestes
        '
        Me.nudAllowedFailedRequestes.Location = New System.Drawing.Point(240, 38)
        Me.nudAllowedFailedRequestes.Size = New System.Drawing.Size(70, 20)
        Me.nudAllowedFailedRequestes.Name = "nudAllowedFailedRequestes"
        Me.nudAllowedFailedRequestes.TabIndex = 2
        Me.nudAllowedFailedRequestes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudAllowedFailedRequestes.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudAllowedFailedRequestes.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Manager refresh interval (ms):"
        '
        'nudRefreshInterval
        '
        Me.nudRefreshInterval.Location = New System.Drawing.Point(240, 64)
        Me.nudRefreshInterval.Size = New System.Drawing.Size(70, 20)
        Me.nudRefreshInterval.Name = "nudRefreshInterval"
        Me.nudRefreshInterval.TabIndex = 4
        Me.nudRefreshInterval.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudRefreshInterval.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.nudRefreshInterval.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudRefreshInterval.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(154, 95)
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(235, 95)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.TabIndex = 6
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Text = "Cancel"
        '
        'dlgMstOptions
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(324, 130)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.nudRefreshInterval)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudAllowedFailedRequestes)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkOfflineStateAsAlarm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlgMstOptions"
        Me.Text = "Options"
        CType(Me.nudAllowedFailedRequestes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRefreshInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkOfflineStateAsAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudAllowedFailedRequestes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudRefreshInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
