<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgEmailAlert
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
        Me.chkEnable = New System.Windows.Forms.CheckBox()
        Me.pnlSettings = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtServerHost = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ntbServerPort = New NumericTextBox.NumericTextBox()
        Me.chkUseSSL = New System.Windows.Forms.CheckBox()
        Me.chkServerAuthentication = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSenderAddress = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtRecipient = New System.Windows.Forms.TextBox()
        Me.btnAddRecipient = New System.Windows.Forms.Button()
        Me.lstRecipients = New System.Windows.Forms.ListBox()
        Me.btnRemoveRecipient = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.trvFrames = New System.Windows.Forms.TreeView()
        Me.btnViewLog = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkEnable
        '
        Me.chkEnable.Location = New System.Drawing.Point(12, 12)
        Me.chkEnable.Name = "chkEnable"
        Me.chkEnable.TabIndex = 0
        Me.chkEnable.AutoSize = True
        Me.chkEnable.Text = "Enable e-mail alert on equipment fault"
        '
        'pnlSettings
        '
        Me.pnlSettings.Location = New System.Drawing.Point(0, 35)
        Me.pnlSettings.Size = New System.Drawing.Size(544, 255)
        Me.pnlSettings.Name = "pnlSettings"
        Me.pnlSettings.TabIndex = 1
        Me.pnlSettings.Enabled = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.AutoSize = True
        Me.Label1.Text = "SMTP server:"
        '
        'txtServerHost
        '
        Me.txtServerHost.Location = New System.Drawing.Point(110, 3)
        Me.txtServerHost.Size = New System.Drawing.Size(150, 20)
        Me.txtServerHost.Name = "txtServerHost"
        Me.txtServerHost.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Port:"
        '
        'ntbServerPort
        '
        Me.ntbServerPort.Location = New System.Drawing.Point(110, 29)
        Me.ntbServerPort.Size = New System.Drawing.Size(50, 20)
        Me.ntbServerPort.Name = "ntbServerPort"
        Me.ntbServerPort.TabIndex = 3
        Me.ntbServerPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.ntbServerPort.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbServerPort.Text = "25"
        '
        'chkUseSSL
        '
        Me.chkUseSSL.Location = New System.Drawing.Point(170, 31)
        Me.chkUseSSL.Name = "chkUseSSL"
        Me.chkUseSSL.TabIndex = 4
        Me.chkUseSSL.AutoSize = True
        Me.chkUseSSL.Text = "Use SSL"
        '
        'chkServerAuthentication
        '
        Me.chkServerAuthentication.Location = New System.Drawing.Point(12, 56)
        Me.chkServerAuthentication.Name = "chkServerAuthentication"
        Me.chkServerAuthentication.TabIndex = 5
        Me.chkServerAuthentication.AutoSize = True
        Me.chkServerAuthentication.Text = "Server requires authentication"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 6
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Username:"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(110, 79)
        Me.txtUsername.Size = New System.Drawing.Size(150, 20)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.TabIndex = 7
        Me.txtUsername.Enabled = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 8
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(110, 105)
        Me.txtPassword.Size = New System.Drawing.Size(150, 20)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.TabIndex = 9
        Me.txtPassword.Enabled = False
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 10
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Sender address:"
        '
        'txtSenderAddress
        '
        Me.txtSenderAddress.Location = New System.Drawing.Point(110, 131)
        Me.txtSenderAddress.Size = New System.Drawing.Size(150, 20)
        Me.txtSenderAddress.Name = "txtSenderAddress"
        Me.txtSenderAddress.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 12
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Recipients:"
        '
        'txtRecipient
        '
        Me.txtRecipient.Location = New System.Drawing.Point(12, 176)
        Me.txtRecipient.Size = New System.Drawing.Size(167, 20)
        Me.txtRecipient.Name = "txtRecipient"
        Me.txtRecipient.TabIndex = 13
        '
        'btnAddRecipient
        '
        Me.btnAddRecipient.Location = New System.Drawing.Point(185, 175)
        Me.btnAddRecipient.Size = New System.Drawing.Size(75, 22)
        Me.btnAddRecipient.Name = "btnAddRecipient"
        Me.btnAddRecipient.TabIndex = 14
        Me.btnAddRecipient.Text = "Add"
        '
        'lstRecipients
        '
        Me.lstRecipients.Location = New System.Drawing.Point(12, 202)
        Me.lstRecipients.Size = New System.Drawing.Size(167, 43)
        Me.lstRecipients.Name = "lstRecipients"
        Me.lstRecipients.TabIndex = 15
        Me.lstRecipients.IntegralHeight = False
        '
        'btnRemoveRecipient
        '
        Me.btnRemoveRecipient.Location = New System.Drawing.Point(185, 202)
        Me.btnRemoveRecipient.Size = New System.Drawing.Size(75, 22)
        Me.btnRemoveRecipient.Name = "btnRemoveRecipient"
        Me.btnRemoveRecipient.TabIndex = 16
        Me.btnRemoveRecipient.Text = "Remove"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(280, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 17
        Me.Label7.AutoSize = True
        Me.Label7.Text = "Equipment that sends alerts:"
        '
        'trvFrames
        '
        Me.trvFrames.Location = New System.Drawing.Point(280, 22)
        Me.trvFrames.Size = New System.Drawing.Size(252, 223)
        Me.trvFrames.Name = "trvFrames"
        Me.trvFrames.TabIndex = 18
        Me.trvFrames.CheckBoxes = True
        '
        'btnViewLog
        '
        Me.btnViewLog.Location = New System.Drawing.Point(12, 298)
        Me.btnViewLog.Size = New System.Drawing.Size(75, 23)
        Me.btnViewLog.Name = "btnViewLog"
        Me.btnViewLog.TabIndex = 2
        Me.btnViewLog.Enabled = False
        Me.btnViewLog.Text = "View Log"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(376, 298)
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 3
        Me.btnApply.Text = "Apply"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(457, 298)
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 4
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Text = "Close"
        '
        'dlgEmailAlert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(544, 331)
        Me.pnlSettings.Controls.Add(Me.trvFrames)
        Me.pnlSettings.Controls.Add(Me.Label7)
        Me.pnlSettings.Controls.Add(Me.btnRemoveRecipient)
        Me.pnlSettings.Controls.Add(Me.lstRecipients)
        Me.pnlSettings.Controls.Add(Me.btnAddRecipient)
        Me.pnlSettings.Controls.Add(Me.txtRecipient)
        Me.pnlSettings.Controls.Add(Me.Label6)
        Me.pnlSettings.Controls.Add(Me.txtSenderAddress)
        Me.pnlSettings.Controls.Add(Me.Label5)
        Me.pnlSettings.Controls.Add(Me.txtPassword)
        Me.pnlSettings.Controls.Add(Me.Label4)
        Me.pnlSettings.Controls.Add(Me.txtUsername)
        Me.pnlSettings.Controls.Add(Me.Label3)
        Me.pnlSettings.Controls.Add(Me.chkServerAuthentication)
        Me.pnlSettings.Controls.Add(Me.chkUseSSL)
        Me.pnlSettings.Controls.Add(Me.ntbServerPort)
        Me.pnlSettings.Controls.Add(Me.Label2)
        Me.pnlSettings.Controls.Add(Me.txtServerHost)
        Me.pnlSettings.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnViewLog)
        Me.Controls.Add(Me.pnlSettings)
        Me.Controls.Add(Me.chkEnable)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlgEmailAlert"
        Me.Text = "Email Alert"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkEnable As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSettings As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtServerHost As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ntbServerPort As NumericTextBox.NumericTextBox
    Friend WithEvents chkUseSSL As System.Windows.Forms.CheckBox
    Friend WithEvents chkServerAuthentication As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSenderAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtRecipient As System.Windows.Forms.TextBox
    Friend WithEvents btnAddRecipient As System.Windows.Forms.Button
    Friend WithEvents lstRecipients As System.Windows.Forms.ListBox
    Friend WithEvents btnRemoveRecipient As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents trvFrames As System.Windows.Forms.TreeView
    Friend WithEvents btnViewLog As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
