<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgNewThirdPartsEquipment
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
        Me.grpLocation = New System.Windows.Forms.GroupBox()
        Me.chkNewSite = New System.Windows.Forms.CheckBox()
        Me.lblLocSite = New System.Windows.Forms.Label()
        Me.cmbLocSite = New System.Windows.Forms.ComboBox()
        Me.grpEquipment = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIpAddress = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ntbSnmpPort = New NumericTextBox.NumericTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbSnmpVersion = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dudImageIndex = New System.Windows.Forms.DomainUpDown()
        Me.pctImage = New System.Windows.Forms.PictureBox()
        Me.chkOfflineAsAlarm = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudAllowedFailedRequestes = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtReadCommunity = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtWriteCommunity = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbAuthorization = New System.Windows.Forms.ComboBox()
        Me.txtAuthPhrase = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbPrivacy = New System.Windows.Forms.ComboBox()
        Me.txtPrivPhrase = New System.Windows.Forms.TextBox()
        Me.grpAlarmFields = New System.Windows.Forms.GroupBox()
        Me.lvwAlarmFields = New System.Windows.Forms.ListView()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtOid = New System.Windows.Forms.TextBox()
        Me.cmbFieldType = New System.Windows.Forms.ComboBox()
        Me.cmbOperator = New System.Windows.Forms.ComboBox()
        Me.txtAlarmValue = New System.Windows.Forms.TextBox()
        Me.btnAddField = New System.Windows.Forms.Button()
        Me.btnRemoveField = New System.Windows.Forms.Button()
        Me.grpManaging = New System.Windows.Forms.GroupBox()
        Me.chkUseDefaultWebBrowser = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtApplicationPath = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtParameters = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        CType(Me.pctImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAllowedFailedRequestes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.colOid = New System.Windows.Forms.ColumnHeader()
        Me.colType = New System.Windows.Forms.ColumnHeader()
        Me.colAlarmWhen = New System.Windows.Forms.ColumnHeader()
        Me.ofdApplication = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'colOid
        '
        Me.colOid.Text = "OID"
        Me.colOid.Width = 250
        '
        'colType
        '
        Me.colType.Text = "Type"
        Me.colType.Width = 100
        '
        'colAlarmWhen
        '
        Me.colAlarmWhen.Text = "Alarm when"
        Me.colAlarmWhen.Width = 180
        '
        'ofdApplication
        '
        Me.ofdApplication.Filter = "Programs (*.exe)|*.exe|All files (*.*)|*.*"
        '
        'grpLocation
        '
        Me.grpLocation.Location = New System.Drawing.Point(12, 6)
        Me.grpLocation.Size = New System.Drawing.Size(576, 48)
        Me.grpLocation.Name = "grpLocation"
        Me.grpLocation.TabIndex = 0
        Me.grpLocation.Text = "Location"
        '
        'chkNewSite
        '
        Me.chkNewSite.Location = New System.Drawing.Point(10, 20)
        Me.chkNewSite.Name = "chkNewSite"
        Me.chkNewSite.TabIndex = 0
        Me.chkNewSite.AutoSize = True
        Me.chkNewSite.Text = "Place on a new site"
        '
        'lblLocSite
        '
        Me.lblLocSite.Location = New System.Drawing.Point(200, 21)
        Me.lblLocSite.Name = "lblLocSite"
        Me.lblLocSite.TabIndex = 1
        Me.lblLocSite.AutoSize = True
        Me.lblLocSite.Text = "Site:"
        '
        'cmbLocSite
        '
        Me.cmbLocSite.Location = New System.Drawing.Point(240, 17)
        Me.cmbLocSite.Size = New System.Drawing.Size(200, 21)
        Me.cmbLocSite.Name = "cmbLocSite"
        Me.cmbLocSite.TabIndex = 2
        Me.cmbLocSite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'grpEquipment
        '
        Me.grpEquipment.Location = New System.Drawing.Point(12, 58)
        Me.grpEquipment.Size = New System.Drawing.Size(576, 178)
        Me.grpEquipment.Name = "grpEquipment"
        Me.grpEquipment.TabIndex = 1
        Me.grpEquipment.Text = "Equipment"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.AutoSize = True
        Me.Label1.Text = "IP address:"
        '
        'txtIpAddress
        '
        Me.txtIpAddress.Location = New System.Drawing.Point(120, 19)
        Me.txtIpAddress.Size = New System.Drawing.Size(120, 20)
        Me.txtIpAddress.Name = "txtIpAddress"
        Me.txtIpAddress.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.AutoSize = True
        Me.Label2.Text = "SNMP port:"
        '
        'ntbSnmpPort
        '
        Me.ntbSnmpPort.Location = New System.Drawing.Point(120, 45)
        Me.ntbSnmpPort.Size = New System.Drawing.Size(60, 20)
        Me.ntbSnmpPort.Name = "ntbSnmpPort"
        Me.ntbSnmpPort.TabIndex = 3
        Me.ntbSnmpPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.ntbSnmpPort.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbSnmpPort.Text = "161"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.AutoSize = True
        Me.Label3.Text = "SNMP version:"
        '
        'cmbSnmpVersion
        '
        Me.cmbSnmpVersion.Location = New System.Drawing.Point(120, 71)
        Me.cmbSnmpVersion.Size = New System.Drawing.Size(60, 21)
        Me.cmbSnmpVersion.Name = "cmbSnmpVersion"
        Me.cmbSnmpVersion.TabIndex = 5
        Me.cmbSnmpVersion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSnmpVersion.Items.AddRange(New Object() {"v1", "v2c", "v3"})
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Image:"
        '
        'dudImageIndex
        '
        Me.dudImageIndex.Location = New System.Drawing.Point(120, 97)
        Me.dudImageIndex.Size = New System.Drawing.Size(120, 20)
        Me.dudImageIndex.Name = "dudImageIndex"
        Me.dudImageIndex.TabIndex = 7
        Me.dudImageIndex.Items.Add("Equipment 1")
        Me.dudImageIndex.Items.Add("Equipment 2")
        Me.dudImageIndex.Items.Add("Equipment 3")
        Me.dudImageIndex.Items.Add("Equipment 4")
        Me.dudImageIndex.Items.Add("Equipment 5")
        Me.dudImageIndex.ReadOnly = True
        '
        'pctImage
        '
        Me.pctImage.Location = New System.Drawing.Point(250, 19)
        Me.pctImage.Size = New System.Drawing.Size(70, 70)
        Me.pctImage.Name = "pctImage"
        Me.pctImage.TabIndex = 8
        Me.pctImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'chkOfflineAsAlarm
        '
        Me.chkOfflineAsAlarm.Location = New System.Drawing.Point(10, 126)
        Me.chkOfflineAsAlarm.Name = "chkOfflineAsAlarm"
        Me.chkOfflineAsAlarm.TabIndex = 9
        Me.chkOfflineAsAlarm.AutoSize = True
        Me.chkOfflineAsAlarm.Text = "Offline state as alarm"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 10
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Failed requests before offline:"
        '
        'nudAllowedFailedRequestes
        '
        Me.nudAllowedFailedRequestes.Location = New System.Drawing.Point(180, 150)
        Me.nudAllowedFailedRequestes.Size = New System.Drawing.Size(60, 20)
        Me.nudAllowedFailedRequestes.Name = "nudAllowedFailedRequestes"
        Me.nudAllowedFailedRequestes.TabIndex = 11
        Me.nudAllowedFailedRequestes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudAllowedFailedRequestes.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudAllowedFailedRequestes.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(330, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 12
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Read community:"
        '
        'txtReadCommunity
        '
        Me.txtReadCommunity.Location = New System.Drawing.Point(440, 19)
        Me.txtReadCommunity.Size = New System.Drawing.Size(126, 20)
        Me.txtReadCommunity.Name = "txtReadCommunity"
        Me.txtReadCommunity.TabIndex = 13
        Me.txtReadCommunity.Text = "public"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(330, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 14
        Me.Label7.AutoSize = True
        Me.Label7.Text = "Write community:"
        '
        'txtWriteCommunity
        '
        Me.txtWriteCommunity.Location = New System.Drawing.Point(440, 45)
        Me.txtWriteCommunity.Size = New System.Drawing.Size(126, 20)
        Me.txtWriteCommunity.Name = "txtWriteCommunity"
        Me.txtWriteCommunity.TabIndex = 15
        Me.txtWriteCommunity.Text = "private"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(330, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 16
        Me.Label8.AutoSize = True
        Me.Label8.Text = "v3 user:"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(440, 71)
        Me.txtUser.Size = New System.Drawing.Size(126, 20)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(330, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 18
        Me.Label9.AutoSize = True
        Me.Label9.Text = "Authentication:"
        '
        'cmbAuthorization
        '
        Me.cmbAuthorization.Location = New System.Drawing.Point(440, 97)
        Me.cmbAuthorization.Size = New System.Drawing.Size(60, 21)
        Me.cmbAuthorization.Name = "cmbAuthorization"
        Me.cmbAuthorization.TabIndex = 19
        Me.cmbAuthorization.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAuthorization.Items.AddRange(New Object() {"None", "MD5", "SHA"})
        '
        'txtAuthPhrase
        '
        Me.txtAuthPhrase.Location = New System.Drawing.Point(506, 97)
        Me.txtAuthPhrase.Size = New System.Drawing.Size(60, 20)
        Me.txtAuthPhrase.Name = "txtAuthPhrase"
        Me.txtAuthPhrase.TabIndex = 20
        Me.txtAuthPhrase.UseSystemPasswordChar = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(330, 126)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 21
        Me.Label10.AutoSize = True
        Me.Label10.Text = "Privacy:"
        '
        'cmbPrivacy
        '
        Me.cmbPrivacy.Location = New System.Drawing.Point(440, 123)
        Me.cmbPrivacy.Size = New System.Drawing.Size(60, 21)
        Me.cmbPrivacy.Name = "cmbPrivacy"
        Me.cmbPrivacy.TabIndex = 22
        Me.cmbPrivacy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrivacy.Items.AddRange(New Object() {"None", "DES", "AES"})
        '
        'txtPrivPhrase
        '
        Me.txtPrivPhrase.Location = New System.Drawing.Point(506, 123)
        Me.txtPrivPhrase.Size = New System.Drawing.Size(60, 20)
        Me.txtPrivPhrase.Name = "txtPrivPhrase"
        Me.txtPrivPhrase.TabIndex = 23
        Me.txtPrivPhrase.UseSystemPasswordChar = True
        '
        'grpAlarmFields
        '
        Me.grpAlarmFields.Location = New System.Drawing.Point(12, 240)
        Me.grpAlarmFields.Size = New System.Drawing.Size(576, 148)
        Me.grpAlarmFields.Name = "grpAlarmFields"
        Me.grpAlarmFields.TabIndex = 2
        Me.grpAlarmFields.Text = "Alarm fields"
        '
        'lvwAlarmFields
        '
        Me.lvwAlarmFields.Location = New System.Drawing.Point(10, 19)
        Me.lvwAlarmFields.Size = New System.Drawing.Size(556, 90)
        Me.lvwAlarmFields.Name = "lvwAlarmFields"
        Me.lvwAlarmFields.TabIndex = 0
        Me.lvwAlarmFields.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colOid, Me.colType, Me.colAlarmWhen})
        Me.lvwAlarmFields.FullRowSelect = True
        Me.lvwAlarmFields.HideSelection = False
        Me.lvwAlarmFields.MultiSelect = False
        Me.lvwAlarmFields.View = System.Windows.Forms.View.Details
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 1
        Me.Label11.AutoSize = True
        Me.Label11.Text = "OID:"
        '
        'txtOid
        '
        Me.txtOid.Location = New System.Drawing.Point(45, 117)
        Me.txtOid.Size = New System.Drawing.Size(180, 20)
        Me.txtOid.Name = "txtOid"
        Me.txtOid.TabIndex = 2
        '
        'cmbFieldType
        '
        Me.cmbFieldType.Location = New System.Drawing.Point(231, 116)
        Me.cmbFieldType.Size = New System.Drawing.Size(90, 21)
        Me.cmbFieldType.Name = "cmbFieldType"
        Me.cmbFieldType.TabIndex = 3
        Me.cmbFieldType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFieldType.Items.AddRange(New Object() {"Octet string", "Integer"})
        '
        'cmbOperator
        '
        Me.cmbOperator.Location = New System.Drawing.Point(327, 116)
        Me.cmbOperator.Size = New System.Drawing.Size(45, 21)
        Me.cmbOperator.Name = "cmbOperator"
        Me.cmbOperator.TabIndex = 4
        Me.cmbOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperator.Items.AddRange(New Object() {"<", "<=", "=", ">", ">="})
        '
        'txtAlarmValue
        '
        Me.txtAlarmValue.Location = New System.Drawing.Point(378, 117)
        Me.txtAlarmValue.Size = New System.Drawing.Size(80, 20)
        Me.txtAlarmValue.Name = "txtAlarmValue"
        Me.txtAlarmValue.TabIndex = 5
        '
        'btnAddField
        '
        Me.btnAddField.Location = New System.Drawing.Point(464, 115)
        Me.btnAddField.Size = New System.Drawing.Size(50, 23)
        Me.btnAddField.Name = "btnAddField"
        Me.btnAddField.TabIndex = 6
        Me.btnAddField.Text = "Add"
        '
        'btnRemoveField
        '
        Me.btnRemoveField.Location = New System.Drawing.Point(516, 115)
        Me.btnRemoveField.Size = New System.Drawing.Size(50, 23)
        Me.btnRemoveField.Name = "btnRemoveField"
        Me.btnRemoveField.TabIndex = 7
        Me.btnRemoveField.Text = "Remove"
        '
        'grpManaging
        '
        Me.grpManaging.Location = New System.Drawing.Point(12, 392)
        Me.grpManaging.Size = New System.Drawing.Size(576, 76)
        Me.grpManaging.Name = "grpManaging"
        Me.grpManaging.TabIndex = 3
        Me.grpManaging.Text = "Managing application"
        '
        'chkUseDefaultWebBrowser
        '
        Me.chkUseDefaultWebBrowser.Location = New System.Drawing.Point(10, 20)
        Me.chkUseDefaultWebBrowser.Name = "chkUseDefaultWebBrowser"
        Me.chkUseDefaultWebBrowser.TabIndex = 0
        Me.chkUseDefaultWebBrowser.AutoSize = True
        Me.chkUseDefaultWebBrowser.Checked = True
        Me.chkUseDefaultWebBrowser.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseDefaultWebBrowser.Text = "Use the default web browser (http://address)"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 1
        Me.Label12.AutoSize = True
        Me.Label12.Text = "Application:"
        '
        'txtApplicationPath
        '
        Me.txtApplicationPath.Location = New System.Drawing.Point(80, 44)
        Me.txtApplicationPath.Size = New System.Drawing.Size(250, 20)
        Me.txtApplicationPath.Name = "txtApplicationPath"
        Me.txtApplicationPath.TabIndex = 2
        Me.txtApplicationPath.Enabled = False
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(336, 43)
        Me.btnBrowse.Size = New System.Drawing.Size(30, 22)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.TabIndex = 3
        Me.btnBrowse.Enabled = False
        Me.btnBrowse.Text = "..."
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(376, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 4
        Me.Label13.AutoSize = True
        Me.Label13.Text = "Parameters:"
        '
        'txtParameters
        '
        Me.txtParameters.Location = New System.Drawing.Point(446, 44)
        Me.txtParameters.Size = New System.Drawing.Size(120, 20)
        Me.txtParameters.Name = "txtParameters"
        Me.txtParameters.TabIndex = 5
        Me.txtParameters.Enabled = False
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(432, 474)
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.TabIndex = 4
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(513, 474)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.TabIndex = 5
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Text = "Cancel"
        '
        'dlgNewThirdPartsEquipment
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(600, 505)
        Me.grpManaging.Controls.Add(Me.txtParameters)
        Me.grpManaging.Controls.Add(Me.Label13)
        Me.grpManaging.Controls.Add(Me.btnBrowse)
        Me.grpManaging.Controls.Add(Me.txtApplicationPath)
        Me.grpManaging.Controls.Add(Me.Label12)
        Me.grpManaging.Controls.Add(Me.chkUseDefaultWebBrowser)
        Me.grpAlarmFields.Controls.Add(Me.btnRemoveField)
        Me.grpAlarmFields.Controls.Add(Me.btnAddField)
        Me.grpAlarmFields.Controls.Add(Me.txtAlarmValue)
        Me.grpAlarmFields.Controls.Add(Me.cmbOperator)
        Me.grpAlarmFields.Controls.Add(Me.cmbFieldType)
        Me.grpAlarmFields.Controls.Add(Me.txtOid)
        Me.grpAlarmFields.Controls.Add(Me.Label11)
        Me.grpAlarmFields.Controls.Add(Me.lvwAlarmFields)
        Me.grpEquipment.Controls.Add(Me.txtPrivPhrase)
        Me.grpEquipment.Controls.Add(Me.cmbPrivacy)
        Me.grpEquipment.Controls.Add(Me.Label10)
        Me.grpEquipment.Controls.Add(Me.txtAuthPhrase)
        Me.grpEquipment.Controls.Add(Me.cmbAuthorization)
        Me.grpEquipment.Controls.Add(Me.Label9)
        Me.grpEquipment.Controls.Add(Me.txtUser)
        Me.grpEquipment.Controls.Add(Me.Label8)
        Me.grpEquipment.Controls.Add(Me.txtWriteCommunity)
        Me.grpEquipment.Controls.Add(Me.Label7)
        Me.grpEquipment.Controls.Add(Me.txtReadCommunity)
        Me.grpEquipment.Controls.Add(Me.Label6)
        Me.grpEquipment.Controls.Add(Me.nudAllowedFailedRequestes)
        Me.grpEquipment.Controls.Add(Me.Label5)
        Me.grpEquipment.Controls.Add(Me.chkOfflineAsAlarm)
        Me.grpEquipment.Controls.Add(Me.pctImage)
        Me.grpEquipment.Controls.Add(Me.dudImageIndex)
        Me.grpEquipment.Controls.Add(Me.Label4)
        Me.grpEquipment.Controls.Add(Me.cmbSnmpVersion)
        Me.grpEquipment.Controls.Add(Me.Label3)
        Me.grpEquipment.Controls.Add(Me.ntbSnmpPort)
        Me.grpEquipment.Controls.Add(Me.Label2)
        Me.grpEquipment.Controls.Add(Me.txtIpAddress)
        Me.grpEquipment.Controls.Add(Me.Label1)
        Me.grpLocation.Controls.Add(Me.cmbLocSite)
        Me.grpLocation.Controls.Add(Me.lblLocSite)
        Me.grpLocation.Controls.Add(Me.chkNewSite)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.grpManaging)
        Me.Controls.Add(Me.grpAlarmFields)
        Me.Controls.Add(Me.grpEquipment)
        Me.Controls.Add(Me.grpLocation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlgNewThirdPartsEquipment"
        Me.Text = "Third Parts Equipment"
        CType(Me.pctImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAllowedFailedRequestes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpLocation As System.Windows.Forms.GroupBox
    Friend WithEvents chkNewSite As System.Windows.Forms.CheckBox
    Friend WithEvents lblLocSite As System.Windows.Forms.Label
    Friend WithEvents cmbLocSite As System.Windows.Forms.ComboBox
    Friend WithEvents grpEquipment As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIpAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ntbSnmpPort As NumericTextBox.NumericTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbSnmpVersion As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dudImageIndex As System.Windows.Forms.DomainUpDown
    Friend WithEvents pctImage As System.Windows.Forms.PictureBox
    Friend WithEvents chkOfflineAsAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudAllowedFailedRequestes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtReadCommunity As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtWriteCommunity As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbAuthorization As System.Windows.Forms.ComboBox
    Friend WithEvents txtAuthPhrase As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbPrivacy As System.Windows.Forms.ComboBox
    Friend WithEvents txtPrivPhrase As System.Windows.Forms.TextBox
    Friend WithEvents grpAlarmFields As System.Windows.Forms.GroupBox
    Friend WithEvents lvwAlarmFields As System.Windows.Forms.ListView
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtOid As System.Windows.Forms.TextBox
    Friend WithEvents cmbFieldType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOperator As System.Windows.Forms.ComboBox
    Friend WithEvents txtAlarmValue As System.Windows.Forms.TextBox
    Friend WithEvents btnAddField As System.Windows.Forms.Button
    Friend WithEvents btnRemoveField As System.Windows.Forms.Button
    Friend WithEvents grpManaging As System.Windows.Forms.GroupBox
    Friend WithEvents chkUseDefaultWebBrowser As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtApplicationPath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtParameters As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents colOid As System.Windows.Forms.ColumnHeader
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAlarmWhen As System.Windows.Forms.ColumnHeader
    Friend WithEvents ofdApplication As System.Windows.Forms.OpenFileDialog
End Class
