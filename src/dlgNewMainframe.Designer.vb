<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgNewMainframe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgNewMainframe))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.lblLocSite = New System.Windows.Forms.Label()
        Me.cmbLocSite = New MyControls.ReadOnlyComboBox()
        Me.chkNewSite = New System.Windows.Forms.CheckBox()
        Me.txtTelnetPort = New NumericTextBox.NumericTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSnmpPort = New NumericTextBox.NumericTextBox()
        Me.txtFtpDataPort = New NumericTextBox.NumericTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblFtpDataPort = New System.Windows.Forms.Label()
        Me.txtFtpControlPort = New NumericTextBox.NumericTextBox()
        Me.chkFtpPassive = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlPorts = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.pnlNewGenParams = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnTestSsh = New System.Windows.Forms.Button()
        Me.ntbSshPort = New NumericTextBox.NumericTextBox()
        Me.pnlSshTest = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnEmpTest = New System.Windows.Forms.Button()
        Me.ntbEmpPort = New NumericTextBox.NumericTextBox()
        Me.pnlEmpTest = New System.Windows.Forms.Panel()
        Me.pnlOldGenParams = New System.Windows.Forms.Panel()
        Me.btnTelnetTest = New System.Windows.Forms.Button()
        Me.btnFtpTest = New System.Windows.Forms.Button()
        Me.btnSnmpTest = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnlSnmpTest = New System.Windows.Forms.Panel()
        Me.pnlFtpTest = New System.Windows.Forms.Panel()
        Me.pnlTelnetTest = New System.Windows.Forms.Panel()
        Me.rdbOldGen = New System.Windows.Forms.RadioButton()
        Me.rdbNewGen = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudAllowedFailedRequestes = New System.Windows.Forms.NumericUpDown()
        Me.chkOfflineAsAlarm = New System.Windows.Forms.CheckBox()
        Me.btnAdvanced = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlPorts.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnlNewGenParams.SuspendLayout()
        Me.pnlOldGenParams.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.nudAllowedFailedRequestes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(296, 346)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 3
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 4
        Me.Cancel_Button.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "IP Address"
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(67, 20)
        Me.txtIP.MaxLength = 15
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(89, 20)
        Me.txtIP.TabIndex = 0
        '
        'lblLocSite
        '
        Me.lblLocSite.AutoSize = True
        Me.lblLocSite.Enabled = False
        Me.lblLocSite.Location = New System.Drawing.Point(5, 23)
        Me.lblLocSite.Name = "lblLocSite"
        Me.lblLocSite.Size = New System.Drawing.Size(48, 13)
        Me.lblLocSite.TabIndex = 6
        Me.lblLocSite.Text = "Location"
        '
        'cmbLocSite
        '
        Me.cmbLocSite.FormattingEnabled = True
        Me.cmbLocSite.Location = New System.Drawing.Point(67, 20)
        Me.cmbLocSite.Name = "cmbLocSite"
        Me.cmbLocSite.ReadOnly = True
        Me.cmbLocSite.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.None
        Me.cmbLocSite.Size = New System.Drawing.Size(166, 21)
        Me.cmbLocSite.TabIndex = 7
        '
        'chkNewSite
        '
        Me.chkNewSite.AutoSize = True
        Me.chkNewSite.Location = New System.Drawing.Point(308, 22)
        Me.chkNewSite.Name = "chkNewSite"
        Me.chkNewSite.Size = New System.Drawing.Size(69, 17)
        Me.chkNewSite.TabIndex = 2
        Me.chkNewSite.Text = "New Site"
        Me.chkNewSite.UseVisualStyleBackColor = True
        '
        'txtTelnetPort
        '
        Me.txtTelnetPort.AllowDecimalPart = False
        Me.txtTelnetPort.AllowNegativeNumber = False
        Me.txtTelnetPort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelnetPort.DecimalPlaces = 0
        Me.txtTelnetPort.Hexadecimal = False
        Me.txtTelnetPort.Location = New System.Drawing.Point(66, 33)
        Me.txtTelnetPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtTelnetPort.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtTelnetPort.Name = "txtTelnetPort"
        Me.txtTelnetPort.Size = New System.Drawing.Size(60, 20)
        Me.txtTelnetPort.TabIndex = 13
        Me.txtTelnetPort.Text = "23"
        Me.txtTelnetPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Telnet Port"
        '
        'txtSnmpPort
        '
        Me.txtSnmpPort.AllowDecimalPart = False
        Me.txtSnmpPort.AllowNegativeNumber = False
        Me.txtSnmpPort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSnmpPort.DecimalPlaces = 0
        Me.txtSnmpPort.Hexadecimal = False
        Me.txtSnmpPort.Location = New System.Drawing.Point(66, 59)
        Me.txtSnmpPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtSnmpPort.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSnmpPort.Name = "txtSnmpPort"
        Me.txtSnmpPort.Size = New System.Drawing.Size(60, 20)
        Me.txtSnmpPort.TabIndex = 14
        Me.txtSnmpPort.Text = "161"
        Me.txtSnmpPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFtpDataPort
        '
        Me.txtFtpDataPort.AllowDecimalPart = False
        Me.txtFtpDataPort.AllowNegativeNumber = False
        Me.txtFtpDataPort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFtpDataPort.DecimalPlaces = 0
        Me.txtFtpDataPort.Hexadecimal = False
        Me.txtFtpDataPort.Location = New System.Drawing.Point(65, 35)
        Me.txtFtpDataPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFtpDataPort.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtFtpDataPort.Name = "txtFtpDataPort"
        Me.txtFtpDataPort.Size = New System.Drawing.Size(60, 20)
        Me.txtFtpDataPort.TabIndex = 12
        Me.txtFtpDataPort.Text = "0"
        Me.txtFtpDataPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "SNMP Port"
        '
        'lblFtpDataPort
        '
        Me.lblFtpDataPort.AutoSize = True
        Me.lblFtpDataPort.Enabled = False
        Me.lblFtpDataPort.Location = New System.Drawing.Point(8, 38)
        Me.lblFtpDataPort.Name = "lblFtpDataPort"
        Me.lblFtpDataPort.Size = New System.Drawing.Size(52, 13)
        Me.lblFtpDataPort.TabIndex = 18
        Me.lblFtpDataPort.Text = "Data Port"
        '
        'txtFtpControlPort
        '
        Me.txtFtpControlPort.AllowDecimalPart = False
        Me.txtFtpControlPort.AllowNegativeNumber = False
        Me.txtFtpControlPort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFtpControlPort.DecimalPlaces = 0
        Me.txtFtpControlPort.Hexadecimal = False
        Me.txtFtpControlPort.Location = New System.Drawing.Point(66, 7)
        Me.txtFtpControlPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFtpControlPort.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtFtpControlPort.Name = "txtFtpControlPort"
        Me.txtFtpControlPort.Size = New System.Drawing.Size(60, 20)
        Me.txtFtpControlPort.TabIndex = 10
        Me.txtFtpControlPort.Text = "21"
        Me.txtFtpControlPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkFtpPassive
        '
        Me.chkFtpPassive.AutoSize = True
        Me.chkFtpPassive.Checked = True
        Me.chkFtpPassive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFtpPassive.Location = New System.Drawing.Point(11, 11)
        Me.chkFtpPassive.Name = "chkFtpPassive"
        Me.chkFtpPassive.Size = New System.Drawing.Size(93, 17)
        Me.chkFtpPassive.TabIndex = 11
        Me.chkFtpPassive.Text = "Passive Mode"
        Me.chkFtpPassive.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "FTP Port"
        '
        'pnlPorts
        '
        Me.pnlPorts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPorts.Controls.Add(Me.TabControl1)
        Me.pnlPorts.Location = New System.Drawing.Point(0, 51)
        Me.pnlPorts.Name = "pnlPorts"
        Me.pnlPorts.Size = New System.Drawing.Size(431, 237)
        Me.pnlPorts.TabIndex = 19
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(432, 235)
        Me.TabControl1.TabIndex = 23
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnlNewGenParams)
        Me.TabPage1.Controls.Add(Me.pnlOldGenParams)
        Me.TabPage1.Controls.Add(Me.rdbOldGen)
        Me.TabPage1.Controls.Add(Me.rdbNewGen)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(424, 209)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Ports"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'pnlNewGenParams
        '
        Me.pnlNewGenParams.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlNewGenParams.Controls.Add(Me.Label9)
        Me.pnlNewGenParams.Controls.Add(Me.Label8)
        Me.pnlNewGenParams.Controls.Add(Me.btnTestSsh)
        Me.pnlNewGenParams.Controls.Add(Me.ntbSshPort)
        Me.pnlNewGenParams.Controls.Add(Me.pnlSshTest)
        Me.pnlNewGenParams.Controls.Add(Me.Label7)
        Me.pnlNewGenParams.Controls.Add(Me.btnEmpTest)
        Me.pnlNewGenParams.Controls.Add(Me.ntbEmpPort)
        Me.pnlNewGenParams.Controls.Add(Me.pnlEmpTest)
        Me.pnlNewGenParams.Location = New System.Drawing.Point(17, 29)
        Me.pnlNewGenParams.Name = "pnlNewGenParams"
        Me.pnlNewGenParams.Size = New System.Drawing.Size(406, 61)
        Me.pnlNewGenParams.TabIndex = 32
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(225, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(174, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Optional: used only by shell terminal"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "SSH Port"
        '
        'btnTestSsh
        '
        Me.btnTestSsh.Location = New System.Drawing.Point(157, 31)
        Me.btnTestSsh.Name = "btnTestSsh"
        Me.btnTestSsh.Size = New System.Drawing.Size(59, 23)
        Me.btnTestSsh.TabIndex = 33
        Me.btnTestSsh.Text = "Test"
        Me.btnTestSsh.UseVisualStyleBackColor = True
        '
        'ntbSshPort
        '
        Me.ntbSshPort.AllowDecimalPart = False
        Me.ntbSshPort.AllowNegativeNumber = False
        Me.ntbSshPort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbSshPort.DecimalPlaces = 0
        Me.ntbSshPort.Hexadecimal = False
        Me.ntbSshPort.Location = New System.Drawing.Point(66, 33)
        Me.ntbSshPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.ntbSshPort.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbSshPort.Name = "ntbSshPort"
        Me.ntbSshPort.Size = New System.Drawing.Size(60, 20)
        Me.ntbSshPort.TabIndex = 31
        Me.ntbSshPort.Text = "22"
        Me.ntbSshPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlSshTest
        '
        Me.pnlSshTest.Location = New System.Drawing.Point(133, 35)
        Me.pnlSshTest.Name = "pnlSshTest"
        Me.pnlSshTest.Size = New System.Drawing.Size(16, 16)
        Me.pnlSshTest.TabIndex = 34
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "EMP Port"
        '
        'btnEmpTest
        '
        Me.btnEmpTest.Location = New System.Drawing.Point(157, 5)
        Me.btnEmpTest.Name = "btnEmpTest"
        Me.btnEmpTest.Size = New System.Drawing.Size(59, 23)
        Me.btnEmpTest.TabIndex = 29
        Me.btnEmpTest.Text = "Test"
        Me.btnEmpTest.UseVisualStyleBackColor = True
        '
        'ntbEmpPort
        '
        Me.ntbEmpPort.AllowDecimalPart = False
        Me.ntbEmpPort.AllowNegativeNumber = False
        Me.ntbEmpPort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbEmpPort.DecimalPlaces = 0
        Me.ntbEmpPort.Hexadecimal = False
        Me.ntbEmpPort.Location = New System.Drawing.Point(66, 7)
        Me.ntbEmpPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.ntbEmpPort.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbEmpPort.Name = "ntbEmpPort"
        Me.ntbEmpPort.Size = New System.Drawing.Size(60, 20)
        Me.ntbEmpPort.TabIndex = 27
        Me.ntbEmpPort.Text = "8888"
        Me.ntbEmpPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlEmpTest
        '
        Me.pnlEmpTest.Location = New System.Drawing.Point(133, 9)
        Me.pnlEmpTest.Name = "pnlEmpTest"
        Me.pnlEmpTest.Size = New System.Drawing.Size(16, 16)
        Me.pnlEmpTest.TabIndex = 30
        '
        'pnlOldGenParams
        '
        Me.pnlOldGenParams.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlOldGenParams.Controls.Add(Me.Label6)
        Me.pnlOldGenParams.Controls.Add(Me.btnTelnetTest)
        Me.pnlOldGenParams.Controls.Add(Me.btnFtpTest)
        Me.pnlOldGenParams.Controls.Add(Me.btnSnmpTest)
        Me.pnlOldGenParams.Controls.Add(Me.Label4)
        Me.pnlOldGenParams.Controls.Add(Me.txtFtpControlPort)
        Me.pnlOldGenParams.Controls.Add(Me.Label3)
        Me.pnlOldGenParams.Controls.Add(Me.Panel2)
        Me.pnlOldGenParams.Controls.Add(Me.pnlSnmpTest)
        Me.pnlOldGenParams.Controls.Add(Me.txtTelnetPort)
        Me.pnlOldGenParams.Controls.Add(Me.txtSnmpPort)
        Me.pnlOldGenParams.Controls.Add(Me.pnlFtpTest)
        Me.pnlOldGenParams.Controls.Add(Me.pnlTelnetTest)
        Me.pnlOldGenParams.Controls.Add(Me.Label2)
        Me.pnlOldGenParams.Enabled = False
        Me.pnlOldGenParams.Location = New System.Drawing.Point(17, 123)
        Me.pnlOldGenParams.Name = "pnlOldGenParams"
        Me.pnlOldGenParams.Size = New System.Drawing.Size(406, 86)
        Me.pnlOldGenParams.TabIndex = 31
        '
        'btnTelnetTest
        '
        Me.btnTelnetTest.Location = New System.Drawing.Point(157, 31)
        Me.btnTelnetTest.Name = "btnTelnetTest"
        Me.btnTelnetTest.Size = New System.Drawing.Size(59, 23)
        Me.btnTelnetTest.TabIndex = 24
        Me.btnTelnetTest.Text = "Test"
        Me.btnTelnetTest.UseVisualStyleBackColor = True
        '
        'btnFtpTest
        '
        Me.btnFtpTest.Location = New System.Drawing.Point(157, 5)
        Me.btnFtpTest.Name = "btnFtpTest"
        Me.btnFtpTest.Size = New System.Drawing.Size(59, 23)
        Me.btnFtpTest.TabIndex = 21
        Me.btnFtpTest.Text = "Test"
        Me.btnFtpTest.UseVisualStyleBackColor = True
        '
        'btnSnmpTest
        '
        Me.btnSnmpTest.Location = New System.Drawing.Point(157, 57)
        Me.btnSnmpTest.Name = "btnSnmpTest"
        Me.btnSnmpTest.Size = New System.Drawing.Size(59, 23)
        Me.btnSnmpTest.TabIndex = 25
        Me.btnSnmpTest.Text = "Test"
        Me.btnSnmpTest.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(253, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "FTP"
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkFtpPassive)
        Me.Panel2.Controls.Add(Me.txtFtpDataPort)
        Me.Panel2.Controls.Add(Me.lblFtpDataPort)
        Me.Panel2.Location = New System.Drawing.Point(246, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(135, 64)
        Me.Panel2.TabIndex = 23
        '
        'pnlSnmpTest
        '
        Me.pnlSnmpTest.Location = New System.Drawing.Point(133, 61)
        Me.pnlSnmpTest.Name = "pnlSnmpTest"
        Me.pnlSnmpTest.Size = New System.Drawing.Size(16, 16)
        Me.pnlSnmpTest.TabIndex = 28
        '
        'pnlFtpTest
        '
        Me.pnlFtpTest.Location = New System.Drawing.Point(133, 9)
        Me.pnlFtpTest.Name = "pnlFtpTest"
        Me.pnlFtpTest.Size = New System.Drawing.Size(16, 16)
        Me.pnlFtpTest.TabIndex = 26
        '
        'pnlTelnetTest
        '
        Me.pnlTelnetTest.Location = New System.Drawing.Point(133, 35)
        Me.pnlTelnetTest.Name = "pnlTelnetTest"
        Me.pnlTelnetTest.Size = New System.Drawing.Size(16, 16)
        Me.pnlTelnetTest.TabIndex = 27
        '
        'rdbOldGen
        '
        Me.rdbOldGen.AutoSize = True
        Me.rdbOldGen.Location = New System.Drawing.Point(6, 100)
        Me.rdbOldGen.Name = "rdbOldGen"
        Me.rdbOldGen.Size = New System.Drawing.Size(195, 17)
        Me.rdbOldGen.TabIndex = 30
        Me.rdbOldGen.Text = "Old generation unit (e.g. EK-MFR/2)"
        Me.rdbOldGen.UseVisualStyleBackColor = True
        '
        'rdbNewGen
        '
        Me.rdbNewGen.AutoSize = True
        Me.rdbNewGen.Checked = True
        Me.rdbNewGen.Location = New System.Drawing.Point(6, 6)
        Me.rdbNewGen.Name = "rdbNewGen"
        Me.rdbNewGen.Size = New System.Drawing.Size(233, 17)
        Me.rdbNewGen.TabIndex = 29
        Me.rdbNewGen.TabStop = True
        Me.rdbNewGen.Text = "New generation controller (e.g. EK-CTR/5C)"
        Me.rdbNewGen.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.nudAllowedFailedRequestes)
        Me.TabPage2.Controls.Add(Me.chkOfflineAsAlarm)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(424, 209)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Options"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(292, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Number of failed requestes before consider the unit as offline"
        '
        'nudAllowedFailedRequestes
        '
        Me.nudAllowedFailedRequestes.Location = New System.Drawing.Point(304, 46)
        Me.nudAllowedFailedRequestes.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudAllowedFailedRequestes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudAllowedFailedRequestes.Name = "nudAllowedFailedRequestes"
        Me.nudAllowedFailedRequestes.Size = New System.Drawing.Size(36, 20)
        Me.nudAllowedFailedRequestes.TabIndex = 24
        Me.nudAllowedFailedRequestes.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'chkOfflineAsAlarm
        '
        Me.chkOfflineAsAlarm.AutoSize = True
        Me.chkOfflineAsAlarm.Location = New System.Drawing.Point(6, 18)
        Me.chkOfflineAsAlarm.Name = "chkOfflineAsAlarm"
        Me.chkOfflineAsAlarm.Size = New System.Drawing.Size(150, 17)
        Me.chkOfflineAsAlarm.TabIndex = 23
        Me.chkOfflineAsAlarm.Text = "Treat offline state as alarm"
        Me.chkOfflineAsAlarm.UseVisualStyleBackColor = True
        '
        'btnAdvanced
        '
        Me.btnAdvanced.Location = New System.Drawing.Point(308, 18)
        Me.btnAdvanced.Name = "btnAdvanced"
        Me.btnAdvanced.Size = New System.Drawing.Size(75, 23)
        Me.btnAdvanced.TabIndex = 20
        Me.btnAdvanced.Text = "Advanced"
        Me.btnAdvanced.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(12, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblLocSite)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkNewSite)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbLocSite)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlPorts)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnAdvanced)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtIP)
        Me.SplitContainer1.Size = New System.Drawing.Size(430, 334)
        Me.SplitContainer1.SplitterDistance = 42
        Me.SplitContainer1.TabIndex = 22
        '
        'dlgNewMainframe
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(454, 387)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgNewMainframe"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Mainframe"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlPorts.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.pnlNewGenParams.ResumeLayout(False)
        Me.pnlNewGenParams.PerformLayout()
        Me.pnlOldGenParams.ResumeLayout(False)
        Me.pnlOldGenParams.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.nudAllowedFailedRequestes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents lblLocSite As System.Windows.Forms.Label
    Friend WithEvents chkNewSite As System.Windows.Forms.CheckBox
    Friend WithEvents cmbLocSite As MyControls.ReadOnlyComboBox
    Friend WithEvents txtTelnetPort As NumericTextBox.NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSnmpPort As NumericTextBox.NumericTextBox
    Friend WithEvents txtFtpDataPort As NumericTextBox.NumericTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblFtpDataPort As System.Windows.Forms.Label
    Friend WithEvents txtFtpControlPort As NumericTextBox.NumericTextBox
    Friend WithEvents chkFtpPassive As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pnlPorts As System.Windows.Forms.Panel
    Friend WithEvents btnAdvanced As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnFtpTest As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSnmpTest As System.Windows.Forms.Button
    Friend WithEvents btnTelnetTest As System.Windows.Forms.Button
    Friend WithEvents pnlSnmpTest As System.Windows.Forms.Panel
    Friend WithEvents pnlTelnetTest As System.Windows.Forms.Panel
    Friend WithEvents pnlFtpTest As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkOfflineAsAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudAllowedFailedRequestes As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdbOldGen As System.Windows.Forms.RadioButton
    Friend WithEvents rdbNewGen As System.Windows.Forms.RadioButton
    Friend WithEvents pnlOldGenParams As System.Windows.Forms.Panel
    Friend WithEvents pnlNewGenParams As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnEmpTest As System.Windows.Forms.Button
    Friend WithEvents ntbEmpPort As NumericTextBox.NumericTextBox
    Friend WithEvents pnlEmpTest As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnTestSsh As System.Windows.Forms.Button
    Friend WithEvents ntbSshPort As NumericTextBox.NumericTextBox
    Friend WithEvents pnlSshTest As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
