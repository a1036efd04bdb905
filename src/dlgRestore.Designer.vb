<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgRestore
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.vbrFile = New MyControls.ValueBar()
        Me.vbrTotal = New MyControls.ValueBar()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Total"
        '
        'lblFile
        '
        Me.lblFile.AutoSize = True
        Me.lblFile.Location = New System.Drawing.Point(16, 55)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(33, 13)
        Me.lblFile.TabIndex = 3
        Me.lblFile.Text = "lblFile"
        '
        'vbrFile
        '
        Me.vbrFile.BackColor = System.Drawing.Color.Transparent
        Me.vbrFile.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.vbrFile.DecimalPlaces = 0
        Me.vbrFile.Location = New System.Drawing.Point(19, 70)
        Me.vbrFile.Name = "vbrFile"
        Me.vbrFile.Orientation = MyControls.ValueBar.ValueBarOrientation.Horizontal
        Me.vbrFile.SegmentCount = MyControls.ValueBar.NeroBarSegments.Digital
        Me.vbrFile.ShowValue = True
        Me.vbrFile.Size = New System.Drawing.Size(307, 15)
        Me.vbrFile.TabIndex = 4
        Me.vbrFile.Unit = "%"
        '
        'vbrTotal
        '
        Me.vbrTotal.BackColor = System.Drawing.Color.Transparent
        Me.vbrTotal.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.vbrTotal.DecimalPlaces = 0
        Me.vbrTotal.Location = New System.Drawing.Point(19, 103)
        Me.vbrTotal.Name = "vbrTotal"
        Me.vbrTotal.Orientation = MyControls.ValueBar.ValueBarOrientation.Horizontal
        Me.vbrTotal.SegmentCount = MyControls.ValueBar.NeroBarSegments.Digital
        Me.vbrTotal.ShowValue = True
        Me.vbrTotal.Size = New System.Drawing.Size(307, 15)
        Me.vbrTotal.TabIndex = 5
        Me.vbrTotal.Unit = "%"
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(19, 21)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(307, 16)
        Me.lblTitle.TabIndex = 6
        Me.lblTitle.Text = "lblTitle"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(251, 130)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'dlgRestore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 177)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.vbrTotal)
        Me.Controls.Add(Me.vbrFile)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(350, 215)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(350, 215)
        Me.Name = "dlgRestore"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Restore"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents vbrFile As MyControls.ValueBar
    Friend WithEvents vbrTotal As MyControls.ValueBar
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
