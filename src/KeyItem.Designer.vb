<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KeyItem
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtMsbKey = New MyControls.IpAddressTextBox()
        Me.txtLsbKey = New MyControls.IpAddressTextBox()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoEllipsis = True
        Me.lblName.TabIndex = 0
        Me.lblName.Location = New System.Drawing.Point(0, 3)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(140, 13)
        '
        'txtMsbKey
        '
        Me.txtMsbKey.TabIndex = 1
        Me.txtMsbKey.Location = New System.Drawing.Point(146, 0)
        Me.txtMsbKey.Name = "txtMsbKey"
        Me.txtMsbKey.Size = New System.Drawing.Size(130, 20)
        '
        'txtLsbKey
        '
        Me.txtLsbKey.TabIndex = 2
        Me.txtLsbKey.Location = New System.Drawing.Point(282, 0)
        Me.txtLsbKey.Name = "txtLsbKey"
        Me.txtLsbKey.Size = New System.Drawing.Size(130, 20)
        '
        'KeyItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 20)
        Me.Controls.Add(Me.txtLsbKey)
        Me.Controls.Add(Me.txtMsbKey)
        Me.Controls.Add(Me.lblName)
        Me.Name = "KeyItem"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtMsbKey As MyControls.IpAddressTextBox
    Friend WithEvents txtLsbKey As MyControls.IpAddressTextBox
End Class
