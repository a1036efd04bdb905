<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblFtpDataPort = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkFtpPassive = New System.Windows.Forms.CheckBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtFtpDataPort = New NumericTextBox.NumericTextBox()
        Me.txtFtpControlPort = New NumericTextBox.NumericTextBox()
        Me.txtSnmpPort = New NumericTextBox.NumericTextBox()
        Me.txtTelnetPort = New NumericTextBox.NumericTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "SNMP Port"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(331, 135)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "Close"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblFtpDataPort
        '
        Me.lblFtpDataPort.AutoSize = True
        Me.lblFtpDataPort.Enabled = False
        Me.lblFtpDataPort.Location = New System.Drawing.Point(290, 33)
        Me.lblFtpDataPort.Name = "lblFtpDataPort"
        Me.lblFtpDataPort.Size = New System.Drawing.Size(52, 13)
        Me.lblFtpDataPort.TabIndex = 9
        Me.lblFtpDataPort.Text = "Data Port"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(19, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "FTP Port"
        '
        'chkFtpPassive
        '
        Me.chkFtpPassive.AutoSize = True
        Me.chkFtpPassive.Checked = True
        Me.chkFtpPassive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFtpPassive.Location = New System.Drawing.Point(163, 32)
        Me.chkFtpPassive.Name = "chkFtpPassive"
        Me.chkFtpPassive.Size = New System.Drawing.Size(115, 17)
        Me.chkFtpPassive.TabIndex = 1
        Me.chkFtpPassive.Text = "Use Passive Mode"
        Me.chkFtpPassive.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(163, 135)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtFtpDataPort
        '
        Me.txtFtpDataPort.AllowDecimalPart = False
        Me.txtFtpDataPort.AllowNegativeNumber = False
        Me.txtFtpDataPort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFtpDataPort.DecimalPlaces = 0
        Me.txtFtpDataPort.Hexadecimal = False
        Me.txtFtpDataPort.Location = New System.Drawing.Point(345, 30)
        Me.txtFtpDataPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFtpDataPort.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtFtpDataPort.Name = "txtFtpDataPort"
        Me.txtFtpDataPort.Size = New System.Drawing.Size(60, 20)
        Me.txtFtpDataPort.TabIndex = 2
        Me.txtFtpDataPort.Text = "0"
        Me.txtFtpDataPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFtpControlPort
        '
        Me.txtFtpControlPort.AllowDecimalPart = False
        Me.txtFtpControlPort.AllowNegativeNumber = False
        Me.txtFtpControlPort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFtpControlPort.DecimalPlaces = 0
        Me.txtFtpControlPort.Hexadecimal = False
        Me.txtFtpControlPort.Location = New System.Drawing.Point(81, 30)
        Me.txtFtpControlPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFtpControlPort.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtFtpControlPort.Name = "txtFtpControlPort"
        Me.txtFtpControlPort.Size = New System.Drawing.Size(60, 20)
        Me.txtFtpControlPort.TabIndex = 0
        Me.txtFtpControlPort.Text = "21"
        Me.txtFtpControlPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSnmpPort
        '
        Me.txtSnmpPort.AllowDecimalPart = False
        Me.txtSnmpPort.AllowNegativeNumber = False
        Me.txtSnmpPort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSnmpPort.DecimalPlaces = 0
        Me.txtSnmpPort.Hexadecimal = False
        Me.txtSnmpPort.Location = New System.Drawing.Point(81, 94)
        Me.txtSnmpPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtSnmpPort.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSnmpPort.Name = "txtSnmpPort"
        Me.txtSnmpPort.Size = New System.Drawing.Size(60, 20)
        Me.txtSnmpPort.TabIndex = 4
        Me.txtSnmpPort.Text = "161"
        Me.txtSnmpPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTelnetPort
        '
        Me.txtTelnetPort.AllowDecimalPart = False
        Me.txtTelnetPort.AllowNegativeNumber = False
        Me.txtTelnetPort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelnetPort.DecimalPlaces = 0
        Me.txtTelnetPort.Hexadecimal = False
        Me.txtTelnetPort.Location = New System.Drawing.Point(81, 62)
        Me.txtTelnetPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtTelnetPort.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtTelnetPort.Name = "txtTelnetPort"
        Me.txtTelnetPort.Size = New System.Drawing.Size(60, 20)
        Me.txtTelnetPort.TabIndex = 3
        Me.txtTelnetPort.Text = "23"
        Me.txtTelnetPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Telnet Port"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(250, 135)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 5
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'frmConfig
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(422, 171)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.txtTelnetPort)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSnmpPort)
        Me.Controls.Add(Me.txtFtpDataPort)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblFtpDataPort)
        Me.Controls.Add(Me.txtFtpControlPort)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.chkFtpPassive)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblFtpDataPort As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkFtpPassive As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTelnetPort As NumericTextBox.NumericTextBox
    Friend WithEvents txtSnmpPort As NumericTextBox.NumericTextBox
    Friend WithEvents txtFtpDataPort As NumericTextBox.NumericTextBox
    Friend WithEvents txtFtpControlPort As NumericTextBox.NumericTextBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
End Class
