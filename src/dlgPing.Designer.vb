<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPing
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
        Me.lstReplies = New System.Windows.Forms.ListBox()
        Me.components = New System.ComponentModel.Container()
        Me.tmrPing = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'tmrPing
        '
        Me.tmrPing.Interval = 1000
        '
        'lstReplies
        '
        Me.lstReplies.Name = "lstReplies"
        Me.lstReplies.TabIndex = 0
        Me.lstReplies.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstReplies.IntegralHeight = False
        '
        'dlgPing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 200)
        Me.Controls.Add(Me.lstReplies)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Name = "dlgPing"
        Me.Text = "Ping"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstReplies As System.Windows.Forms.ListBox
    Friend WithEvents tmrPing As System.Windows.Forms.Timer
End Class
