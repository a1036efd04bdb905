<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Unm4VIDsPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Unm4VIDsPanel))
        Me.btnApply = New System.Windows.Forms.Button()
        Me.pnlBottom = New MyControls.MyPanel()
        Me.pnlRight = New MyControls.MyPanel()
        Me.pnlLeft = New MyControls.MyPanel()
        Me.imbClose = New MyControls.ImageButton()
        Me.pnlTop = New MyControls.MyPanel()
        Me.lsbVIDs = New System.Windows.Forms.ListBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.ntbAdd = New NumericTextBox.NumericTextBox()
        Me.ntbEdit = New NumericTextBox.NumericTextBox()
        Me.btnAddOk = New System.Windows.Forms.Button()
        Me.btnEditOk = New System.Windows.Forms.Button()
        Me.pnlTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(211, 162)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 469
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBottom.BlendFactor = 1.0!
        Me.pnlBottom.BlendPosition = 0.5!
        Me.pnlBottom.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(4, 191)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.PreventMouseWheelScroll = False
        Me.pnlBottom.Size = New System.Drawing.Size(288, 4)
        Me.pnlBottom.TabIndex = 468
        Me.pnlBottom.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlBottom.TextMarginHorizontal = 0
        Me.pnlBottom.TextMarginVertical = 0
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlRight.BlendFactor = 1.0!
        Me.pnlRight.BlendPosition = 0.5!
        Me.pnlRight.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRight.Location = New System.Drawing.Point(292, 24)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.PreventMouseWheelScroll = False
        Me.pnlRight.Size = New System.Drawing.Size(4, 171)
        Me.pnlRight.TabIndex = 467
        Me.pnlRight.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlRight.TextMarginHorizontal = 0
        Me.pnlRight.TextMarginVertical = 0
        '
        'pnlLeft
        '
        Me.pnlLeft.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlLeft.BlendFactor = 1.0!
        Me.pnlLeft.BlendPosition = 0.5!
        Me.pnlLeft.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 24)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.PreventMouseWheelScroll = False
        Me.pnlLeft.Size = New System.Drawing.Size(4, 171)
        Me.pnlLeft.TabIndex = 466
        Me.pnlLeft.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlLeft.TextMarginHorizontal = 0
        Me.pnlLeft.TextMarginVertical = 0
        '
        'imbClose
        '
        Me.imbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imbClose.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.imbClose.HoverImage = CType(resources.GetObject("imbClose.HoverImage"), System.Drawing.Image)
        Me.imbClose.Image = CType(resources.GetObject("imbClose.Image"), System.Drawing.Image)
        Me.imbClose.IsBackgroungTransparent = False
        Me.imbClose.Location = New System.Drawing.Point(275, 4)
        Me.imbClose.Name = "imbClose"
        Me.imbClose.PressedImage = CType(resources.GetObject("imbClose.PressedImage"), System.Drawing.Image)
        Me.imbClose.Size = New System.Drawing.Size(16, 16)
        Me.imbClose.TabIndex = 9
        Me.imbClose.Text = "ImageButton1"
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlTop.BackColor2 = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlTop.BlendFactor = 1.0!
        Me.pnlTop.BlendPosition = 0.5!
        Me.pnlTop.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlTop.Controls.Add(Me.imbClose)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.ForeColor = System.Drawing.Color.White
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.PreventMouseWheelScroll = False
        Me.pnlTop.Size = New System.Drawing.Size(296, 24)
        Me.pnlTop.TabIndex = 465
        Me.pnlTop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlTop.TextMarginHorizontal = 3
        Me.pnlTop.TextMarginVertical = 0
        '
        'lsbVIDs
        '
        Me.lsbVIDs.FormattingEnabled = True
        Me.lsbVIDs.Location = New System.Drawing.Point(10, 30)
        Me.lsbVIDs.Name = "lsbVIDs"
        Me.lsbVIDs.Size = New System.Drawing.Size(120, 121)
        Me.lsbVIDs.TabIndex = 470
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(136, 30)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 471
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnRemove
        '
        Me.btnRemove.Enabled = False
        Me.btnRemove.Location = New System.Drawing.Point(136, 88)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(75, 23)
        Me.btnRemove.TabIndex = 472
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Enabled = False
        Me.btnEdit.Location = New System.Drawing.Point(136, 59)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 473
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'ntbAdd
        '
        Me.ntbAdd.AllowDecimalPart = False
        Me.ntbAdd.AllowNegativeNumber = False
        Me.ntbAdd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbAdd.DecimalPlaces = 0
        Me.ntbAdd.Hexadecimal = False
        Me.ntbAdd.Location = New System.Drawing.Point(217, 32)
        Me.ntbAdd.MaxValue = New Decimal(New Integer() {4094, 0, 0, 0})
        Me.ntbAdd.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbAdd.Name = "ntbAdd"
        Me.ntbAdd.Size = New System.Drawing.Size(32, 20)
        Me.ntbAdd.TabIndex = 474
        Me.ntbAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ntbAdd.Visible = False
        '
        'ntbEdit
        '
        Me.ntbEdit.AllowDecimalPart = False
        Me.ntbEdit.AllowNegativeNumber = False
        Me.ntbEdit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbEdit.DecimalPlaces = 0
        Me.ntbEdit.Hexadecimal = False
        Me.ntbEdit.Location = New System.Drawing.Point(217, 61)
        Me.ntbEdit.MaxValue = New Decimal(New Integer() {4094, 0, 0, 0})
        Me.ntbEdit.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbEdit.Name = "ntbEdit"
        Me.ntbEdit.Size = New System.Drawing.Size(32, 20)
        Me.ntbEdit.TabIndex = 475
        Me.ntbEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ntbEdit.Visible = False
        '
        'btnAddOk
        '
        Me.btnAddOk.Location = New System.Drawing.Point(252, 30)
        Me.btnAddOk.Name = "btnAddOk"
        Me.btnAddOk.Size = New System.Drawing.Size(36, 23)
        Me.btnAddOk.TabIndex = 476
        Me.btnAddOk.Text = "OK"
        Me.btnAddOk.UseVisualStyleBackColor = True
        Me.btnAddOk.Visible = False
        '
        'btnEditOk
        '
        Me.btnEditOk.Location = New System.Drawing.Point(252, 59)
        Me.btnEditOk.Name = "btnEditOk"
        Me.btnEditOk.Size = New System.Drawing.Size(36, 23)
        Me.btnEditOk.TabIndex = 477
        Me.btnEditOk.Text = "OK"
        Me.btnEditOk.UseVisualStyleBackColor = True
        Me.btnEditOk.Visible = False
        '
        'Unm4VIDsPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnEditOk)
        Me.Controls.Add(Me.btnAddOk)
        Me.Controls.Add(Me.ntbEdit)
        Me.Controls.Add(Me.ntbAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lsbVIDs)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlTop)
        Me.Name = "Unm4VIDsPanel"
        Me.Size = New System.Drawing.Size(296, 195)
        Me.pnlTop.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnApply As Button
    Friend WithEvents pnlBottom As MyControls.MyPanel
    Friend WithEvents pnlRight As MyControls.MyPanel
    Friend WithEvents pnlLeft As MyControls.MyPanel
    Friend WithEvents imbClose As MyControls.ImageButton
    Friend WithEvents pnlTop As MyControls.MyPanel
    Friend WithEvents lsbVIDs As ListBox
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnRemove As Button
    Friend WithEvents btnEdit As Button
    Friend WithEvents ntbAdd As NumericTextBox.NumericTextBox
    Friend WithEvents ntbEdit As NumericTextBox.NumericTextBox
    Friend WithEvents btnAddOk As Button
    Friend WithEvents btnEditOk As Button
End Class
