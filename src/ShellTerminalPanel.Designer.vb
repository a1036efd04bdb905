<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ShellTerminalPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TerminalControl1 = New WalburySoftware.TerminalControl()
        Me.SuspendLayout()
        '
        'TerminalControl1
        '
        Me.TerminalControl1.ActiveBackColor = System.Drawing.SystemColors.Window
        Me.TerminalControl1.AuthType = CType(0, Poderosa.ConnectionParam.AuthType)
        Me.TerminalControl1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TerminalControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TerminalControl1.Host = ""
        Me.TerminalControl1.IdentifyFile = ""
        Me.TerminalControl1.Location = New System.Drawing.Point(0, 0)
        Me.TerminalControl1.Method = CType(0, WalburySoftware.ConnectionMethod)
        Me.TerminalControl1.Name = "TerminalControl1"
        Me.TerminalControl1.Password = ""
        Me.TerminalControl1.Port = CType(0US, UShort)
        Me.TerminalControl1.Size = New System.Drawing.Size(995, 613)
        Me.TerminalControl1.TabIndex = 0
        Me.TerminalControl1.Text = "TerminalControl1"
        Me.TerminalControl1.UserName = ""
        '
        'ShellTerminalPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.TerminalControl1)
        Me.Name = "ShellTerminalPanel"
        Me.Size = New System.Drawing.Size(995, 613)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TerminalControl1 As WalburySoftware.TerminalControl
End Class
