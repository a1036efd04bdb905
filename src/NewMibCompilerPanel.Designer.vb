<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewMibCompilerPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewMibCompilerPanel))
        Me.cmsSave = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiMIB = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAccess = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtUnit = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.trvMIB = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtScale = New System.Windows.Forms.TextBox()
        Me.lblScale = New System.Windows.Forms.Label()
        Me.txtSyntax = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtOID = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabControl = New MyControls.MyTabControl()
        Me.FaTabStripItem1 = New MyControls.MyTabControl.MyTabPage()
        Me.TabStrip1 = New MyControls.MyTabControl()
        Me.TabStripItem1 = New MyControls.MyTabControl.MyTabPage()
        Me.btnGenerateMib = New System.Windows.Forms.Button()
        Me.pnlMibNodeDetails = New System.Windows.Forms.Panel()
        Me.TabStripItem2 = New MyControls.MyTabControl.MyTabPage()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.pnlTrapService = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.chkTrapServiceEnable = New System.Windows.Forms.CheckBox()
        Me.btnRemoveIpAddress = New System.Windows.Forms.Button()
        Me.btnAddIpAddress = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MyPanel2 = New MyControls.MyPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbRemoveTrapNode = New System.Windows.Forms.ToolStripButton()
        Me.trvTrap = New System.Windows.Forms.TreeView()
        Me.MyPanel3 = New MyControls.MyPanel()
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.trvTrapMib = New System.Windows.Forms.TreeView()
        Me.MyPanel24 = New MyControls.MyPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkTrapEnable = New System.Windows.Forms.CheckBox()
        Me.pnlTrap = New System.Windows.Forms.Panel()
        Me.cmbThreshold = New MyControls.ReadOnlyComboBox()
        Me.txtThreshold = New System.Windows.Forms.TextBox()
        Me.nudThreshold = New System.Windows.Forms.NumericUpDown()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.nudTrapNumber = New System.Windows.Forms.NumericUpDown()
        Me.nudTrapGroup = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lstIpAddresses = New System.Windows.Forms.ListBox()
        Me.pnlTrapServiceState = New MyControls.MyPanel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.cmsSave.SuspendLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStrip1.SuspendLayout()
        Me.TabStripItem1.SuspendLayout()
        Me.pnlMibNodeDetails.SuspendLayout()
        Me.TabStripItem2.SuspendLayout()
        Me.pnlTrapService.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.MyPanel2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.pnlTrap.SuspendLayout()
        CType(Me.nudThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTrapNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTrapGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmsSave
        '
        Me.cmsSave.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMIB, Me.tsmiSMI})
        Me.cmsSave.Name = "cmsSave"
        Me.cmsSave.ShowImageMargin = False
        Me.cmsSave.ShowItemToolTips = False
        Me.cmsSave.Size = New System.Drawing.Size(113, 48)
        '
        'tsmiMIB
        '
        Me.tsmiMIB.Name = "tsmiMIB"
        Me.tsmiMIB.Size = New System.Drawing.Size(112, 22)
        Me.tsmiMIB.Text = "Text format"
        '
        'tsmiSMI
        '
        Me.tsmiSMI.Name = "tsmiSMI"
        Me.tsmiSMI.Size = New System.Drawing.Size(112, 22)
        Me.tsmiSMI.Text = "XML format"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(60, 145)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.Size = New System.Drawing.Size(90, 20)
        Me.txtDescription.TabIndex = 33
        Me.txtDescription.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(-3, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Description"
        '
        'txtAccess
        '
        Me.txtAccess.Location = New System.Drawing.Point(60, 93)
        Me.txtAccess.Name = "txtAccess"
        Me.txtAccess.ReadOnly = True
        Me.txtAccess.Size = New System.Drawing.Size(90, 20)
        Me.txtAccess.TabIndex = 31
        Me.txtAccess.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(-3, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Access"
        '
        'txtUnit
        '
        Me.txtUnit.Location = New System.Drawing.Point(60, 119)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.ReadOnly = True
        Me.txtUnit.Size = New System.Drawing.Size(90, 20)
        Me.txtUnit.TabIndex = 29
        Me.txtUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(-3, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Unit"
        '
        'trvMIB
        '
        Me.trvMIB.AllowDrop = True
        Me.trvMIB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvMIB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.trvMIB.HideSelection = False
        Me.trvMIB.ImageIndex = 0
        Me.trvMIB.ImageList = Me.ImageList1
        Me.trvMIB.Location = New System.Drawing.Point(6, 6)
        Me.trvMIB.Name = "trvMIB"
        Me.trvMIB.SelectedImageIndex = 0
        Me.trvMIB.Size = New System.Drawing.Size(377, 543)
        Me.trvMIB.TabIndex = 14
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "tree.png")
        Me.ImageList1.Images.SetKeyName(1, "Closed Folder16.png")
        Me.ImageList1.Images.SetKeyName(2, "Open Folder16.png")
        Me.ImageList1.Images.SetKeyName(3, "leaf.png")
        Me.ImageList1.Images.SetKeyName(4, "leaf_warning.png")
        '
        'txtScale
        '
        Me.txtScale.Location = New System.Drawing.Point(161, 19)
        Me.txtScale.Name = "txtScale"
        Me.txtScale.ReadOnly = True
        Me.txtScale.Size = New System.Drawing.Size(70, 20)
        Me.txtScale.TabIndex = 24
        Me.txtScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblScale
        '
        Me.lblScale.AutoSize = True
        Me.lblScale.Location = New System.Drawing.Point(158, 3)
        Me.lblScale.Name = "lblScale"
        Me.lblScale.Size = New System.Drawing.Size(34, 13)
        Me.lblScale.TabIndex = 23
        Me.lblScale.Text = "Scale"
        '
        'txtSyntax
        '
        Me.txtSyntax.Location = New System.Drawing.Point(60, 67)
        Me.txtSyntax.Name = "txtSyntax"
        Me.txtSyntax.ReadOnly = True
        Me.txtSyntax.Size = New System.Drawing.Size(90, 20)
        Me.txtSyntax.TabIndex = 22
        Me.txtSyntax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-3, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Syntax"
        '
        'txtOID
        '
        Me.txtOID.Location = New System.Drawing.Point(0, 19)
        Me.txtOID.Name = "txtOID"
        Me.txtOID.ReadOnly = True
        Me.txtOID.Size = New System.Drawing.Size(150, 20)
        Me.txtOID.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(-3, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "OID"
        '
        'TabControl
        '
        Me.TabControl.Alignment = MyControls.MyTabControl.MyTabControlAlignment.Top
        Me.TabControl.AlwaysShowClose = False
        Me.TabControl.AlwaysShowMenuGlyph = False
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabControl.BarColor = System.Drawing.Color.LightYellow
        Me.TabControl.BarColor2 = System.Drawing.Color.Khaki
        Me.TabControl.BarForeColor = System.Drawing.SystemColors.WindowText
        Me.TabControl.BarGradient = True
        Me.TabControl.BarSelectedForeColor = System.Drawing.SystemColors.WindowText
        Me.TabControl.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TabControl.CloseButtonBehavior = MyControls.MyTabControl.CloseButtonFunction.AllTabs
        Me.TabControl.CloseButtonEnabled = True
        Me.TabControl.DrawPageBars = False
        Me.TabControl.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TabControl.ImageList = Nothing
        Me.TabControl.ImageSize = New System.Drawing.Size(10, 10)
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = -1
        Me.TabControl.SelectedTabColor = System.Drawing.SystemColors.ControlLightLight
        Me.TabControl.SelectedTabColor2 = System.Drawing.SystemColors.Window
        Me.TabControl.Size = New System.Drawing.Size(350, 200)
        Me.TabControl.TabColor = System.Drawing.SystemColors.ControlLightLight
        Me.TabControl.TabIndex = 0
        Me.TabControl.TabItemPadding = 3
        Me.TabControl.Text = "FaTabStrip1"
        '
        'FaTabStripItem1
        '
        Me.FaTabStripItem1.CanClose = False
        Me.FaTabStripItem1.ImageIndex = -1
        Me.FaTabStripItem1.IsDrawn = True
        Me.FaTabStripItem1.Name = "FaTabStripItem1"
        Me.FaTabStripItem1.Selected = True
        Me.FaTabStripItem1.Size = New System.Drawing.Size(995, 594)
        Me.FaTabStripItem1.TabIndex = 0
        Me.FaTabStripItem1.Title = "Main"
        '
        'TabStrip1
        '
        Me.TabStrip1.Alignment = MyControls.MyTabControl.MyTabControlAlignment.Top
        Me.TabStrip1.AlwaysShowClose = False
        Me.TabStrip1.AlwaysShowMenuGlyph = False
        Me.TabStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabStrip1.BarColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabStrip1.BarColor2 = System.Drawing.Color.Khaki
        Me.TabStrip1.BarForeColor = System.Drawing.Color.White
        Me.TabStrip1.BarSelectedForeColor = System.Drawing.Color.Black
        Me.TabStrip1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TabStrip1.CloseButtonBehavior = MyControls.MyTabControl.CloseButtonFunction.AllTabs
        Me.TabStrip1.CloseButtonEnabled = True
        Me.TabStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabStrip1.DrawBarBorder = False
        Me.TabStrip1.DrawPageBars = False
        Me.TabStrip1.DrawPageBorder = False
        Me.TabStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabStrip1.ImageList = Nothing
        Me.TabStrip1.ImageSize = New System.Drawing.Size(10, 10)
        Me.TabStrip1.Items.AddRange(New MyControls.MyTabControl.MyTabPage() {Me.TabStripItem1, Me.TabStripItem2})
        Me.TabStrip1.Location = New System.Drawing.Point(3, 3)
        Me.TabStrip1.Name = "TabStrip1"
        Me.TabStrip1.SelectedIndex = 0
        Me.TabStrip1.SelectedItem = Me.TabStripItem1
        Me.TabStrip1.SelectedTabColor = System.Drawing.SystemColors.Control
        Me.TabStrip1.SelectedTabColor2 = System.Drawing.SystemColors.Window
        Me.TabStrip1.Size = New System.Drawing.Size(991, 612)
        Me.TabStrip1.TabColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabStrip1.TabIndex = 2
        Me.TabStrip1.TabItemPadding = 3
        Me.TabStrip1.Text = "FaTabStrip1"
        '
        'TabStripItem1
        '
        Me.TabStripItem1.BackColor = System.Drawing.SystemColors.Control
        Me.TabStripItem1.CanClose = False
        Me.TabStripItem1.Controls.Add(Me.btnGenerateMib)
        Me.TabStripItem1.Controls.Add(Me.pnlMibNodeDetails)
        Me.TabStripItem1.Controls.Add(Me.trvMIB)
        Me.TabStripItem1.ImageIndex = -1
        Me.TabStripItem1.IsDrawn = True
        Me.TabStripItem1.Name = "TabStripItem1"
        Me.TabStripItem1.Selected = True
        Me.TabStripItem1.Size = New System.Drawing.Size(991, 587)
        Me.TabStripItem1.TabIndex = 0
        Me.TabStripItem1.Title = "MIB"
        '
        'btnGenerateMib
        '
        Me.btnGenerateMib.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGenerateMib.Location = New System.Drawing.Point(273, 557)
        Me.btnGenerateMib.Name = "btnGenerateMib"
        Me.btnGenerateMib.Size = New System.Drawing.Size(110, 23)
        Me.btnGenerateMib.TabIndex = 0
        Me.btnGenerateMib.Text = "Generate MIB File"
        Me.btnGenerateMib.UseVisualStyleBackColor = True
        '
        'pnlMibNodeDetails
        '
        Me.pnlMibNodeDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMibNodeDetails.Controls.Add(Me.Label12)
        Me.pnlMibNodeDetails.Controls.Add(Me.Label3)
        Me.pnlMibNodeDetails.Controls.Add(Me.txtUnit)
        Me.pnlMibNodeDetails.Controls.Add(Me.txtScale)
        Me.pnlMibNodeDetails.Controls.Add(Me.txtOID)
        Me.pnlMibNodeDetails.Controls.Add(Me.Label4)
        Me.pnlMibNodeDetails.Controls.Add(Me.txtDescription)
        Me.pnlMibNodeDetails.Controls.Add(Me.lblScale)
        Me.pnlMibNodeDetails.Controls.Add(Me.Label1)
        Me.pnlMibNodeDetails.Controls.Add(Me.txtAccess)
        Me.pnlMibNodeDetails.Controls.Add(Me.Label5)
        Me.pnlMibNodeDetails.Controls.Add(Me.txtSyntax)
        Me.pnlMibNodeDetails.Location = New System.Drawing.Point(404, 6)
        Me.pnlMibNodeDetails.Name = "pnlMibNodeDetails"
        Me.pnlMibNodeDetails.Size = New System.Drawing.Size(584, 166)
        Me.pnlMibNodeDetails.TabIndex = 36
        Me.pnlMibNodeDetails.Visible = False
        '
        'TabStripItem2
        '
        Me.TabStripItem2.BackColor = System.Drawing.SystemColors.Control
        Me.TabStripItem2.CanClose = False
        Me.TabStripItem2.Controls.Add(Me.btnApply)
        Me.TabStripItem2.Controls.Add(Me.pnlTrapService)
        Me.TabStripItem2.ImageIndex = -1
        Me.TabStripItem2.IsDrawn = True
        Me.TabStripItem2.Name = "TabStripItem2"
        Me.TabStripItem2.Size = New System.Drawing.Size(991, 587)
        Me.TabStripItem2.TabIndex = 1
        Me.TabStripItem2.Title = "Trap Service"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(894, 554)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 325
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'pnlTrapService
        '
        Me.pnlTrapService.Controls.Add(Me.ToolStrip2)
        Me.pnlTrapService.Controls.Add(Me.chkTrapServiceEnable)
        Me.pnlTrapService.Controls.Add(Me.btnRemoveIpAddress)
        Me.pnlTrapService.Controls.Add(Me.btnAddIpAddress)
        Me.pnlTrapService.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlTrapService.Controls.Add(Me.Panel1)
        Me.pnlTrapService.Controls.Add(Me.chkTrapEnable)
        Me.pnlTrapService.Controls.Add(Me.pnlTrap)
        Me.pnlTrapService.Controls.Add(Me.Label8)
        Me.pnlTrapService.Controls.Add(Me.lstIpAddresses)
        Me.pnlTrapService.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTrapService.Location = New System.Drawing.Point(0, 0)
        Me.pnlTrapService.Name = "pnlTrapService"
        Me.pnlTrapService.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlTrapService.Size = New System.Drawing.Size(991, 587)
        Me.pnlTrapService.TabIndex = 320
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.Silver
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbOpen})
        Me.ToolStrip2.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(987, 25)
        Me.ToolStrip2.TabIndex = 328
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Enabled = False
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Margin = New System.Windows.Forms.Padding(3, 1, 0, 2)
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(23, 22)
        Me.tsbSave.Text = "ToolStripButton1"
        Me.tsbSave.ToolTipText = "Save Trap Service Configuration"
        '
        'tsbOpen
        '
        Me.tsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpen.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpen.Text = "ToolStripButton1"
        Me.tsbOpen.ToolTipText = "Open Trap Service Configuration"
        '
        'chkTrapServiceEnable
        '
        Me.chkTrapServiceEnable.AutoSize = True
        Me.chkTrapServiceEnable.Location = New System.Drawing.Point(23, 34)
        Me.chkTrapServiceEnable.Name = "chkTrapServiceEnable"
        Me.chkTrapServiceEnable.Size = New System.Drawing.Size(123, 17)
        Me.chkTrapServiceEnable.TabIndex = 326
        Me.chkTrapServiceEnable.Text = "Trap Service Enable"
        Me.chkTrapServiceEnable.UseVisualStyleBackColor = True
        '
        'btnRemoveIpAddress
        '
        Me.btnRemoveIpAddress.Enabled = False
        Me.btnRemoveIpAddress.Location = New System.Drawing.Point(447, 71)
        Me.btnRemoveIpAddress.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRemoveIpAddress.Name = "btnRemoveIpAddress"
        Me.btnRemoveIpAddress.Size = New System.Drawing.Size(55, 21)
        Me.btnRemoveIpAddress.TabIndex = 327
        Me.btnRemoveIpAddress.Text = "Remove"
        Me.btnRemoveIpAddress.UseVisualStyleBackColor = True
        '
        'btnAddIpAddress
        '
        Me.btnAddIpAddress.Location = New System.Drawing.Point(447, 49)
        Me.btnAddIpAddress.Name = "btnAddIpAddress"
        Me.btnAddIpAddress.Size = New System.Drawing.Size(55, 21)
        Me.btnAddIpAddress.TabIndex = 326
        Me.btnAddIpAddress.Text = "Add"
        Me.btnAddIpAddress.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MyPanel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MyPanel1, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(23, 147)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(673, 428)
        Me.TableLayoutPanel1.TabIndex = 323
        '
        'MyPanel2
        '
        Me.MyPanel2.BlendFactor = 1.0!
        Me.MyPanel2.BlendPosition = 0.5!
        Me.MyPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel2.BorderWidth = 1.0!
        Me.MyPanel2.Controls.Add(Me.ToolStrip1)
        Me.MyPanel2.Controls.Add(Me.trvTrap)
        Me.MyPanel2.Controls.Add(Me.MyPanel3)
        Me.MyPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel2.Location = New System.Drawing.Point(339, 0)
        Me.MyPanel2.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.MyPanel2.PreventMouseWheelScroll = False
        Me.MyPanel2.Size = New System.Drawing.Size(334, 428)
        Me.MyPanel2.TabIndex = 1
        Me.MyPanel2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel2.TextMarginHorizontal = 0
        Me.MyPanel2.TextMarginVertical = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Silver
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRemoveTrapNode})
        Me.ToolStrip1.Location = New System.Drawing.Point(1, 22)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(332, 25)
        Me.ToolStrip1.TabIndex = 323
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbRemoveTrapNode
        '
        Me.tsbRemoveTrapNode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRemoveTrapNode.Enabled = False
        Me.tsbRemoveTrapNode.Image = CType(resources.GetObject("tsbRemoveTrapNode.Image"), System.Drawing.Image)
        Me.tsbRemoveTrapNode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRemoveTrapNode.Name = "tsbRemoveTrapNode"
        Me.tsbRemoveTrapNode.Size = New System.Drawing.Size(23, 22)
        Me.tsbRemoveTrapNode.Text = "ToolStripButton1"
        Me.tsbRemoveTrapNode.ToolTipText = "Remove Trap node"
        '
        'trvTrap
        '
        Me.trvTrap.AllowDrop = True
        Me.trvTrap.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trvTrap.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.trvTrap.HideSelection = False
        Me.trvTrap.ImageIndex = 0
        Me.trvTrap.ImageList = Me.ImageList1
        Me.trvTrap.Location = New System.Drawing.Point(3, 48)
        Me.trvTrap.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.trvTrap.Name = "trvTrap"
        Me.trvTrap.SelectedImageIndex = 0
        Me.trvTrap.Size = New System.Drawing.Size(328, 377)
        Me.trvTrap.TabIndex = 322
        '
        'MyPanel3
        '
        Me.MyPanel3.BackColor = System.Drawing.Color.DimGray
        Me.MyPanel3.BackColor2 = System.Drawing.Color.Khaki
        Me.MyPanel3.BlendFactor = 1.0!
        Me.MyPanel3.BlendPosition = 0.5!
        Me.MyPanel3.BorderColor = System.Drawing.Color.DimGray
        Me.MyPanel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel3.BorderWidth = 1.0!
        Me.MyPanel3.CurveMode = MyControls.CornerCurveMode.None
        Me.MyPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel3.ForeColor = System.Drawing.Color.White
        Me.MyPanel3.Location = New System.Drawing.Point(1, 1)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.PreventMouseWheelScroll = False
        Me.MyPanel3.Size = New System.Drawing.Size(332, 21)
        Me.MyPanel3.TabIndex = 13
        Me.MyPanel3.Text = "Trap Tree"
        Me.MyPanel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel3.TextMarginHorizontal = 3
        Me.MyPanel3.TextMarginVertical = 0
        '
        'MyPanel1
        '
        Me.MyPanel1.BlendFactor = 1.0!
        Me.MyPanel1.BlendPosition = 0.5!
        Me.MyPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel1.BorderWidth = 1.0!
        Me.MyPanel1.Controls.Add(Me.trvTrapMib)
        Me.MyPanel1.Controls.Add(Me.MyPanel24)
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel1.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(333, 428)
        Me.MyPanel1.TabIndex = 0
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel1.TextMarginHorizontal = 0
        Me.MyPanel1.TextMarginVertical = 0
        '
        'trvTrapMib
        '
        Me.trvTrapMib.AllowDrop = True
        Me.trvTrapMib.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trvTrapMib.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.trvTrapMib.HideSelection = False
        Me.trvTrapMib.ImageIndex = 0
        Me.trvTrapMib.ImageList = Me.ImageList1
        Me.trvTrapMib.Location = New System.Drawing.Point(3, 24)
        Me.trvTrapMib.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.trvTrapMib.Name = "trvTrapMib"
        Me.trvTrapMib.SelectedImageIndex = 0
        Me.trvTrapMib.Size = New System.Drawing.Size(327, 401)
        Me.trvTrapMib.TabIndex = 321
        '
        'MyPanel24
        '
        Me.MyPanel24.BackColor = System.Drawing.Color.DimGray
        Me.MyPanel24.BackColor2 = System.Drawing.Color.Khaki
        Me.MyPanel24.BlendFactor = 1.0!
        Me.MyPanel24.BlendPosition = 0.5!
        Me.MyPanel24.BorderColor = System.Drawing.Color.DimGray
        Me.MyPanel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel24.BorderWidth = 1.0!
        Me.MyPanel24.CurveMode = MyControls.CornerCurveMode.None
        Me.MyPanel24.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel24.ForeColor = System.Drawing.Color.White
        Me.MyPanel24.Location = New System.Drawing.Point(1, 1)
        Me.MyPanel24.Name = "MyPanel24"
        Me.MyPanel24.PreventMouseWheelScroll = False
        Me.MyPanel24.Size = New System.Drawing.Size(331, 21)
        Me.MyPanel24.TabIndex = 13
        Me.MyPanel24.Text = "MIB Tree"
        Me.MyPanel24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel24.TextMarginHorizontal = 3
        Me.MyPanel24.TextMarginVertical = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(23, 132)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(944, 1)
        Me.Panel1.TabIndex = 320
        '
        'chkTrapEnable
        '
        Me.chkTrapEnable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTrapEnable.AutoSize = True
        Me.chkTrapEnable.Location = New System.Drawing.Point(738, 147)
        Me.chkTrapEnable.Name = "chkTrapEnable"
        Me.chkTrapEnable.Size = New System.Drawing.Size(140, 17)
        Me.chkTrapEnable.TabIndex = 319
        Me.chkTrapEnable.Text = "Enable Trap for this field"
        Me.chkTrapEnable.UseVisualStyleBackColor = True
        Me.chkTrapEnable.Visible = False
        '
        'pnlTrap
        '
        Me.pnlTrap.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTrap.Controls.Add(Me.cmbThreshold)
        Me.pnlTrap.Controls.Add(Me.txtThreshold)
        Me.pnlTrap.Controls.Add(Me.nudThreshold)
        Me.pnlTrap.Controls.Add(Me.lblUnit)
        Me.pnlTrap.Controls.Add(Me.Label7)
        Me.pnlTrap.Controls.Add(Me.Label10)
        Me.pnlTrap.Controls.Add(Me.nudTrapNumber)
        Me.pnlTrap.Controls.Add(Me.nudTrapGroup)
        Me.pnlTrap.Controls.Add(Me.Label9)
        Me.pnlTrap.Location = New System.Drawing.Point(738, 190)
        Me.pnlTrap.Name = "pnlTrap"
        Me.pnlTrap.Size = New System.Drawing.Size(217, 65)
        Me.pnlTrap.TabIndex = 318
        Me.pnlTrap.Visible = False
        '
        'cmbThreshold
        '
        Me.cmbThreshold.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmbThreshold.FormattingEnabled = True
        Me.cmbThreshold.Location = New System.Drawing.Point(0, 16)
        Me.cmbThreshold.Name = "cmbThreshold"
        Me.cmbThreshold.ReadOnly = False
        Me.cmbThreshold.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.Text
        Me.cmbThreshold.Size = New System.Drawing.Size(175, 21)
        Me.cmbThreshold.TabIndex = 26
        Me.cmbThreshold.Tag = 2
        '
        'txtThreshold
        '
        Me.txtThreshold.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtThreshold.Location = New System.Drawing.Point(0, 16)
        Me.txtThreshold.Name = "txtThreshold"
        Me.txtThreshold.Size = New System.Drawing.Size(175, 20)
        Me.txtThreshold.TabIndex = 17
        Me.txtThreshold.Tag = 0
        '
        'nudThreshold
        '
        Me.nudThreshold.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nudThreshold.Location = New System.Drawing.Point(0, 16)
        Me.nudThreshold.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.nudThreshold.Minimum = New Decimal(New Integer() {1, 0, 0, 655360})
        Me.nudThreshold.Name = "nudThreshold"
        Me.nudThreshold.Size = New System.Drawing.Size(175, 20)
        Me.nudThreshold.TabIndex = 18
        Me.nudThreshold.Tag = 1
        Me.nudThreshold.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblUnit
        '
        Me.lblUnit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Location = New System.Drawing.Point(181, 19)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(36, 13)
        Me.lblUnit.TabIndex = 26
        Me.lblUnit.Text = "lblUnit"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(-3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Threshold"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(116, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Number"
        '
        'nudTrapNumber
        '
        Me.nudTrapNumber.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nudTrapNumber.Location = New System.Drawing.Point(166, 43)
        Me.nudTrapNumber.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudTrapNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTrapNumber.Name = "nudTrapNumber"
        Me.nudTrapNumber.Size = New System.Drawing.Size(51, 20)
        Me.nudTrapNumber.TabIndex = 23
        Me.nudTrapNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudTrapGroup
        '
        Me.nudTrapGroup.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nudTrapGroup.Location = New System.Drawing.Point(39, 43)
        Me.nudTrapGroup.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudTrapGroup.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTrapGroup.Name = "nudTrapGroup"
        Me.nudTrapGroup.Size = New System.Drawing.Size(51, 20)
        Me.nudTrapGroup.TabIndex = 19
        Me.nudTrapGroup.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(-3, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Group"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(223, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Destination IP Addresses"
        '
        'lstIpAddresses
        '
        Me.lstIpAddresses.FormattingEnabled = True
        Me.lstIpAddresses.Location = New System.Drawing.Point(226, 50)
        Me.lstIpAddresses.Name = "lstIpAddresses"
        Me.lstIpAddresses.Size = New System.Drawing.Size(217, 69)
        Me.lstIpAddresses.TabIndex = 27
        '
        'pnlTrapServiceState
        '
        Me.pnlTrapServiceState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTrapServiceState.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlTrapServiceState.BackColor2 = System.Drawing.Color.DarkGray
        Me.pnlTrapServiceState.BlendFactor = 1.0!
        Me.pnlTrapServiceState.BlendPosition = 0.5!
        Me.pnlTrapServiceState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTrapServiceState.BorderWidth = 1.0!
        Me.pnlTrapServiceState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTrapServiceState.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.pnlTrapServiceState.Location = New System.Drawing.Point(834, 5)
        Me.pnlTrapServiceState.Name = "pnlTrapServiceState"
        Me.pnlTrapServiceState.PreventMouseWheelScroll = False
        Me.pnlTrapServiceState.Size = New System.Drawing.Size(160, 18)
        Me.pnlTrapServiceState.TabIndex = 316
        Me.pnlTrapServiceState.Text = "Trap Service Disabled"
        Me.pnlTrapServiceState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlTrapServiceState.TextMarginHorizontal = 0
        Me.pnlTrapServiceState.TextMarginVertical = 0
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "mib"
        Me.SaveFileDialog1.Filter = "*.mib|*.mib|*.xml|*.xml"
        '
        'NewMibCompilerPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.pnlTrapServiceState)
        Me.Controls.Add(Me.TabStrip1)
        Me.Name = "NewMibCompilerPanel"
        Me.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Size = New System.Drawing.Size(997, 615)
        Me.cmsSave.ResumeLayout(False)
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabStrip1.ResumeLayout(False)
        Me.TabStripItem1.ResumeLayout(False)
        Me.pnlMibNodeDetails.ResumeLayout(False)
        Me.pnlMibNodeDetails.PerformLayout()
        Me.TabStripItem2.ResumeLayout(False)
        Me.pnlTrapService.ResumeLayout(False)
        Me.pnlTrapService.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.MyPanel2.ResumeLayout(False)
        Me.MyPanel2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MyPanel1.ResumeLayout(False)
        Me.pnlTrap.ResumeLayout(False)
        Me.pnlTrap.PerformLayout()
        CType(Me.nudThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTrapNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTrapGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtOID As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtScale As System.Windows.Forms.TextBox
    Friend WithEvents lblScale As System.Windows.Forms.Label
    Friend WithEvents txtSyntax As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents trvMIB As System.Windows.Forms.TreeView
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAccess As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmsSave As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiMIB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl As MyControls.MyTabControl
    Friend FaTabStripItem1 As MyControls.MyTabControl.MyTabPage
    Friend WithEvents TabStrip1 As MyControls.MyTabControl
    Friend TabStripItem1 As MyControls.MyTabControl.MyTabPage
    Friend TabStripItem2 As MyControls.MyTabControl.MyTabPage
    Friend WithEvents pnlTrapService As System.Windows.Forms.Panel
    Friend WithEvents chkTrapEnable As System.Windows.Forms.CheckBox
    Friend WithEvents pnlTrap As System.Windows.Forms.Panel
    Friend WithEvents cmbThreshold As MyControls.ReadOnlyComboBox
    Friend WithEvents txtThreshold As System.Windows.Forms.TextBox
    Friend WithEvents nudThreshold As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nudTrapNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudTrapGroup As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lstIpAddresses As System.Windows.Forms.ListBox
    Friend WithEvents pnlTrapServiceState As MyControls.MyPanel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents trvTrapMib As System.Windows.Forms.TreeView
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MyPanel1 As MyControls.MyPanel
    Friend WithEvents MyPanel24 As MyControls.MyPanel
    Friend WithEvents MyPanel2 As MyControls.MyPanel
    Friend WithEvents MyPanel3 As MyControls.MyPanel
    Friend WithEvents trvTrap As System.Windows.Forms.TreeView
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnRemoveIpAddress As System.Windows.Forms.Button
    Friend WithEvents btnAddIpAddress As System.Windows.Forms.Button
    Friend WithEvents pnlMibNodeDetails As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbRemoveTrapNode As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkTrapServiceEnable As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGenerateMib As System.Windows.Forms.Button

End Class
