<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDownloadLog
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
        Me.pct = New System.Windows.Forms.PictureBox()
        Me.lbl = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.pct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pct
        '
        Me.pct.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pct.TabIndex = 0
        Me.pct.TabStop = False
        Me.pct.Location = New System.Drawing.Point(57, 9)
        Me.pct.Name = "pct"
        Me.pct.Size = New System.Drawing.Size(281, 33)
        '
        'lbl
        '
        Me.lbl.TabIndex = 1
        Me.lbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl.Location = New System.Drawing.Point(12, 48)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(370, 19)
        '
        'lbl2
        '
        Me.lbl2.TabIndex = 2
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl2.Location = New System.Drawing.Point(12, 67)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(370, 16)
        '
        'pBar
        '
        Me.pBar.TabIndex = 3
        Me.pBar.Location = New System.Drawing.Point(33, 86)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(329, 14)
        '
        'btnStop
        '
        Me.btnStop.TabIndex = 4
        Me.btnStop.Text = "Stop"
        Me.btnStop.Visible = False
        Me.btnStop.Location = New System.Drawing.Point(116, 104)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(75, 23)
        '
        'btnCancel
        '
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Location = New System.Drawing.Point(203, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        '
        'dlgDownloadLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(394, 131)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.pBar)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.pct)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDownloadLog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Log"
        CType(Me.pct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pct As System.Windows.Forms.PictureBox
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
