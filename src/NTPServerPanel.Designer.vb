<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NTPServerPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.chkEnable = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtServerHost = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDNSAddress = New MyControls.IpAddressTextBox()
        Me.pnlSettings = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ntbSeconds = New NumericTextBox.NumericTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ntbMinutes = New NumericTextBox.NumericTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ntbHours = New NumericTextBox.NumericTextBox()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlSettings.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkEnable
        '
        Me.chkEnable.AutoSize = True
        Me.chkEnable.Location = New System.Drawing.Point(18, 19)
        Me.chkEnable.Name = "chkEnable"
        Me.chkEnable.Size = New System.Drawing.Size(222, 17)
        Me.chkEnable.TabIndex = 0
        Me.chkEnable.Text = "Syncronize the time to server time source."
        Me.chkEnable.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "NTP server host"
        '
        'txtServerHost
        '
        Me.txtServerHost.Location = New System.Drawing.Point(34, 41)
        Me.txtServerHost.Name = "txtServerHost"
        Me.txtServerHost.Size = New System.Drawing.Size(229, 20)
        Me.txtServerHost.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(272, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "NTP refresh interval"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "DNS server address"
        '
        'txtDNSAddress
        '
        Me.txtDNSAddress.Location = New System.Drawing.Point(34, 86)
        Me.txtDNSAddress.Name = "txtDNSAddress"
        Me.txtDNSAddress.Size = New System.Drawing.Size(100, 20)
        Me.txtDNSAddress.TabIndex = 6
        Me.txtDNSAddress.VerifyOnLostFocus = True
        '
        'pnlSettings
        '
        Me.pnlSettings.Controls.Add(Me.Label6)
        Me.pnlSettings.Controls.Add(Me.ntbSeconds)
        Me.pnlSettings.Controls.Add(Me.Label5)
        Me.pnlSettings.Controls.Add(Me.ntbMinutes)
        Me.pnlSettings.Controls.Add(Me.Label4)
        Me.pnlSettings.Controls.Add(Me.txtDNSAddress)
        Me.pnlSettings.Controls.Add(Me.ntbHours)
        Me.pnlSettings.Controls.Add(Me.Label3)
        Me.pnlSettings.Controls.Add(Me.Label2)
        Me.pnlSettings.Controls.Add(Me.txtServerHost)
        Me.pnlSettings.Controls.Add(Me.Label1)
        Me.pnlSettings.Enabled = False
        Me.pnlSettings.Location = New System.Drawing.Point(18, 42)
        Me.pnlSettings.Name = "pnlSettings"
        Me.pnlSettings.Size = New System.Drawing.Size(437, 136)
        Me.pnlSettings.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(381, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "s"
        '
        'ntbSeconds
        '
        Me.ntbSeconds.AllowDecimalPart = True
        Me.ntbSeconds.AllowNegativeNumber = True
        Me.ntbSeconds.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbSeconds.DecimalPlaces = 1
        Me.ntbSeconds.Hexadecimal = False
        Me.ntbSeconds.Location = New System.Drawing.Point(357, 41)
        Me.ntbSeconds.MaxValue = New Decimal(New Integer() {59, 0, 0, 0})
        Me.ntbSeconds.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ntbSeconds.Name = "ntbSeconds"
        Me.ntbSeconds.Size = New System.Drawing.Size(24, 20)
        Me.ntbSeconds.TabIndex = 10
        Me.ntbSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(339, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "m"
        '
        'ntbMinutes
        '
        Me.ntbMinutes.AllowDecimalPart = True
        Me.ntbMinutes.AllowNegativeNumber = True
        Me.ntbMinutes.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbMinutes.DecimalPlaces = 1
        Me.ntbMinutes.Hexadecimal = False
        Me.ntbMinutes.Location = New System.Drawing.Point(315, 41)
        Me.ntbMinutes.MaxValue = New Decimal(New Integer() {59, 0, 0, 0})
        Me.ntbMinutes.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ntbMinutes.Name = "ntbMinutes"
        Me.ntbMinutes.Size = New System.Drawing.Size(24, 20)
        Me.ntbMinutes.TabIndex = 8
        Me.ntbMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(299, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "h"
        '
        'ntbHours
        '
        Me.ntbHours.AllowDecimalPart = True
        Me.ntbHours.AllowNegativeNumber = True
        Me.ntbHours.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbHours.DecimalPlaces = 1
        Me.ntbHours.Hexadecimal = False
        Me.ntbHours.Location = New System.Drawing.Point(275, 41)
        Me.ntbHours.MaxValue = New Decimal(New Integer() {168, 0, 0, 0})
        Me.ntbHours.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ntbHours.Name = "ntbHours"
        Me.ntbHours.Size = New System.Drawing.Size(24, 20)
        Me.ntbHours.TabIndex = 4
        Me.ntbHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(774, 600)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 8
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.btnApply)
        Me.Panel1.Controls.Add(Me.pnlSettings)
        Me.Panel1.Controls.Add(Me.chkEnable)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(862, 635)
        Me.Panel1.TabIndex = 9
        '
        'NTPServerPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "NTPServerPanel"
        Me.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Size = New System.Drawing.Size(868, 638)
        Me.pnlSettings.ResumeLayout(False)
        Me.pnlSettings.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkEnable As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtServerHost As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDNSAddress As MyControls.IpAddressTextBox
    Friend WithEvents pnlSettings As System.Windows.Forms.Panel
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents ntbHours As NumericTextBox.NumericTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ntbSeconds As NumericTextBox.NumericTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ntbMinutes As NumericTextBox.NumericTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
