<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSetStreamType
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
        Me.rdbVideo = New System.Windows.Forms.RadioButton()
        Me.cmbVideoStandard = New System.Windows.Forms.ComboBox()
        Me.rdbAudio = New System.Windows.Forms.RadioButton()
        Me.cmbAudioStandard = New System.Windows.Forms.ComboBox()
        Me.txtAudioLanguage = New System.Windows.Forms.TextBox()
        Me.rdbData = New System.Windows.Forms.RadioButton()
        Me.txtDataLanguage = New System.Windows.Forms.TextBox()
        Me.rdbPCR = New System.Windows.Forms.RadioButton()
        Me.chkPCR = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'rdbVideo
        '
        Me.rdbVideo.AutoSize = True
        Me.rdbVideo.Checked = True
        Me.rdbVideo.TabIndex = 0
        Me.rdbVideo.TabStop = True
        Me.rdbVideo.Text = "Video"
        Me.rdbVideo.Location = New System.Drawing.Point(12, 12)
        Me.rdbVideo.Name = "rdbVideo"
        Me.rdbVideo.Size = New System.Drawing.Size(60, 17)
        '
        'cmbVideoStandard
        '
        Me.cmbVideoStandard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVideoStandard.Items.AddRange(New Object() {"MPEG-1", "MPEG-2", "H.264 / AVC"})
        Me.cmbVideoStandard.TabIndex = 1
        Me.cmbVideoStandard.Location = New System.Drawing.Point(100, 10)
        Me.cmbVideoStandard.Name = "cmbVideoStandard"
        Me.cmbVideoStandard.Size = New System.Drawing.Size(170, 21)
        '
        'rdbAudio
        '
        Me.rdbAudio.AutoSize = True
        Me.rdbAudio.TabIndex = 2
        Me.rdbAudio.Text = "Audio"
        Me.rdbAudio.Location = New System.Drawing.Point(12, 39)
        Me.rdbAudio.Name = "rdbAudio"
        Me.rdbAudio.Size = New System.Drawing.Size(60, 17)
        '
        'cmbAudioStandard
        '
        Me.cmbAudioStandard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAudioStandard.Items.AddRange(New Object() {"MPEG-1", "MPEG-2"})
        Me.cmbAudioStandard.TabIndex = 3
        Me.cmbAudioStandard.Location = New System.Drawing.Point(100, 37)
        Me.cmbAudioStandard.Name = "cmbAudioStandard"
        Me.cmbAudioStandard.Size = New System.Drawing.Size(100, 21)
        '
        'txtAudioLanguage
        '
        Me.txtAudioLanguage.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtAudioLanguage.MaxLength = 3
        Me.txtAudioLanguage.TabIndex = 4
        Me.txtAudioLanguage.Location = New System.Drawing.Point(220, 37)
        Me.txtAudioLanguage.Name = "txtAudioLanguage"
        Me.txtAudioLanguage.Size = New System.Drawing.Size(50, 20)
        '
        'rdbData
        '
        Me.rdbData.AutoSize = True
        Me.rdbData.TabIndex = 5
        Me.rdbData.Text = "Data"
        Me.rdbData.Location = New System.Drawing.Point(12, 66)
        Me.rdbData.Name = "rdbData"
        Me.rdbData.Size = New System.Drawing.Size(60, 17)
        '
        'txtDataLanguage
        '
        Me.txtDataLanguage.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtDataLanguage.MaxLength = 3
        Me.txtDataLanguage.TabIndex = 6
        Me.txtDataLanguage.Location = New System.Drawing.Point(220, 64)
        Me.txtDataLanguage.Name = "txtDataLanguage"
        Me.txtDataLanguage.Size = New System.Drawing.Size(50, 20)
        '
        'rdbPCR
        '
        Me.rdbPCR.AutoSize = True
        Me.rdbPCR.TabIndex = 7
        Me.rdbPCR.Text = "PCR only"
        Me.rdbPCR.Location = New System.Drawing.Point(12, 93)
        Me.rdbPCR.Name = "rdbPCR"
        Me.rdbPCR.Size = New System.Drawing.Size(80, 17)
        '
        'chkPCR
        '
        Me.chkPCR.AutoSize = True
        Me.chkPCR.TabIndex = 8
        Me.chkPCR.Text = "Carries the PCR"
        Me.chkPCR.Location = New System.Drawing.Point(12, 116)
        Me.chkPCR.Name = "chkPCR"
        Me.chkPCR.Size = New System.Drawing.Size(120, 17)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Lang.:"
        Me.Label1.Location = New System.Drawing.Point(160, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Lang.:"
        Me.Label2.Location = New System.Drawing.Point(160, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.TabIndex = 11
        Me.OK_Button.Text = "OK"
        Me.OK_Button.Location = New System.Drawing.Point(114, 140)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.TabIndex = 12
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.Location = New System.Drawing.Point(195, 140)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        '
        'dlgSetStreamType
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(284, 171)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkPCR)
        Me.Controls.Add(Me.rdbPCR)
        Me.Controls.Add(Me.txtDataLanguage)
        Me.Controls.Add(Me.rdbData)
        Me.Controls.Add(Me.txtAudioLanguage)
        Me.Controls.Add(Me.cmbAudioStandard)
        Me.Controls.Add(Me.rdbAudio)
        Me.Controls.Add(Me.cmbVideoStandard)
        Me.Controls.Add(Me.rdbVideo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSetStreamType"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stream Type"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rdbVideo As System.Windows.Forms.RadioButton
    Friend WithEvents cmbVideoStandard As System.Windows.Forms.ComboBox
    Friend WithEvents rdbAudio As System.Windows.Forms.RadioButton
    Friend WithEvents cmbAudioStandard As System.Windows.Forms.ComboBox
    Friend WithEvents txtAudioLanguage As System.Windows.Forms.TextBox
    Friend WithEvents rdbData As System.Windows.Forms.RadioButton
    Friend WithEvents txtDataLanguage As System.Windows.Forms.TextBox
    Friend WithEvents rdbPCR As System.Windows.Forms.RadioButton
    Friend WithEvents chkPCR As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
