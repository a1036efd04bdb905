<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgUpdate2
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
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.pbrPercentage = New System.Windows.Forms.ProgressBar()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.pbrItem = New System.Windows.Forms.ProgressBar()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl1
        '
        Me.lbl1.Location = New System.Drawing.Point(12, 9)
        Me.lbl1.Size = New System.Drawing.Size(400, 18)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.TabIndex = 0
        Me.lbl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'pbrPercentage
        '
        Me.pbrPercentage.Location = New System.Drawing.Point(12, 30)
        Me.pbrPercentage.Size = New System.Drawing.Size(400, 14)
        Me.pbrPercentage.Name = "pbrPercentage"
        Me.pbrPercentage.TabIndex = 1
        Me.pbrPercentage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'lbl2
        '
        Me.lbl2.Location = New System.Drawing.Point(12, 52)
        Me.lbl2.Size = New System.Drawing.Size(400, 18)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.TabIndex = 2
        Me.lbl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'pbrItem
        '
        Me.pbrItem.Location = New System.Drawing.Point(12, 73)
        Me.pbrItem.Size = New System.Drawing.Size(400, 14)
        Me.pbrItem.Name = "pbrItem"
        Me.pbrItem.TabIndex = 3
        Me.pbrItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbrItem.MarqueeAnimationSpeed = 50
        Me.pbrItem.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(337, 104)
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 4
        Me.btnClose.Enabled = False
        Me.btnClose.Text = "Close"
        '
        'dlgUpdate2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(424, 139)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.pbrItem)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.pbrPercentage)
        Me.Controls.Add(Me.lbl1)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "dlgUpdate2"
        Me.Text = "Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents pbrPercentage As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents pbrItem As System.Windows.Forms.ProgressBar
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
