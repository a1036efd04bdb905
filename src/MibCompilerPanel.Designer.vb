<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MibCompilerPanel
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
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MyPanel21 = New MyControls.MyPanel()
        Me.trvMenu = New System.Windows.Forms.TreeView()
        Me.MyPanel24 = New MyControls.MyPanel()
        Me.pnlMIB = New MyControls.MyPanel()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.spbSave = New MyControls.SplitButton()
        Me.cmsSave = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiMIB = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiSaveMfrConfFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCreateNew = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.pnlSettings = New System.Windows.Forms.Panel()
        Me.txtOID = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.zpnlFormatOptions = New MyControls.ZPanel()
        Me.txtTrueCond = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbScale = New MyControls.ReadOnlyComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudOffset = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pnlTrap = New System.Windows.Forms.Panel()
        Me.cmbThreshold = New MyControls.ReadOnlyComboBox()
        Me.txtThreshold = New System.Windows.Forms.TextBox()
        Me.nudThreshold = New System.Windows.Forms.NumericUpDown()
        Me.lnkRemoveIpAddress = New System.Windows.Forms.LinkLabel()
        Me.lnkAddIpAddress = New System.Windows.Forms.LinkLabel()
        Me.lstIpAddresses = New System.Windows.Forms.ListBox()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nudTrapNumber = New System.Windows.Forms.NumericUpDown()
        Me.nudTrapGroup = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTrap = New MyControls.ReadOnlyComboBox()
        Me.cmbFormat = New MyControls.ReadOnlyComboBox()
        Me.trvMIB = New System.Windows.Forms.TreeView()
        Me.MyPanel23 = New MyControls.MyPanel()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.MyPanel21.SuspendLayout()
        Me.pnlMIB.SuspendLayout()
        Me.cmsSave.SuspendLayout()
        Me.pnlSettings.SuspendLayout()
        Me.zpnlFormatOptions.SuspendLayout()
        CType(Me.nudOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pnlTrap.SuspendLayout()
        CType(Me.nudThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTrapNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTrapGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(9, 9)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(9)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(984, 622)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'MyPanel21
        '
        Me.MyPanel21.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel21.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel21.BlendFactor = 1.0!
        Me.MyPanel21.BlendPosition = 0.5!
        Me.MyPanel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel21.Controls.Add(Me.trvMenu)
        Me.MyPanel21.Controls.Add(Me.MyPanel24)
        Me.MyPanel21.Curvature = 2
        Me.MyPanel21.CurveMode = MyControls.CornerCurveMode.BothTopRound
        Me.MyPanel21.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel21.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.MyPanel21.Name = "MyPanel21"
        Me.MyPanel21.PreventMouseWheelScroll = False
        Me.MyPanel21.Size = New System.Drawing.Size(301, 622)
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
        Me.trvMenu.Size = New System.Drawing.Size(280, 580)
        Me.trvMenu.TabIndex = 6
        '
        'MyPanel24
        '
        Me.MyPanel24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel24.BackColor = System.Drawing.Color.LightYellow
        Me.MyPanel24.BackColor2 = System.Drawing.Color.Khaki
        Me.MyPanel24.BlendFactor = 1.0!
        Me.MyPanel24.BlendPosition = 0.5!
        Me.MyPanel24.BorderColor = System.Drawing.Color.SteelBlue
        Me.MyPanel24.CurveMode = MyControls.CornerCurveMode.BothTopRound
        Me.MyPanel24.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.MyPanel24.Location = New System.Drawing.Point(1, 1)
        Me.MyPanel24.Name = "MyPanel24"
        Me.MyPanel24.PreventMouseWheelScroll = False
        Me.MyPanel24.Size = New System.Drawing.Size(299, 21)
        Me.MyPanel24.TabIndex = 12
        Me.MyPanel24.Text = "Menu Tree"
        Me.MyPanel24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel24.TextMarginHorizontal = 0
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
        Me.pnlMIB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMIB.Controls.Add(Me.btnOpen)
        Me.pnlMIB.Controls.Add(Me.spbSave)
        Me.pnlMIB.Controls.Add(Me.btnCreateNew)
        Me.pnlMIB.Controls.Add(Me.Panel1)
        Me.pnlMIB.Controls.Add(Me.btnApply)
        Me.pnlMIB.Controls.Add(Me.btnRemove)
        Me.pnlMIB.Controls.Add(Me.pnlSettings)
        Me.pnlMIB.Controls.Add(Me.trvMIB)
        Me.pnlMIB.Controls.Add(Me.MyPanel23)
        Me.pnlMIB.Curvature = 2
        Me.pnlMIB.CurveMode = MyControls.CornerCurveMode.BothTopRound
        Me.pnlMIB.Location = New System.Drawing.Point(305, 0)
        Me.pnlMIB.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.pnlMIB.Name = "pnlMIB"
        Me.pnlMIB.PreventMouseWheelScroll = False
        Me.pnlMIB.Size = New System.Drawing.Size(679, 622)
        Me.pnlMIB.TabIndex = 1
        Me.pnlMIB.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlMIB.TextMarginHorizontal = 0
        Me.pnlMIB.TextMarginVertical = 0
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpen.Location = New System.Drawing.Point(418, 589)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(75, 23)
        Me.btnOpen.TabIndex = 24
        Me.btnOpen.Text = "Open"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'spbSave
        '
        Me.spbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spbSave.AutoSize = True
        Me.spbSave.ContextMenuStrip = Me.cmsSave
        Me.spbSave.Location = New System.Drawing.Point(580, 589)
        Me.spbSave.Name = "spbSave"
        Me.spbSave.Size = New System.Drawing.Size(85, 23)
        Me.spbSave.TabIndex = 23
        Me.spbSave.Text = "Save"
        Me.spbSave.UseVisualStyleBackColor = True
        '
        'cmsSave
        '
        Me.cmsSave.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMIB, Me.tsmiSMI, Me.ToolStripSeparator1, Me.tsmiSaveMfrConfFile})
        Me.cmsSave.Name = "cmsSave"
        Me.cmsSave.ShowImageMargin = False
        Me.cmsSave.ShowItemToolTips = False
        Me.cmsSave.Size = New System.Drawing.Size(127, 76)
        '
        'tsmiMIB
        '
        Me.tsmiMIB.Name = "tsmiMIB"
        Me.tsmiMIB.Size = New System.Drawing.Size(126, 22)
        Me.tsmiMIB.Text = "MIB Files"
        '
        'tsmiSMI
        '
        Me.tsmiSMI.Name = "tsmiSMI"
        Me.tsmiSMI.Size = New System.Drawing.Size(126, 22)
        Me.tsmiSMI.Text = "SMI Files"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(123, 6)
        '
        'tsmiSaveMfrConfFile
        '
        Me.tsmiSaveMfrConfFile.Name = "tsmiSaveMfrConfFile"
        Me.tsmiSaveMfrConfFile.Size = New System.Drawing.Size(126, 22)
        Me.tsmiSaveMfrConfFile.Text = "MFR Conf. File"
        '
        'btnCreateNew
        '
        Me.btnCreateNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateNew.Location = New System.Drawing.Point(200, 589)
        Me.btnCreateNew.Name = "btnCreateNew"
        Me.btnCreateNew.Size = New System.Drawing.Size(89, 23)
        Me.btnCreateNew.TabIndex = 22
        Me.btnCreateNew.Text = "Create New"
        Me.btnCreateNew.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Panel1.Location = New System.Drawing.Point(301, 578)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(366, 1)
        Me.Panel1.TabIndex = 20
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(499, 589)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 19
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.Enabled = False
        Me.btnRemove.Location = New System.Drawing.Point(9, 589)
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
        Me.pnlSettings.Controls.Add(Me.txtOID)
        Me.pnlSettings.Controls.Add(Me.Label12)
        Me.pnlSettings.Controls.Add(Me.zpnlFormatOptions)
        Me.pnlSettings.Controls.Add(Me.Label1)
        Me.pnlSettings.Controls.Add(Me.GroupBox1)
        Me.pnlSettings.Controls.Add(Me.cmbFormat)
        Me.pnlSettings.Location = New System.Drawing.Point(301, 32)
        Me.pnlSettings.Name = "pnlSettings"
        Me.pnlSettings.Size = New System.Drawing.Size(366, 357)
        Me.pnlSettings.TabIndex = 17
        Me.pnlSettings.Visible = False
        '
        'txtOID
        '
        Me.txtOID.Location = New System.Drawing.Point(37, 20)
        Me.txtOID.Name = "txtOID"
        Me.txtOID.ReadOnly = True
        Me.txtOID.Size = New System.Drawing.Size(134, 20)
        Me.txtOID.TabIndex = 18
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 13)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "OID"
        '
        'zpnlFormatOptions
        '
        Me.zpnlFormatOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.zpnlFormatOptions.BackColor = System.Drawing.Color.Transparent
        Me.zpnlFormatOptions.Controls.Add(Me.txtTrueCond)
        Me.zpnlFormatOptions.Controls.Add(Me.Label2)
        Me.zpnlFormatOptions.Controls.Add(Me.cmbScale)
        Me.zpnlFormatOptions.Controls.Add(Me.Label5)
        Me.zpnlFormatOptions.Controls.Add(Me.nudOffset)
        Me.zpnlFormatOptions.Controls.Add(Me.Label4)
        Me.zpnlFormatOptions.Location = New System.Drawing.Point(193, 54)
        Me.zpnlFormatOptions.Name = "zpnlFormatOptions"
        Me.zpnlFormatOptions.PanelCount = 3
        Me.zpnlFormatOptions.SelectedIndex = 1
        Me.zpnlFormatOptions.Size = New System.Drawing.Size(170, 46)
        Me.zpnlFormatOptions.TabIndex = 16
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(-3, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Tag = 2
        Me.Label2.Text = "True Condition"
        '
        'cmbScale
        '
        Me.cmbScale.FormattingEnabled = True
        Me.cmbScale.Location = New System.Drawing.Point(80, 0)
        Me.cmbScale.Name = "cmbScale"
        Me.cmbScale.ReadOnly = True
        Me.cmbScale.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.ByString
        Me.cmbScale.Size = New System.Drawing.Size(89, 21)
        Me.cmbScale.TabIndex = 14
        Me.cmbScale.Tag = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(39, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Tag = 1
        Me.Label5.Text = "Offset"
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(39, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Tag = 1
        Me.Label4.Text = "Scale"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Format"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.pnlTrap)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbTrap)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(362, 259)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Trap"
        '
        'pnlTrap
        '
        Me.pnlTrap.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlTrap.Controls.Add(Me.cmbThreshold)
        Me.pnlTrap.Controls.Add(Me.txtThreshold)
        Me.pnlTrap.Controls.Add(Me.nudThreshold)
        Me.pnlTrap.Controls.Add(Me.lnkRemoveIpAddress)
        Me.pnlTrap.Controls.Add(Me.lnkAddIpAddress)
        Me.pnlTrap.Controls.Add(Me.lstIpAddresses)
        Me.pnlTrap.Controls.Add(Me.lblUnit)
        Me.pnlTrap.Controls.Add(Me.Label7)
        Me.pnlTrap.Controls.Add(Me.Label10)
        Me.pnlTrap.Controls.Add(Me.Label8)
        Me.pnlTrap.Controls.Add(Me.nudTrapNumber)
        Me.pnlTrap.Controls.Add(Me.nudTrapGroup)
        Me.pnlTrap.Controls.Add(Me.Label9)
        Me.pnlTrap.Location = New System.Drawing.Point(7, 63)
        Me.pnlTrap.Name = "pnlTrap"
        Me.pnlTrap.Size = New System.Drawing.Size(348, 190)
        Me.pnlTrap.TabIndex = 26
        '
        'cmbThreshold
        '
        Me.cmbThreshold.FormattingEnabled = True
        Me.cmbThreshold.Location = New System.Drawing.Point(124, 18)
        Me.cmbThreshold.Name = "cmbThreshold"
        Me.cmbThreshold.ReadOnly = False
        Me.cmbThreshold.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.ByString
        Me.cmbThreshold.Size = New System.Drawing.Size(160, 21)
        Me.cmbThreshold.TabIndex = 26
        Me.cmbThreshold.Tag = 2
        '
        'txtThreshold
        '
        Me.txtThreshold.Location = New System.Drawing.Point(124, 18)
        Me.txtThreshold.Name = "txtThreshold"
        Me.txtThreshold.Size = New System.Drawing.Size(160, 20)
        Me.txtThreshold.TabIndex = 17
        Me.txtThreshold.Tag = 0
        '
        'nudThreshold
        '
        Me.nudThreshold.Location = New System.Drawing.Point(124, 18)
        Me.nudThreshold.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.nudThreshold.Minimum = New Decimal(New Integer() {1, 0, 0, 655360})
        Me.nudThreshold.Name = "nudThreshold"
        Me.nudThreshold.Size = New System.Drawing.Size(160, 20)
        Me.nudThreshold.TabIndex = 18
        Me.nudThreshold.Tag = 1
        Me.nudThreshold.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lnkRemoveIpAddress
        '
        Me.lnkRemoveIpAddress.AutoSize = True
        Me.lnkRemoveIpAddress.Enabled = False
        Me.lnkRemoveIpAddress.Location = New System.Drawing.Point(237, 59)
        Me.lnkRemoveIpAddress.Name = "lnkRemoveIpAddress"
        Me.lnkRemoveIpAddress.Size = New System.Drawing.Size(47, 13)
        Me.lnkRemoveIpAddress.TabIndex = 29
        Me.lnkRemoveIpAddress.TabStop = True
        Me.lnkRemoveIpAddress.Text = "Remove"
        '
        'lnkAddIpAddress
        '
        Me.lnkAddIpAddress.AutoSize = True
        Me.lnkAddIpAddress.Location = New System.Drawing.Point(205, 59)
        Me.lnkAddIpAddress.Name = "lnkAddIpAddress"
        Me.lnkAddIpAddress.Size = New System.Drawing.Size(26, 13)
        Me.lnkAddIpAddress.TabIndex = 28
        Me.lnkAddIpAddress.TabStop = True
        Me.lnkAddIpAddress.Text = "Add"
        '
        'lstIpAddresses
        '
        Me.lstIpAddresses.FormattingEnabled = True
        Me.lstIpAddresses.Location = New System.Drawing.Point(67, 75)
        Me.lstIpAddresses.Name = "lstIpAddresses"
        Me.lstIpAddresses.Size = New System.Drawing.Size(217, 56)
        Me.lstIpAddresses.TabIndex = 27
        '
        'lblUnit
        '
        Me.lblUnit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Location = New System.Drawing.Point(287, 21)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(36, 13)
        Me.lblUnit.TabIndex = 26
        Me.lblUnit.Text = "lblUnit"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(64, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Threshold"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(183, 155)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Number"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(64, 59)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Destination IP Addresses"
        '
        'nudTrapNumber
        '
        Me.nudTrapNumber.Location = New System.Drawing.Point(233, 153)
        Me.nudTrapNumber.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudTrapNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTrapNumber.Name = "nudTrapNumber"
        Me.nudTrapNumber.Size = New System.Drawing.Size(51, 20)
        Me.nudTrapNumber.TabIndex = 23
        Me.nudTrapNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudTrapGroup
        '
        Me.nudTrapGroup.Location = New System.Drawing.Point(106, 153)
        Me.nudTrapGroup.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudTrapGroup.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTrapGroup.Name = "nudTrapGroup"
        Me.nudTrapGroup.Size = New System.Drawing.Size(51, 20)
        Me.nudTrapGroup.TabIndex = 19
        Me.nudTrapGroup.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(64, 155)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Group"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(71, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Enable"
        '
        'cmbTrap
        '
        Me.cmbTrap.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmbTrap.FormattingEnabled = True
        Me.cmbTrap.Items.AddRange(New Object() {"NO", "YES"})
        Me.cmbTrap.Location = New System.Drawing.Point(117, 30)
        Me.cmbTrap.Name = "cmbTrap"
        Me.cmbTrap.ReadOnly = True
        Me.cmbTrap.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.ByString
        Me.cmbTrap.Size = New System.Drawing.Size(45, 21)
        Me.cmbTrap.TabIndex = 16
        Me.cmbTrap.Text = "NO"
        '
        'cmbFormat
        '
        Me.cmbFormat.FormattingEnabled = True
        Me.cmbFormat.Items.AddRange(New Object() {"OCTET STRING", "INTEGER", "BOOLEAN"})
        Me.cmbFormat.Location = New System.Drawing.Point(52, 55)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.ReadOnly = True
        Me.cmbFormat.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.ByString
        Me.cmbFormat.Size = New System.Drawing.Size(119, 21)
        Me.cmbFormat.TabIndex = 2
        Me.cmbFormat.Visible = False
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
        Me.trvMIB.Size = New System.Drawing.Size(280, 547)
        Me.trvMIB.TabIndex = 13
        '
        'MyPanel23
        '
        Me.MyPanel23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel23.BackColor = System.Drawing.Color.LightYellow
        Me.MyPanel23.BackColor2 = System.Drawing.Color.Khaki
        Me.MyPanel23.BlendFactor = 1.0!
        Me.MyPanel23.BlendPosition = 0.5!
        Me.MyPanel23.BorderColor = System.Drawing.Color.SteelBlue
        Me.MyPanel23.CurveMode = MyControls.CornerCurveMode.BothTopRound
        Me.MyPanel23.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.MyPanel23.Location = New System.Drawing.Point(1, 1)
        Me.MyPanel23.Name = "MyPanel23"
        Me.MyPanel23.PreventMouseWheelScroll = False
        Me.MyPanel23.Size = New System.Drawing.Size(677, 21)
        Me.MyPanel23.TabIndex = 12
        Me.MyPanel23.Text = "MIB"
        Me.MyPanel23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel23.TextMarginHorizontal = 0
        Me.MyPanel23.TextMarginVertical = 0
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'MibCompilerPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "MibCompilerPanel"
        Me.Size = New System.Drawing.Size(1002, 640)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.MyPanel21.ResumeLayout(False)
        Me.pnlMIB.ResumeLayout(False)
        Me.pnlMIB.PerformLayout()
        Me.cmsSave.ResumeLayout(False)
        Me.pnlSettings.ResumeLayout(False)
        Me.pnlSettings.PerformLayout()
        Me.zpnlFormatOptions.ResumeLayout(False)
        Me.zpnlFormatOptions.PerformLayout()
        CType(Me.nudOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlTrap.ResumeLayout(False)
        Me.pnlTrap.PerformLayout()
        CType(Me.nudThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTrapNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTrapGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents MyPanel21 As MyControls.MyPanel
    Friend WithEvents trvMenu As TreeView
    Friend WithEvents MyPanel24 As MyControls.MyPanel
    Friend WithEvents pnlMIB As MyControls.MyPanel
    Friend WithEvents btnOpen As Button
    Friend WithEvents spbSave As MyControls.SplitButton
    Friend WithEvents btnCreateNew As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnApply As Button
    Friend WithEvents btnRemove As Button
    Friend WithEvents pnlSettings As Panel
    Friend WithEvents txtOID As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents pnlTrap As Panel
    Friend WithEvents lblUnit As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtThreshold As TextBox
    Friend WithEvents nudThreshold As NumericUpDown
    Friend WithEvents cmbThreshold As MyControls.ReadOnlyComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents nudTrapNumber As NumericUpDown
    Friend WithEvents nudTrapGroup As NumericUpDown
    Friend WithEvents Label9 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents cmbTrap As MyControls.ReadOnlyComboBox
    Friend WithEvents trvMIB As TreeView
    Friend WithEvents MyPanel23 As MyControls.MyPanel
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents cmsSave As ContextMenuStrip
    Friend WithEvents tsmiMIB As ToolStripMenuItem
    Friend WithEvents tsmiSMI As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsmiSaveMfrConfFile As ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ErrorProvider1 As ErrorProvider
    Friend WithEvents lnkRemoveIpAddress As LinkLabel
    Friend WithEvents lnkAddIpAddress As LinkLabel
    Friend WithEvents lstIpAddresses As ListBox
    Friend WithEvents zpnlFormatOptions As MyControls.ZPanel
    Friend WithEvents txtTrueCond As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbScale As MyControls.ReadOnlyComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents nudOffset As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbFormat As MyControls.ReadOnlyComboBox
End Class
