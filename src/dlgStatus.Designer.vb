<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgStatus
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.lbl = New System.Windows.Forms.Label()
        Me.btnReboot = New System.Windows.Forms.Button()
        Me.pct = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        CType(Me.pct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pBar
        '
        Me.pBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pBar.Location = New System.Drawing.Point(33, 88)
        Me.pBar.MarqueeAnimationSpeed = 50
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(329, 14)
        Me.pBar.TabIndex = 7
        '
        'lbl
        '
        Me.lbl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl.BackColor = System.Drawing.SystemColors.Control
        Me.lbl.Location = New System.Drawing.Point(36, 48)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(322, 19)
        Me.lbl.TabIndex = 9
        Me.lbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnReboot
        '
        Me.btnReboot.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnReboot.Location = New System.Drawing.Point(160, 92)
        Me.btnReboot.Name = "btnReboot"
        Me.btnReboot.Size = New System.Drawing.Size(75, 23)
        Me.btnReboot.TabIndex = 11
        Me.btnReboot.Text = "Reboot"
        Me.btnReboot.UseVisualStyleBackColor = True
        Me.btnReboot.Visible = False
        '
        'pct
        '
        Me.pct.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pct.Image = My.Resources.Resources.wait
        Me.pct.Location = New System.Drawing.Point(57, 9)
        Me.pct.Name = "pct"
        Me.pct.Size = New System.Drawing.Size(281, 33)
        Me.pct.TabIndex = 10
        Me.pct.TabStop = False
        Me.pct.Visible = False
        Me.pct.WaitOnLoad = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(164, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Booting ..."
        Me.Label1.Visible = False
        '
        'lbl2
        '
        Me.lbl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl2.Location = New System.Drawing.Point(33, 71)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(329, 19)
        Me.lbl2.TabIndex = 12
        '
        'dlgStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(394, 148)
        Me.ControlBox = False
        Me.Controls.Add(Me.pBar)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.btnReboot)
        Me.Controls.Add(Me.pct)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgStatus"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " "
        CType(Me.pct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pBar As ProgressBar
    Friend WithEvents lbl As Label
    Friend WithEvents btnReboot As Button
    Friend WithEvents pct As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl2 As Label
End Class
