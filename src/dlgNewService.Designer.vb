<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgNewService
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rdbTV = New System.Windows.Forms.RadioButton()
        Me.rdbRadio = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ntbPmtPid = New NumericTextBox.NumericTextBox()
        Me.ntbPcrPid = New NumericTextBox.NumericTextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ntbVideoPid = New NumericTextBox.NumericTextBox()
        Me.cmbVideoStandard = New MyControls.ReadOnlyComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ntbAudio1Pid = New NumericTextBox.NumericTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtAudio1Language = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ntbDataPid = New NumericTextBox.NumericTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtDataLanguage = New System.Windows.Forms.TextBox()
        Me.lblProviderName = New System.Windows.Forms.Label()
        Me.txtProviderName = New System.Windows.Forms.TextBox()
        Me.txtServiceName = New System.Windows.Forms.TextBox()
        Me.lblServiceName = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.chkData = New System.Windows.Forms.CheckBox()
        Me.chkLCN = New System.Windows.Forms.CheckBox()
        Me.ntbLCN = New NumericTextBox.NumericTextBox()
        Me.pnlVideo = New System.Windows.Forms.Panel()
        Me.pnlData = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAudio2Language = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ntbAudio2Pid = New NumericTextBox.NumericTextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.chkAudio2 = New System.Windows.Forms.CheckBox()
        Me.pnlAudio2 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ntbServiceId = New NumericTextBox.NumericTextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVideo.SuspendLayout()
        Me.pnlData.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAudio2.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(361, 282)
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
        Me.OK_Button.TabIndex = 17
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 18
        Me.Cancel_Button.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Service Type"
        '
        'rdbTV
        '
        Me.rdbTV.Checked = True
        Me.rdbTV.Image = My.Resources.Resources.tv16
        Me.rdbTV.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdbTV.Location = New System.Drawing.Point(21, 33)
        Me.rdbTV.Name = "rdbTV"
        Me.rdbTV.Size = New System.Drawing.Size(86, 24)
        Me.rdbTV.TabIndex = 19
        Me.rdbTV.TabStop = True
        Me.rdbTV.Text = "Digital TV"
        Me.rdbTV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbTV.UseVisualStyleBackColor = True
        '
        'rdbRadio
        '
        Me.rdbRadio.Image = My.Resources.Resources.radio16
        Me.rdbRadio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdbRadio.Location = New System.Drawing.Point(113, 33)
        Me.rdbRadio.Name = "rdbRadio"
        Me.rdbRadio.Size = New System.Drawing.Size(102, 24)
        Me.rdbRadio.TabIndex = 20
        Me.rdbRadio.Text = "Digital Radio"
        Me.rdbRadio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbRadio.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(21, 31)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(190, 1)
        Me.Panel1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "PMT PID"
        '
        'ntbPmtPid
        '
        Me.ntbPmtPid.AllowDecimalPart = False
        Me.ntbPmtPid.AllowNegativeNumber = False
        Me.ntbPmtPid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbPmtPid.DecimalPlaces = 0
        Me.ntbPmtPid.Hexadecimal = False
        Me.ntbPmtPid.Location = New System.Drawing.Point(21, 165)
        Me.ntbPmtPid.MaxValue = New Decimal(New Integer() {8190, 0, 0, 0})
        Me.ntbPmtPid.MinValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.ntbPmtPid.Name = "ntbPmtPid"
        Me.ntbPmtPid.Size = New System.Drawing.Size(60, 20)
        Me.ntbPmtPid.TabIndex = 5
        Me.ntbPmtPid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ntbPcrPid
        '
        Me.ntbPcrPid.AllowDecimalPart = False
        Me.ntbPcrPid.AllowNegativeNumber = False
        Me.ntbPcrPid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbPcrPid.DecimalPlaces = 0
        Me.ntbPcrPid.Hexadecimal = False
        Me.ntbPcrPid.Location = New System.Drawing.Point(89, 165)
        Me.ntbPcrPid.MaxValue = New Decimal(New Integer() {8190, 0, 0, 0})
        Me.ntbPcrPid.MinValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.ntbPcrPid.Name = "ntbPcrPid"
        Me.ntbPcrPid.Size = New System.Drawing.Size(60, 20)
        Me.ntbPcrPid.TabIndex = 6
        Me.ntbPcrPid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.clock16
        Me.PictureBox1.Location = New System.Drawing.Point(89, 149)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(13, 13)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(102, 149)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "PCR PID"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 0)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 94
        Me.Label9.Text = "Video"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.video16
        Me.PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(13, 13)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 93
        Me.PictureBox5.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(0, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(110, 1)
        Me.Panel3.TabIndex = 95
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(-3, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 13)
        Me.Label10.TabIndex = 97
        Me.Label10.Text = "PID"
        '
        'ntbVideoPid
        '
        Me.ntbVideoPid.AllowDecimalPart = False
        Me.ntbVideoPid.AllowNegativeNumber = False
        Me.ntbVideoPid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbVideoPid.DecimalPlaces = 0
        Me.ntbVideoPid.Hexadecimal = False
        Me.ntbVideoPid.Location = New System.Drawing.Point(0, 36)
        Me.ntbVideoPid.MaxValue = New Decimal(New Integer() {8190, 0, 0, 0})
        Me.ntbVideoPid.MinValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.ntbVideoPid.Name = "ntbVideoPid"
        Me.ntbVideoPid.Size = New System.Drawing.Size(40, 20)
        Me.ntbVideoPid.TabIndex = 7
        Me.ntbVideoPid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbVideoStandard
        '
        Me.cmbVideoStandard.FormattingEnabled = True
        Me.cmbVideoStandard.Items.AddRange(New Object() {"MPEG-2", "H.264"})
        Me.cmbVideoStandard.Location = New System.Drawing.Point(46, 35)
        Me.cmbVideoStandard.Name = "cmbVideoStandard"
        Me.cmbVideoStandard.ReadOnly = True
        Me.cmbVideoStandard.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.NoSearch
        Me.cmbVideoStandard.Size = New System.Drawing.Size(64, 21)
        Me.cmbVideoStandard.TabIndex = 8
        Me.cmbVideoStandard.Text = "MPEG-2"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(43, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 98
        Me.Label11.Text = "Standard"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(148, 217)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(98, 1)
        Me.Panel4.TabIndex = 98
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(161, 201)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 97
        Me.Label12.Text = "Audio 1"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.audio16
        Me.PictureBox6.Location = New System.Drawing.Point(148, 201)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(13, 13)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 96
        Me.PictureBox6.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(145, 222)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 101
        Me.Label13.Text = "PID"
        '
        'ntbAudio1Pid
        '
        Me.ntbAudio1Pid.AllowDecimalPart = False
        Me.ntbAudio1Pid.AllowNegativeNumber = False
        Me.ntbAudio1Pid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbAudio1Pid.DecimalPlaces = 0
        Me.ntbAudio1Pid.Hexadecimal = False
        Me.ntbAudio1Pid.Location = New System.Drawing.Point(148, 237)
        Me.ntbAudio1Pid.MaxValue = New Decimal(New Integer() {8190, 0, 0, 0})
        Me.ntbAudio1Pid.MinValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.ntbAudio1Pid.Name = "ntbAudio1Pid"
        Me.ntbAudio1Pid.Size = New System.Drawing.Size(40, 20)
        Me.ntbAudio1Pid.TabIndex = 9
        Me.ntbAudio1Pid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(191, 222)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 13)
        Me.Label15.TabIndex = 103
        Me.Label15.Text = "Language"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAudio1Language
        '
        Me.txtAudio1Language.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAudio1Language.Location = New System.Drawing.Point(194, 237)
        Me.txtAudio1Language.MaxLength = 3
        Me.txtAudio1Language.Name = "txtAudio1Language"
        Me.txtAudio1Language.Size = New System.Drawing.Size(52, 20)
        Me.txtAudio1Language.TabIndex = 10
        Me.txtAudio1Language.Text = "ita"
        Me.txtAudio1Language.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(17, 16)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(98, 1)
        Me.Panel5.TabIndex = 101
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(30, 0)
        Me.Label16.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 13)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "Data"
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.data16
        Me.PictureBox7.Location = New System.Drawing.Point(17, 0)
        Me.PictureBox7.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(13, 13)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 99
        Me.PictureBox7.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(14, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 13)
        Me.Label17.TabIndex = 105
        Me.Label17.Text = "PID"
        '
        'ntbDataPid
        '
        Me.ntbDataPid.AllowDecimalPart = False
        Me.ntbDataPid.AllowNegativeNumber = False
        Me.ntbDataPid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbDataPid.DecimalPlaces = 0
        Me.ntbDataPid.Enabled = False
        Me.ntbDataPid.Hexadecimal = False
        Me.ntbDataPid.Location = New System.Drawing.Point(17, 36)
        Me.ntbDataPid.MaxValue = New Decimal(New Integer() {8190, 0, 0, 0})
        Me.ntbDataPid.MinValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.ntbDataPid.Name = "ntbDataPid"
        Me.ntbDataPid.Size = New System.Drawing.Size(40, 20)
        Me.ntbDataPid.TabIndex = 15
        Me.ntbDataPid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(60, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 107
        Me.Label18.Text = "Language"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDataLanguage
        '
        Me.txtDataLanguage.Enabled = False
        Me.txtDataLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataLanguage.Location = New System.Drawing.Point(63, 36)
        Me.txtDataLanguage.MaxLength = 3
        Me.txtDataLanguage.Name = "txtDataLanguage"
        Me.txtDataLanguage.Size = New System.Drawing.Size(52, 20)
        Me.txtDataLanguage.TabIndex = 16
        Me.txtDataLanguage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblProviderName
        '
        Me.lblProviderName.AutoSize = True
        Me.lblProviderName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProviderName.Location = New System.Drawing.Point(212, 84)
        Me.lblProviderName.Name = "lblProviderName"
        Me.lblProviderName.Size = New System.Drawing.Size(77, 13)
        Me.lblProviderName.TabIndex = 111
        Me.lblProviderName.Text = "Provider Name"
        Me.lblProviderName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProviderName
        '
        Me.txtProviderName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProviderName.Location = New System.Drawing.Point(215, 100)
        Me.txtProviderName.Name = "txtProviderName"
        Me.txtProviderName.Size = New System.Drawing.Size(120, 20)
        Me.txtProviderName.TabIndex = 2
        '
        'txtServiceName
        '
        Me.txtServiceName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceName.Location = New System.Drawing.Point(89, 100)
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.Size = New System.Drawing.Size(120, 20)
        Me.txtServiceName.TabIndex = 1
        '
        'lblServiceName
        '
        Me.lblServiceName.AutoSize = True
        Me.lblServiceName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceName.Location = New System.Drawing.Point(86, 84)
        Me.lblServiceName.Name = "lblServiceName"
        Me.lblServiceName.Size = New System.Drawing.Size(74, 13)
        Me.lblServiceName.TabIndex = 110
        Me.lblServiceName.Text = "Service Name"
        Me.lblServiceName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(477, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "LCN"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.remote
        Me.PictureBox2.Location = New System.Drawing.Point(463, 84)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(13, 13)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 114
        Me.PictureBox2.TabStop = False
        '
        'chkData
        '
        Me.chkData.AutoSize = True
        Me.chkData.Location = New System.Drawing.Point(0, 0)
        Me.chkData.Name = "chkData"
        Me.chkData.Size = New System.Drawing.Size(15, 14)
        Me.chkData.TabIndex = 14
        Me.chkData.UseVisualStyleBackColor = True
        '
        'chkLCN
        '
        Me.chkLCN.AutoSize = True
        Me.chkLCN.Location = New System.Drawing.Point(446, 84)
        Me.chkLCN.Name = "chkLCN"
        Me.chkLCN.Size = New System.Drawing.Size(15, 14)
        Me.chkLCN.TabIndex = 3
        Me.chkLCN.UseVisualStyleBackColor = True
        '
        'ntbLCN
        '
        Me.ntbLCN.AllowDecimalPart = False
        Me.ntbLCN.AllowNegativeNumber = False
        Me.ntbLCN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbLCN.DecimalPlaces = 0
        Me.ntbLCN.Enabled = False
        Me.ntbLCN.Hexadecimal = False
        Me.ntbLCN.Location = New System.Drawing.Point(446, 100)
        Me.ntbLCN.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.ntbLCN.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbLCN.Name = "ntbLCN"
        Me.ntbLCN.Size = New System.Drawing.Size(59, 20)
        Me.ntbLCN.TabIndex = 4
        Me.ntbLCN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlVideo
        '
        Me.pnlVideo.Controls.Add(Me.PictureBox5)
        Me.pnlVideo.Controls.Add(Me.Label9)
        Me.pnlVideo.Controls.Add(Me.Panel3)
        Me.pnlVideo.Controls.Add(Me.ntbVideoPid)
        Me.pnlVideo.Controls.Add(Me.Label10)
        Me.pnlVideo.Controls.Add(Me.Label11)
        Me.pnlVideo.Controls.Add(Me.cmbVideoStandard)
        Me.pnlVideo.Location = New System.Drawing.Point(21, 201)
        Me.pnlVideo.Name = "pnlVideo"
        Me.pnlVideo.Size = New System.Drawing.Size(110, 56)
        Me.pnlVideo.TabIndex = 118
        '
        'pnlData
        '
        Me.pnlData.Controls.Add(Me.chkData)
        Me.pnlData.Controls.Add(Me.PictureBox7)
        Me.pnlData.Controls.Add(Me.Label16)
        Me.pnlData.Controls.Add(Me.Panel5)
        Me.pnlData.Controls.Add(Me.ntbDataPid)
        Me.pnlData.Controls.Add(Me.Label17)
        Me.pnlData.Controls.Add(Me.txtDataLanguage)
        Me.pnlData.Controls.Add(Me.Label18)
        Me.pnlData.Location = New System.Drawing.Point(390, 201)
        Me.pnlData.Name = "pnlData"
        Me.pnlData.Size = New System.Drawing.Size(115, 56)
        Me.pnlData.TabIndex = 119
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(60, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 126
        Me.Label5.Text = "Language"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAudio2Language
        '
        Me.txtAudio2Language.Enabled = False
        Me.txtAudio2Language.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAudio2Language.Location = New System.Drawing.Point(63, 36)
        Me.txtAudio2Language.MaxLength = 3
        Me.txtAudio2Language.Name = "txtAudio2Language"
        Me.txtAudio2Language.Size = New System.Drawing.Size(52, 20)
        Me.txtAudio2Language.TabIndex = 13
        Me.txtAudio2Language.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 13)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "PID"
        '
        'ntbAudio2Pid
        '
        Me.ntbAudio2Pid.AllowDecimalPart = False
        Me.ntbAudio2Pid.AllowNegativeNumber = False
        Me.ntbAudio2Pid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbAudio2Pid.DecimalPlaces = 0
        Me.ntbAudio2Pid.Enabled = False
        Me.ntbAudio2Pid.Hexadecimal = False
        Me.ntbAudio2Pid.Location = New System.Drawing.Point(17, 36)
        Me.ntbAudio2Pid.MaxValue = New Decimal(New Integer() {8190, 0, 0, 0})
        Me.ntbAudio2Pid.MinValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.ntbAudio2Pid.Name = "ntbAudio2Pid"
        Me.ntbAudio2Pid.Size = New System.Drawing.Size(40, 20)
        Me.ntbAudio2Pid.TabIndex = 12
        Me.ntbAudio2Pid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(17, 16)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(98, 1)
        Me.Panel7.TabIndex = 122
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(30, 0)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 121
        Me.Label7.Text = "Audio 2"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.audio16
        Me.PictureBox3.Location = New System.Drawing.Point(17, 0)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(13, 13)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 120
        Me.PictureBox3.TabStop = False
        '
        'chkAudio2
        '
        Me.chkAudio2.AutoSize = True
        Me.chkAudio2.Location = New System.Drawing.Point(0, 0)
        Me.chkAudio2.Name = "chkAudio2"
        Me.chkAudio2.Size = New System.Drawing.Size(15, 14)
        Me.chkAudio2.TabIndex = 11
        Me.chkAudio2.UseVisualStyleBackColor = True
        '
        'pnlAudio2
        '
        Me.pnlAudio2.Controls.Add(Me.chkAudio2)
        Me.pnlAudio2.Controls.Add(Me.PictureBox3)
        Me.pnlAudio2.Controls.Add(Me.Label5)
        Me.pnlAudio2.Controls.Add(Me.Label7)
        Me.pnlAudio2.Controls.Add(Me.txtAudio2Language)
        Me.pnlAudio2.Controls.Add(Me.Panel7)
        Me.pnlAudio2.Controls.Add(Me.Label6)
        Me.pnlAudio2.Controls.Add(Me.ntbAudio2Pid)
        Me.pnlAudio2.Location = New System.Drawing.Point(259, 201)
        Me.pnlAudio2.Name = "pnlAudio2"
        Me.pnlAudio2.Size = New System.Drawing.Size(115, 56)
        Me.pnlAudio2.TabIndex = 128
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(18, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 129
        Me.Label8.Text = "Service ID"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbServiceId
        '
        Me.ntbServiceId.AllowDecimalPart = False
        Me.ntbServiceId.AllowNegativeNumber = False
        Me.ntbServiceId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbServiceId.DecimalPlaces = 0
        Me.ntbServiceId.Hexadecimal = False
        Me.ntbServiceId.Location = New System.Drawing.Point(21, 100)
        Me.ntbServiceId.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.ntbServiceId.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbServiceId.Name = "ntbServiceId"
        Me.ntbServiceId.Size = New System.Drawing.Size(54, 20)
        Me.ntbServiceId.TabIndex = 0
        Me.ntbServiceId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dlgNewService
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(523, 323)
        Me.Controls.Add(Me.ntbServiceId)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.pnlAudio2)
        Me.Controls.Add(Me.pnlData)
        Me.Controls.Add(Me.pnlVideo)
        Me.Controls.Add(Me.ntbLCN)
        Me.Controls.Add(Me.chkLCN)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblProviderName)
        Me.Controls.Add(Me.txtProviderName)
        Me.Controls.Add(Me.txtServiceName)
        Me.Controls.Add(Me.lblServiceName)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtAudio1Language)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ntbAudio1Pid)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ntbPcrPid)
        Me.Controls.Add(Me.ntbPmtPid)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.rdbRadio)
        Me.Controls.Add(Me.rdbTV)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgNewService"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Service"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVideo.ResumeLayout(False)
        Me.pnlVideo.PerformLayout()
        Me.pnlData.ResumeLayout(False)
        Me.pnlData.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAudio2.ResumeLayout(False)
        Me.pnlAudio2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rdbTV As System.Windows.Forms.RadioButton
    Friend WithEvents rdbRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ntbPmtPid As NumericTextBox.NumericTextBox
    Friend WithEvents ntbPcrPid As NumericTextBox.NumericTextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ntbVideoPid As NumericTextBox.NumericTextBox
    Friend WithEvents cmbVideoStandard As MyControls.ReadOnlyComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ntbAudio1Pid As NumericTextBox.NumericTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtAudio1Language As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ntbDataPid As NumericTextBox.NumericTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDataLanguage As System.Windows.Forms.TextBox
    Friend WithEvents lblProviderName As System.Windows.Forms.Label
    Friend WithEvents txtProviderName As System.Windows.Forms.TextBox
    Friend WithEvents txtServiceName As System.Windows.Forms.TextBox
    Friend WithEvents lblServiceName As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents chkData As System.Windows.Forms.CheckBox
    Friend WithEvents chkLCN As System.Windows.Forms.CheckBox
    Friend WithEvents ntbLCN As NumericTextBox.NumericTextBox
    Friend WithEvents pnlVideo As System.Windows.Forms.Panel
    Friend WithEvents pnlData As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAudio2Language As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ntbAudio2Pid As NumericTextBox.NumericTextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents chkAudio2 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlAudio2 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ntbServiceId As NumericTextBox.NumericTextBox

End Class
