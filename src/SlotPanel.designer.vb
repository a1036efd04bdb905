<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SlotPanel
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
        Me.tmrEncoderPIDMessage = New System.Windows.Forms.Timer(Me.components)
        Me.btnClearSlot = New System.Windows.Forms.Button()
        Me.lblSlotLabel = New System.Windows.Forms.Label()
        Me.pctEditSlotLabel = New System.Windows.Forms.PictureBox()
        Me.MyTabControl1 = New MyControls.MyTabControl()
        CType(Me.pctEditSlotLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrEncoderPIDMessage
        '
        Me.tmrEncoderPIDMessage.Interval = 3000
        '
        'btnClearSlot
        '
        Me.btnClearSlot.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnClearSlot.Image = My.Resources.Resources.clear
        Me.btnClearSlot.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearSlot.Location = New System.Drawing.Point(387, 298)
        Me.btnClearSlot.Name = "btnClearSlot"
        Me.btnClearSlot.Size = New System.Drawing.Size(77, 23)
        Me.btnClearSlot.TabIndex = 1
        Me.btnClearSlot.Text = "Clear Slot"
        Me.btnClearSlot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearSlot.UseVisualStyleBackColor = True
        Me.btnClearSlot.Visible = False
        '
        'lblSlotLabel
        '
        Me.lblSlotLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSlotLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlotLabel.ForeColor = System.Drawing.Color.White
        Me.lblSlotLabel.Location = New System.Drawing.Point(692, 6)
        Me.lblSlotLabel.Name = "lblSlotLabel"
        Me.lblSlotLabel.Size = New System.Drawing.Size(132, 13)
        Me.lblSlotLabel.TabIndex = 3
        Me.lblSlotLabel.Text = "lll"
        Me.lblSlotLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pctEditSlotLabel
        '
        Me.pctEditSlotLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pctEditSlotLabel.Image = My.Resources.Resources.pencil
        Me.pctEditSlotLabel.Location = New System.Drawing.Point(830, 4)
        Me.pctEditSlotLabel.Name = "pctEditSlotLabel"
        Me.pctEditSlotLabel.Size = New System.Drawing.Size(16, 16)
        Me.pctEditSlotLabel.TabIndex = 0
        Me.pctEditSlotLabel.TabStop = False
        '
        'MyTabControl1
        '
        Me.MyTabControl1.Alignment = MyControls.MyTabControl.MyTabControlAlignment.Top
        Me.MyTabControl1.AlwaysShowClose = False
        Me.MyTabControl1.AlwaysShowMenuGlyph = False
        Me.MyTabControl1.BackColor = System.Drawing.SystemColors.Control
        Me.MyTabControl1.BarColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.MyTabControl1.BarColor2 = System.Drawing.SystemColors.Control
        Me.MyTabControl1.BarForeColor = System.Drawing.Color.Black
        Me.MyTabControl1.BarSelectedForeColor = System.Drawing.Color.Black
        Me.MyTabControl1.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MyTabControl1.CloseButtonBehavior = MyControls.MyTabControl.CloseButtonFunction.CloseTabOnly
        Me.MyTabControl1.CloseButtonEnabled = True
        Me.MyTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyTabControl1.DrawBarBorder = False
        Me.MyTabControl1.DrawPageBars = False
        Me.MyTabControl1.DrawPageBorder = False
        Me.MyTabControl1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MyTabControl1.ImageList = Nothing
        Me.MyTabControl1.ImageSize = New System.Drawing.Size(10, 10)
        Me.MyTabControl1.Location = New System.Drawing.Point(3, 3)
        Me.MyTabControl1.Name = "MyTabControl1"
        Me.MyTabControl1.SelectedIndex = -1
        Me.MyTabControl1.SelectedTabColor = System.Drawing.SystemColors.Control
        Me.MyTabControl1.SelectedTabColor2 = System.Drawing.Color.White
        Me.MyTabControl1.Size = New System.Drawing.Size(844, 613)
        Me.MyTabControl1.TabColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.MyTabControl1.TabIndex = 2
        Me.MyTabControl1.TabItemPadding = 2
        Me.MyTabControl1.Text = "MyTabControl1"
        '
        'SlotPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Controls.Add(Me.pctEditSlotLabel)
        Me.Controls.Add(Me.lblSlotLabel)
        Me.Controls.Add(Me.btnClearSlot)
        Me.Controls.Add(Me.MyTabControl1)
        Me.Name = "SlotPanel"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Size = New System.Drawing.Size(850, 619)
        CType(Me.pctEditSlotLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrEncoderPIDMessage As System.Windows.Forms.Timer
    Friend WithEvents btnClearSlot As System.Windows.Forms.Button
    Friend WithEvents MyTabControl1 As MyControls.MyTabControl
    Friend WithEvents lblSlotLabel As System.Windows.Forms.Label
    Friend WithEvents pctEditSlotLabel As System.Windows.Forms.PictureBox

End Class
