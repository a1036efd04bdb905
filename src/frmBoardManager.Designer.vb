<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBoardManager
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBoardManager))
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.btnMakeFile = New System.Windows.Forms.Button()
        Me.cmbRef = New MyControls.ReadOnlyComboBox()
        Me.cmbClk = New MyControls.ReadOnlyComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblHS7 = New System.Windows.Forms.Label()
        Me.lblHS1 = New System.Windows.Forms.Label()
        Me.lblHS4 = New System.Windows.Forms.Label()
        Me.lblHS3 = New System.Windows.Forms.Label()
        Me.lblHS5 = New System.Windows.Forms.Label()
        Me.lblHS2 = New System.Windows.Forms.Label()
        Me.lblHS6 = New System.Windows.Forms.Label()
        Me.lblHS0 = New System.Windows.Forms.Label()
        Me.btnLoadFile = New System.Windows.Forms.Button()
        Me.d = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtVersion = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFpgaVersion = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.pnlPorts = New System.Windows.Forms.Panel()
        Me.MyPanel2 = New MyControls.MyPanel()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.pnlPins = New MyControls.MyPanel()
        Me.MyPanel4 = New MyControls.MyPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtOption = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel2.SuspendLayout()
        Me.pnlPins.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(12, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Board Name:"
        '
        'txtName
        '
        Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.Location = New System.Drawing.Point(111, 17)
        Me.txtName.MaxLength = 3
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(34, 20)
        Me.txtName.TabIndex = 0
        Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnMakeFile
        '
        Me.btnMakeFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMakeFile.Location = New System.Drawing.Point(691, 477)
        Me.btnMakeFile.Name = "btnMakeFile"
        Me.btnMakeFile.Size = New System.Drawing.Size(105, 23)
        Me.btnMakeFile.TabIndex = 6
        Me.btnMakeFile.Text = "Save"
        Me.btnMakeFile.UseVisualStyleBackColor = True
        '
        'cmbRef
        '
        Me.cmbRef.FormattingEnabled = True
        Me.cmbRef.Location = New System.Drawing.Point(117, 378)
        Me.cmbRef.Name = "cmbRef"
        Me.cmbRef.ReadOnly = True
        Me.cmbRef.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.StartsWith
        Me.cmbRef.Size = New System.Drawing.Size(125, 21)
        Me.cmbRef.TabIndex = 67
        '
        'cmbClk
        '
        Me.cmbClk.FormattingEnabled = True
        Me.cmbClk.Location = New System.Drawing.Point(117, 340)
        Me.cmbClk.Name = "cmbClk"
        Me.cmbClk.ReadOnly = True
        Me.cmbClk.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.StartsWith
        Me.cmbClk.Size = New System.Drawing.Size(125, 21)
        Me.cmbClk.TabIndex = 66
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(11, 381)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 13)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "10 MHz Reference:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(15, 343)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 13)
        Me.Label18.TabIndex = 54
        Me.Label18.Text = "High Speed Clock:"
        '
        'lblHS7
        '
        Me.lblHS7.AutoSize = True
        Me.lblHS7.ForeColor = System.Drawing.Color.Black
        Me.lblHS7.Location = New System.Drawing.Point(36, 305)
        Me.lblHS7.Name = "lblHS7"
        Me.lblHS7.Size = New System.Drawing.Size(75, 13)
        Me.lblHS7.TabIndex = 53
        Me.lblHS7.Text = "High Speed 7:"
        '
        'lblHS1
        '
        Me.lblHS1.AutoSize = True
        Me.lblHS1.ForeColor = System.Drawing.Color.Black
        Me.lblHS1.Location = New System.Drawing.Point(36, 77)
        Me.lblHS1.Name = "lblHS1"
        Me.lblHS1.Size = New System.Drawing.Size(75, 13)
        Me.lblHS1.TabIndex = 44
        Me.lblHS1.Text = "High Speed 1:"
        '
        'lblHS4
        '
        Me.lblHS4.AutoSize = True
        Me.lblHS4.ForeColor = System.Drawing.Color.Black
        Me.lblHS4.Location = New System.Drawing.Point(36, 191)
        Me.lblHS4.Name = "lblHS4"
        Me.lblHS4.Size = New System.Drawing.Size(75, 13)
        Me.lblHS4.TabIndex = 43
        Me.lblHS4.Text = "High Speed 4:"
        '
        'lblHS3
        '
        Me.lblHS3.AutoSize = True
        Me.lblHS3.ForeColor = System.Drawing.Color.Black
        Me.lblHS3.Location = New System.Drawing.Point(36, 153)
        Me.lblHS3.Name = "lblHS3"
        Me.lblHS3.Size = New System.Drawing.Size(75, 13)
        Me.lblHS3.TabIndex = 42
        Me.lblHS3.Text = "High Speed 3:"
        '
        'lblHS5
        '
        Me.lblHS5.AutoSize = True
        Me.lblHS5.ForeColor = System.Drawing.Color.Black
        Me.lblHS5.Location = New System.Drawing.Point(36, 229)
        Me.lblHS5.Name = "lblHS5"
        Me.lblHS5.Size = New System.Drawing.Size(75, 13)
        Me.lblHS5.TabIndex = 41
        Me.lblHS5.Text = "High Speed 5:"
        '
        'lblHS2
        '
        Me.lblHS2.AutoSize = True
        Me.lblHS2.ForeColor = System.Drawing.Color.Black
        Me.lblHS2.Location = New System.Drawing.Point(36, 115)
        Me.lblHS2.Name = "lblHS2"
        Me.lblHS2.Size = New System.Drawing.Size(75, 13)
        Me.lblHS2.TabIndex = 40
        Me.lblHS2.Text = "High Speed 2:"
        '
        'lblHS6
        '
        Me.lblHS6.AutoSize = True
        Me.lblHS6.ForeColor = System.Drawing.Color.Black
        Me.lblHS6.Location = New System.Drawing.Point(36, 267)
        Me.lblHS6.Name = "lblHS6"
        Me.lblHS6.Size = New System.Drawing.Size(75, 13)
        Me.lblHS6.TabIndex = 39
        Me.lblHS6.Text = "High Speed 6:"
        '
        'lblHS0
        '
        Me.lblHS0.AutoSize = True
        Me.lblHS0.ForeColor = System.Drawing.Color.Black
        Me.lblHS0.Location = New System.Drawing.Point(36, 39)
        Me.lblHS0.Name = "lblHS0"
        Me.lblHS0.Size = New System.Drawing.Size(75, 13)
        Me.lblHS0.TabIndex = 38
        Me.lblHS0.Text = "High Speed 0:"
        '
        'btnLoadFile
        '
        Me.btnLoadFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadFile.Location = New System.Drawing.Point(577, 477)
        Me.btnLoadFile.Name = "btnLoadFile"
        Me.btnLoadFile.Size = New System.Drawing.Size(105, 23)
        Me.btnLoadFile.TabIndex = 5
        Me.btnLoadFile.Text = "Open"
        Me.btnLoadFile.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(87, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 13)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "EK-"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(146, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(12, 13)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "/"
        '
        'txtVersion
        '
        Me.txtVersion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVersion.Location = New System.Drawing.Point(158, 17)
        Me.txtVersion.MaxLength = 4
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(32, 20)
        Me.txtVersion.TabIndex = 1
        Me.txtVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(254, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "FPGA version*"
        '
        'txtFpgaVersion
        '
        Me.txtFpgaVersion.Location = New System.Drawing.Point(336, 17)
        Me.txtFpgaVersion.Name = "txtFpgaVersion"
        Me.txtFpgaVersion.Size = New System.Drawing.Size(52, 20)
        Me.txtFpgaVersion.TabIndex = 2
        Me.txtFpgaVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(12, 477)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(105, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'MyPanel1
        '
        Me.MyPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MyPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel1.BlendFactor = 1.0!
        Me.MyPanel1.BlendPosition = 0.5!
        Me.MyPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel1.Controls.Add(Me.pnlPorts)
        Me.MyPanel1.Controls.Add(Me.MyPanel2)
        Me.MyPanel1.Location = New System.Drawing.Point(12, 53)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(526, 413)
        Me.MyPanel1.TabIndex = 52
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel1.TextMarginHorizontal = 0
        Me.MyPanel1.TextMarginVertical = 0
        '
        'pnlPorts
        '
        Me.pnlPorts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPorts.AutoScroll = True
        Me.pnlPorts.Location = New System.Drawing.Point(1, 22)
        Me.pnlPorts.Name = "pnlPorts"
        Me.pnlPorts.Size = New System.Drawing.Size(524, 390)
        Me.pnlPorts.TabIndex = 1
        '
        'MyPanel2
        '
        Me.MyPanel2.BackColor = System.Drawing.Color.LightYellow
        Me.MyPanel2.BackColor2 = System.Drawing.Color.Khaki
        Me.MyPanel2.BlendFactor = 1.0!
        Me.MyPanel2.BlendPosition = 0.5!
        Me.MyPanel2.Controls.Add(Me.btnAdd)
        Me.MyPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel2.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.MyPanel2.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.PreventMouseWheelScroll = False
        Me.MyPanel2.Size = New System.Drawing.Size(526, 22)
        Me.MyPanel2.TabIndex = 0
        Me.MyPanel2.Text = "Ports"
        Me.MyPanel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel2.TextMarginHorizontal = 0
        Me.MyPanel2.TextMarginVertical = 0
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(466, 1)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(58, 20)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'pnlPins
        '
        Me.pnlPins.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPins.BackColor = System.Drawing.SystemColors.Control
        Me.pnlPins.BlendFactor = 1.0!
        Me.pnlPins.BlendPosition = 0.5!
        Me.pnlPins.Controls.Add(Me.MyPanel4)
        Me.pnlPins.Controls.Add(Me.cmbRef)
        Me.pnlPins.Controls.Add(Me.lblHS0)
        Me.pnlPins.Controls.Add(Me.cmbClk)
        Me.pnlPins.Controls.Add(Me.lblHS6)
        Me.pnlPins.Controls.Add(Me.Label19)
        Me.pnlPins.Controls.Add(Me.lblHS2)
        Me.pnlPins.Controls.Add(Me.Label18)
        Me.pnlPins.Controls.Add(Me.lblHS5)
        Me.pnlPins.Controls.Add(Me.lblHS7)
        Me.pnlPins.Controls.Add(Me.lblHS3)
        Me.pnlPins.Controls.Add(Me.lblHS1)
        Me.pnlPins.Controls.Add(Me.lblHS4)
        Me.pnlPins.Location = New System.Drawing.Point(544, 53)
        Me.pnlPins.Name = "pnlPins"
        Me.pnlPins.PreventMouseWheelScroll = False
        Me.pnlPins.Size = New System.Drawing.Size(252, 413)
        Me.pnlPins.TabIndex = 53
        Me.pnlPins.Text = "MyPanel3"
        Me.pnlPins.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlPins.TextMarginHorizontal = 0
        Me.pnlPins.TextMarginVertical = 0
        '
        'MyPanel4
        '
        Me.MyPanel4.BackColor = System.Drawing.Color.LightYellow
        Me.MyPanel4.BackColor2 = System.Drawing.Color.Khaki
        Me.MyPanel4.BlendFactor = 1.0!
        Me.MyPanel4.BlendPosition = 0.5!
        Me.MyPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel4.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.MyPanel4.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.PreventMouseWheelScroll = False
        Me.MyPanel4.Size = New System.Drawing.Size(252, 22)
        Me.MyPanel4.TabIndex = 68
        Me.MyPanel4.Text = "Pins"
        Me.MyPanel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel4.TextMarginHorizontal = 0
        Me.MyPanel4.TextMarginVertical = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(627, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 13)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "* The sum in case of more FPGAs."
        '
        'txtOption
        '
        Me.txtOption.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOption.Location = New System.Drawing.Point(205, 17)
        Me.txtOption.MaxLength = 3
        Me.txtOption.Name = "txtOption"
        Me.txtOption.Size = New System.Drawing.Size(30, 20)
        Me.txtOption.TabIndex = 55
        Me.txtOption.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(193, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "-"
        '
        'frmBoardManager
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(808, 511)
        Me.Controls.Add(Me.txtOption)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlPins)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtFpgaVersion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtVersion)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.btnLoadFile)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.btnMakeFile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBoardManager"
        Me.Text = "Board Manager"
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel2.ResumeLayout(False)
        Me.pnlPins.ResumeLayout(False)
        Me.pnlPins.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents btnMakeFile As System.Windows.Forms.Button
    Friend WithEvents lblHS1 As System.Windows.Forms.Label
    Friend WithEvents lblHS4 As System.Windows.Forms.Label
    Friend WithEvents lblHS3 As System.Windows.Forms.Label
    Friend WithEvents lblHS5 As System.Windows.Forms.Label
    Friend WithEvents lblHS2 As System.Windows.Forms.Label
    Friend WithEvents lblHS6 As System.Windows.Forms.Label
    Friend WithEvents lblHS0 As System.Windows.Forms.Label
    Friend WithEvents lblHS7 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbRef As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbClk As MyControls.ReadOnlyComboBox
    Friend WithEvents btnLoadFile As System.Windows.Forms.Button
    Friend WithEvents d As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtVersion As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFpgaVersion As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents MyPanel1 As MyControls.MyPanel
    Friend WithEvents MyPanel2 As MyControls.MyPanel
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents pnlPorts As System.Windows.Forms.Panel
    Friend WithEvents pnlPins As MyControls.MyPanel
    Friend WithEvents MyPanel4 As MyControls.MyPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtOption As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
