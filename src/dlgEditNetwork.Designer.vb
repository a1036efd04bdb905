<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgEditNetwork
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
        Me.txtIpAddress = New MyControls.IpAddressTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNetmask = New MyControls.IpAddressTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtGw = New MyControls.IpAddressTextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "IP address:"
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        '
        'txtIpAddress
        '
        Me.txtIpAddress.TabIndex = 1
        Me.txtIpAddress.Location = New System.Drawing.Point(90, 12)
        Me.txtIpAddress.Name = "txtIpAddress"
        Me.txtIpAddress.Size = New System.Drawing.Size(160, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Netmask:"
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        '
        'txtNetmask
        '
        Me.txtNetmask.TabIndex = 3
        Me.txtNetmask.Location = New System.Drawing.Point(90, 38)
        Me.txtNetmask.Name = "txtNetmask"
        Me.txtNetmask.Size = New System.Drawing.Size(160, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Gateway:"
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        '
        'txtGw
        '
        Me.txtGw.TabIndex = 5
        Me.txtGw.Location = New System.Drawing.Point(90, 64)
        Me.txtGw.Name = "txtGw"
        Me.txtGw.Size = New System.Drawing.Size(160, 20)
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.Text = "OK"
        Me.OK_Button.Location = New System.Drawing.Point(94, 86)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.TabIndex = 7
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.Location = New System.Drawing.Point(175, 86)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        '
        'dlgEditNetwork
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(264, 115)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.txtGw)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNetmask)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtIpAddress)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgEditNetwork"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Network Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIpAddress As MyControls.IpAddressTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNetmask As MyControls.IpAddressTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtGw As MyControls.IpAddressTextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
