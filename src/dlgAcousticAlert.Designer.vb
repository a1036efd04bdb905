<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAcousticAlert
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgAcousticAlert))
        Me.chkEnable = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdbUsePcBuzzer = New System.Windows.Forms.RadioButton()
        Me.rdbUseSoundCard = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkEnable
        '
        Me.chkEnable.AutoSize = True
        Me.chkEnable.Location = New System.Drawing.Point(27, 20)
        Me.chkEnable.Name = "chkEnable"
        Me.chkEnable.Size = New System.Drawing.Size(195, 17)
        Me.chkEnable.TabIndex = 1
        Me.chkEnable.Text = "Enable acoustic warn on frame fault"
        Me.chkEnable.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rdbUsePcBuzzer)
        Me.Panel1.Controls.Add(Me.rdbUseSoundCard)
        Me.Panel1.Location = New System.Drawing.Point(27, 65)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(278, 46)
        Me.Panel1.TabIndex = 2
        '
        'rdbUsePcBuzzer
        '
        Me.rdbUsePcBuzzer.AutoSize = True
        Me.rdbUsePcBuzzer.Location = New System.Drawing.Point(0, 26)
        Me.rdbUsePcBuzzer.Name = "rdbUsePcBuzzer"
        Me.rdbUsePcBuzzer.Size = New System.Drawing.Size(95, 17)
        Me.rdbUsePcBuzzer.TabIndex = 1
        Me.rdbUsePcBuzzer.TabStop = True
        Me.rdbUsePcBuzzer.Text = "Use PC buzzer"
        Me.rdbUsePcBuzzer.UseVisualStyleBackColor = True
        '
        'rdbUseSoundCard
        '
        Me.rdbUseSoundCard.AutoSize = True
        Me.rdbUseSoundCard.Checked = True
        Me.rdbUseSoundCard.Location = New System.Drawing.Point(0, 3)
        Me.rdbUseSoundCard.Name = "rdbUseSoundCard"
        Me.rdbUseSoundCard.Size = New System.Drawing.Size(100, 17)
        Me.rdbUseSoundCard.TabIndex = 0
        Me.rdbUseSoundCard.TabStop = True
        Me.rdbUseSoundCard.Text = "Use sound card"
        Me.rdbUseSoundCard.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(27, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(278, 1)
        Me.Panel2.TabIndex = 3
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(163, 136)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(68, 23)
        Me.btnApply.TabIndex = 5
        Me.btnApply.Text = "Apply"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(237, 136)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'dlgAcousticAlert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 174)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.chkEnable)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAcousticAlert"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Acoustic Alert"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkEnable As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdbUsePcBuzzer As System.Windows.Forms.RadioButton
    Friend WithEvents rdbUseSoundCard As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
