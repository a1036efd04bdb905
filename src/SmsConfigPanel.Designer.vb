<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SmsConfigPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkEnabled = New System.Windows.Forms.CheckBox()
        Me.txtSMSC = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPhoneNumber = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MyPanel21 = New MyControls.MyPanel()
        Me.trvMenu = New System.Windows.Forms.TreeView()
        Me.MyPanel24 = New MyControls.MyPanel()
        Me.pnlMIB = New MyControls.MyPanel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.pnlSettings = New System.Windows.Forms.Panel()
        Me.cmbThreshold = New MyControls.ReadOnlyComboBox()
        Me.zpnlFormatOptions = New MyControls.ZPanel()
        Me.txtTrueCond = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbScale = New MyControls.ReadOnlyComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.nudOffset = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.nudThreshold = New System.Windows.Forms.NumericUpDown()
        Me.txtThreshold = New System.Windows.Forms.TextBox()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.cmbFormat = New MyControls.ReadOnlyComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.trvMIB = New System.Windows.Forms.TreeView()
        Me.MyPanel23 = New MyControls.MyPanel()
        Me.rdbUserAlarms = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rdbAllAlarms = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.bgwWaitBooting = New System.ComponentModel.BackgroundWorker()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.MyPanel21.SuspendLayout()
        Me.pnlMIB.SuspendLayout()
        Me.pnlSettings.SuspendLayout()
        Me.zpnlFormatOptions.SuspendLayout()
        CType(Me.nudOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkEnabled
        '
        Me.chkEnabled.AutoSize = True
        Me.chkEnabled.Checked = True
        Me.chkEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnabled.Location = New System.Drawing.Point(6, 7)
        Me.chkEnabled.Name = "chkEnabled"
        Me.chkEnabled.Size = New System.Drawing.Size(132, 17)
        Me.chkEnabled.TabIndex = 2
        Me.chkEnabled.Text = "Enable alert messages"
        Me.chkEnabled.UseVisualStyleBackColor = True
        '
        'txtSMSC
        '
        Me.txtSMSC.Location = New System.Drawing.Point(15, 70)
        Me.txtSMSC.Name = "txtSMSC"
        Me.txtSMSC.Size = New System.Drawing.Size(127, 20)
        Me.txtSMSC.TabIndex = 11
        Me.txtSMSC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(151, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(169, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Phone number of the SMS Center."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(151, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(298, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Phone number where you want to receive the alert messages."
        '
        'txtPhoneNumber
        '
        Me.txtPhoneNumber.Location = New System.Drawing.Point(15, 28)
        Me.txtPhoneNumber.Name = "txtPhoneNumber"
        Me.txtPhoneNumber.Size = New System.Drawing.Size(127, 20)
        Me.txtPhoneNumber.TabIndex = 9
        Me.txtPhoneNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Controls.Add(Me.rdbUserAlarms)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.rdbAllAlarms)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.NumericUpDown1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtTitle)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtPhoneNumber)
        Me.Panel1.Controls.Add(Me.txtSMSC)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(6, 27)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(981, 573)
        Me.Panel1.TabIndex = 12
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.79268!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.20731!))
        Me.TableLayoutPanel1.Controls.Add(Me.MyPanel21, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlMIB, 1, 0)
        Me.TableLayoutPanel1.Enabled = False
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(15, 136)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(9)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(951, 431)
        Me.TableLayoutPanel1.TabIndex = 23
        '
        'MyPanel21
        '
        Me.MyPanel21.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel21.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel21.BlendFactor = 1.0!
        Me.MyPanel21.BlendPosition = 0.5!
        Me.MyPanel21.BorderColor = System.Drawing.Color.DimGray
        Me.MyPanel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel21.Controls.Add(Me.trvMenu)
        Me.MyPanel21.Controls.Add(Me.MyPanel24)
        Me.MyPanel21.Curvature = 2
        Me.MyPanel21.CurveMode = MyControls.CornerCurveMode.All
        Me.MyPanel21.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel21.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.MyPanel21.Name = "MyPanel21"
        Me.MyPanel21.PreventMouseWheelScroll = False
        Me.MyPanel21.Size = New System.Drawing.Size(290, 431)
        Me.MyPanel21.TabIndex = 0
        Me.MyPanel21.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel21.TextMarginHorizontal = 0
        Me.MyPanel21.TextMarginVertical = 0
        '
        'trvMenu
        '
        Me.trvMenu.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trvMenu.HideSelection = False
        Me.trvMenu.Location = New System.Drawing.Point(11, 32)
        Me.trvMenu.Name = "trvMenu"
        Me.trvMenu.Size = New System.Drawing.Size(269, 388)
        Me.trvMenu.TabIndex = 6
        '
        'MyPanel24
        '
        Me.MyPanel24.BackColor = System.Drawing.Color.DimGray
        Me.MyPanel24.BackColor2 = System.Drawing.SystemColors.ControlDarkDark
        Me.MyPanel24.BlendFactor = 1.0!
        Me.MyPanel24.BlendPosition = 0.5!
        Me.MyPanel24.BorderColor = System.Drawing.Color.DimGray
        Me.MyPanel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel24.CurveMode = MyControls.CornerCurveMode.Top
        Me.MyPanel24.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel24.ForeColor = System.Drawing.SystemColors.Window
        Me.MyPanel24.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel24.Name = "MyPanel24"
        Me.MyPanel24.PreventMouseWheelScroll = False
        Me.MyPanel24.Size = New System.Drawing.Size(290, 21)
        Me.MyPanel24.TabIndex = 12
        Me.MyPanel24.Text = "Menu Tree"
        Me.MyPanel24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel24.TextMarginHorizontal = 3
        Me.MyPanel24.TextMarginVertical = 0
        '
        'pnlMIB
        '
        Me.pnlMIB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMIB.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMIB.BlendFactor = 1.0!
        Me.pnlMIB.BlendPosition = 0.5!
        Me.pnlMIB.BorderColor = System.Drawing.Color.DimGray
        Me.pnlMIB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMIB.Controls.Add(Me.btnSave)
        Me.pnlMIB.Controls.Add(Me.btnOpen)
        Me.pnlMIB.Controls.Add(Me.Panel2)
        Me.pnlMIB.Controls.Add(Me.btnRemove)
        Me.pnlMIB.Controls.Add(Me.pnlSettings)
        Me.pnlMIB.Controls.Add(Me.trvMIB)
        Me.pnlMIB.Controls.Add(Me.MyPanel23)
        Me.pnlMIB.Curvature = 2
        Me.pnlMIB.CurveMode = MyControls.CornerCurveMode.All
        Me.pnlMIB.Location = New System.Drawing.Point(294, 0)
        Me.pnlMIB.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.pnlMIB.Name = "pnlMIB"
        Me.pnlMIB.PreventMouseWheelScroll = False
        Me.pnlMIB.Size = New System.Drawing.Size(657, 431)
        Me.pnlMIB.TabIndex = 1
        Me.pnlMIB.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlMIB.TextMarginHorizontal = 0
        Me.pnlMIB.TextMarginVertical = 0
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(570, 397)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 26
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpen.Location = New System.Drawing.Point(489, 397)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(75, 23)
        Me.btnOpen.TabIndex = 24
        Me.btnOpen.Text = "Open"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Panel2.Location = New System.Drawing.Point(297, 385)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(348, 1)
        Me.Panel2.TabIndex = 20
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.Enabled = False
        Me.btnRemove.Location = New System.Drawing.Point(9, 397)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(75, 23)
        Me.btnRemove.TabIndex = 18
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'pnlSettings
        '
        Me.pnlSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSettings.BackColor = System.Drawing.SystemColors.Control
        Me.pnlSettings.Controls.Add(Me.cmbThreshold)
        Me.pnlSettings.Controls.Add(Me.zpnlFormatOptions)
        Me.pnlSettings.Controls.Add(Me.Label15)
        Me.pnlSettings.Controls.Add(Me.nudThreshold)
        Me.pnlSettings.Controls.Add(Me.txtThreshold)
        Me.pnlSettings.Controls.Add(Me.lblUnit)
        Me.pnlSettings.Controls.Add(Me.cmbFormat)
        Me.pnlSettings.Controls.Add(Me.Label16)
        Me.pnlSettings.Location = New System.Drawing.Point(291, 32)
        Me.pnlSettings.Name = "pnlSettings"
        Me.pnlSettings.Size = New System.Drawing.Size(363, 99)
        Me.pnlSettings.TabIndex = 17
        Me.pnlSettings.Visible = False
        '
        'cmbThreshold
        '
        Me.cmbThreshold.FormattingEnabled = True
        Me.cmbThreshold.Location = New System.Drawing.Point(67, 69)
        Me.cmbThreshold.Name = "cmbThreshold"
        Me.cmbThreshold.ReadOnly = False
        Me.cmbThreshold.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.MatchingText
        Me.cmbThreshold.Size = New System.Drawing.Size(160, 21)
        Me.cmbThreshold.TabIndex = 26
        Me.cmbThreshold.Tag = 2
        '
        'zpnlFormatOptions
        '
        Me.zpnlFormatOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.zpnlFormatOptions.BackColor = System.Drawing.Color.Transparent
        Me.zpnlFormatOptions.Controls.Add(Me.txtTrueCond)
        Me.zpnlFormatOptions.Controls.Add(Me.Label12)
        Me.zpnlFormatOptions.Controls.Add(Me.cmbScale)
        Me.zpnlFormatOptions.Controls.Add(Me.Label17)
        Me.zpnlFormatOptions.Controls.Add(Me.nudOffset)
        Me.zpnlFormatOptions.Controls.Add(Me.Label18)
        Me.zpnlFormatOptions.Location = New System.Drawing.Point(190, 1)
        Me.zpnlFormatOptions.Name = "zpnlFormatOptions"
        Me.zpnlFormatOptions.PanelCount = 3
        Me.zpnlFormatOptions.SelectedIndex = 1
        Me.zpnlFormatOptions.Size = New System.Drawing.Size(170, 46)
        Me.zpnlFormatOptions.TabIndex = 27
        Me.zpnlFormatOptions.Text = "ZPanel22"
        '
        'txtTrueCond
        '
        Me.txtTrueCond.Location = New System.Drawing.Point(80, 1)
        Me.txtTrueCond.Name = "txtTrueCond"
        Me.txtTrueCond.Size = New System.Drawing.Size(89, 20)
        Me.txtTrueCond.TabIndex = 17
        Me.txtTrueCond.Tag = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(-3, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Tag = 2
        Me.Label12.Text = "True Condition"
        '
        'cmbScale
        '
        Me.cmbScale.FormattingEnabled = True
        Me.cmbScale.Location = New System.Drawing.Point(80, 0)
        Me.cmbScale.Name = "cmbScale"
        Me.cmbScale.ReadOnly = True
        Me.cmbScale.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.MatchingText
        Me.cmbScale.Size = New System.Drawing.Size(89, 21)
        Me.cmbScale.TabIndex = 14
        Me.cmbScale.Tag = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(39, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 13
        Me.Label17.Tag = 1
        Me.Label17.Text = "Offset"
        '
        'nudOffset
        '
        Me.nudOffset.Location = New System.Drawing.Point(80, 26)
        Me.nudOffset.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudOffset.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.nudOffset.Name = "nudOffset"
        Me.nudOffset.Size = New System.Drawing.Size(89, 20)
        Me.nudOffset.TabIndex = 11
        Me.nudOffset.Tag = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(39, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 13)
        Me.Label18.TabIndex = 12
        Me.Label18.Tag = 1
        Me.Label18.Text = "Scale"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Format"
        '
        'nudThreshold
        '
        Me.nudThreshold.Location = New System.Drawing.Point(67, 70)
        Me.nudThreshold.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.nudThreshold.Minimum = New Decimal(New Integer() {1, 0, 0, 655360})
        Me.nudThreshold.Name = "nudThreshold"
        Me.nudThreshold.Size = New System.Drawing.Size(160, 20)
        Me.nudThreshold.TabIndex = 18
        Me.nudThreshold.Tag = 1
        Me.nudThreshold.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtThreshold
        '
        Me.txtThreshold.Location = New System.Drawing.Point(67, 69)
        Me.txtThreshold.Name = "txtThreshold"
        Me.txtThreshold.Size = New System.Drawing.Size(160, 20)
        Me.txtThreshold.TabIndex = 17
        Me.txtThreshold.Tag = 0
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Location = New System.Drawing.Point(230, 72)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(36, 13)
        Me.lblUnit.TabIndex = 26
        Me.lblUnit.Text = "lblUnit"
        '
        'cmbFormat
        '
        Me.cmbFormat.FormattingEnabled = True
        Me.cmbFormat.Items.AddRange(New Object() {"OCTET STRING", "INTEGER", "BOOLEAN"})
        Me.cmbFormat.Location = New System.Drawing.Point(49, 1)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.ReadOnly = True
        Me.cmbFormat.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.MatchingText
        Me.cmbFormat.Size = New System.Drawing.Size(126, 21)
        Me.cmbFormat.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(7, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Threshold"
        '
        'trvMIB
        '
        Me.trvMIB.AllowDrop = True
        Me.trvMIB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trvMIB.HideSelection = False
        Me.trvMIB.Location = New System.Drawing.Point(9, 32)
        Me.trvMIB.Name = "trvMIB"
        Me.trvMIB.Size = New System.Drawing.Size(278, 354)
        Me.trvMIB.TabIndex = 13
        '
        'MyPanel23
        '
        Me.MyPanel23.BackColor = System.Drawing.Color.DimGray
        Me.MyPanel23.BackColor2 = System.Drawing.SystemColors.ControlDarkDark
        Me.MyPanel23.BlendFactor = 1.0!
        Me.MyPanel23.BlendPosition = 0.5!
        Me.MyPanel23.BorderColor = System.Drawing.Color.DimGray
        Me.MyPanel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel23.CurveMode = MyControls.CornerCurveMode.Top
        Me.MyPanel23.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel23.ForeColor = System.Drawing.SystemColors.Window
        Me.MyPanel23.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel23.Name = "MyPanel23"
        Me.MyPanel23.PreventMouseWheelScroll = False
        Me.MyPanel23.Size = New System.Drawing.Size(657, 21)
        Me.MyPanel23.TabIndex = 12
        Me.MyPanel23.Text = "Alarms Tree"
        Me.MyPanel23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel23.TextMarginHorizontal = 3
        Me.MyPanel23.TextMarginVertical = 0
        '
        'rdbUserAlarms
        '
        Me.rdbUserAlarms.AutoSize = True
        Me.rdbUserAlarms.Location = New System.Drawing.Point(213, 110)
        Me.rdbUserAlarms.Name = "rdbUserAlarms"
        Me.rdbUserAlarms.Size = New System.Drawing.Size(80, 17)
        Me.rdbUserAlarms.TabIndex = 22
        Me.rdbUserAlarms.TabStop = True
        Me.rdbUserAlarms.Text = "User alarms"
        Me.rdbUserAlarms.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Send alert messages for"
        '
        'rdbAllAlarms
        '
        Me.rdbAllAlarms.AutoSize = True
        Me.rdbAllAlarms.Checked = True
        Me.rdbAllAlarms.Location = New System.Drawing.Point(138, 110)
        Me.rdbAllAlarms.Name = "rdbAllAlarms"
        Me.rdbAllAlarms.Size = New System.Drawing.Size(69, 17)
        Me.rdbAllAlarms.TabIndex = 20
        Me.rdbAllAlarms.TabStop = True
        Me.rdbAllAlarms.Text = "All alarms"
        Me.rdbAllAlarms.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(639, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(167, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Header title of the alert messages."
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(582, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(391, 34)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Time delay in seconds for which the equipment must wait before sending the alert m" & _
    "essage (valid if not exceeded the 160 characters SMS limit)."
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(503, 70)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(73, 20)
        Me.NumericUpDown1.TabIndex = 17
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(500, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Send delay"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(503, 28)
        Me.txtTitle.MaxLength = 16
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(127, 20)
        Me.txtTitle.TabIndex = 15
        Me.txtTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(503, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Message title"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "SMS Center"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Phone number"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(885, 608)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 14
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'bgwWaitBooting
        '
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "*.vsf|*.vsf"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "*.vsf|*.vsf"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Panel3.Controls.Add(Me.btnApply)
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.chkEnabled)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(993, 639)
        Me.Panel3.TabIndex = 15
        '
        'SmsConfigPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.Panel3)
        Me.Name = "SmsConfigPanel"
        Me.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Size = New System.Drawing.Size(999, 642)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.MyPanel21.ResumeLayout(False)
        Me.pnlMIB.ResumeLayout(False)
        Me.pnlSettings.ResumeLayout(False)
        Me.pnlSettings.PerformLayout()
        Me.zpnlFormatOptions.ResumeLayout(False)
        Me.zpnlFormatOptions.PerformLayout()
        CType(Me.nudOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtSMSC As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPhoneNumber As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents bgwWaitBooting As System.ComponentModel.BackgroundWorker
    Friend WithEvents rdbUserAlarms As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rdbAllAlarms As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MyPanel21 As MyControls.MyPanel
    Friend WithEvents trvMenu As System.Windows.Forms.TreeView
    Friend WithEvents MyPanel24 As MyControls.MyPanel
    Friend WithEvents pnlMIB As MyControls.MyPanel
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents pnlSettings As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents cmbFormat As MyControls.ReadOnlyComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbThreshold As MyControls.ReadOnlyComboBox
    Friend WithEvents txtThreshold As System.Windows.Forms.TextBox
    Friend WithEvents nudThreshold As System.Windows.Forms.NumericUpDown
    Friend WithEvents trvMIB As System.Windows.Forms.TreeView
    Friend WithEvents MyPanel23 As MyControls.MyPanel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents zpnlFormatOptions As MyControls.ZPanel
    Friend WithEvents txtTrueCond As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbScale As MyControls.ReadOnlyComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents nudOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
