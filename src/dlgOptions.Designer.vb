<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgOptions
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbPersistenceDepth = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudMaxZoom = New System.Windows.Forms.NumericUpDown()
        Me.chkSmoothingMovementEnable = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ntbNmeaPort = New NumericTextBox.NumericTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNmeaMulticastGroup = New MyControls.IpAddressTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pctLocal = New System.Windows.Forms.PictureBox()
        Me.pctRemote = New System.Windows.Forms.PictureBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        CType(Me.nudMaxZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctRemote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Track persistence (points):"
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 13)
        '
        'cmbPersistenceDepth
        '
        Me.cmbPersistenceDepth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPersistenceDepth.Items.AddRange(New Object() {59, 100, 500, 1000, 5000, 10000, 32768})
        Me.cmbPersistenceDepth.TabIndex = 1
        Me.cmbPersistenceDepth.Location = New System.Drawing.Point(170, 12)
        Me.cmbPersistenceDepth.Name = "cmbPersistenceDepth"
        Me.cmbPersistenceDepth.Size = New System.Drawing.Size(120, 21)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Maximum zoom (2^n):"
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 13)
        '
        'nudMaxZoom
        '
        Me.nudMaxZoom.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudMaxZoom.Minimum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudMaxZoom.TabIndex = 3
        Me.nudMaxZoom.Value = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudMaxZoom.Location = New System.Drawing.Point(170, 39)
        Me.nudMaxZoom.Name = "nudMaxZoom"
        Me.nudMaxZoom.Size = New System.Drawing.Size(60, 20)
        '
        'chkSmoothingMovementEnable
        '
        Me.chkSmoothingMovementEnable.AutoSize = True
        Me.chkSmoothingMovementEnable.TabIndex = 4
        Me.chkSmoothingMovementEnable.Text = "Smooth local movement"
        Me.chkSmoothingMovementEnable.Location = New System.Drawing.Point(12, 66)
        Me.chkSmoothingMovementEnable.Name = "chkSmoothingMovementEnable"
        Me.chkSmoothingMovementEnable.Size = New System.Drawing.Size(160, 17)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "NMEA port:"
        Me.Label3.Location = New System.Drawing.Point(12, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        '
        'ntbNmeaPort
        '
        Me.ntbNmeaPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.ntbNmeaPort.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbNmeaPort.TabIndex = 6
        Me.ntbNmeaPort.Location = New System.Drawing.Point(170, 92)
        Me.ntbNmeaPort.Name = "ntbNmeaPort"
        Me.ntbNmeaPort.Size = New System.Drawing.Size(60, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "NMEA multicast group:"
        Me.Label4.Location = New System.Drawing.Point(12, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 13)
        '
        'txtNmeaMulticastGroup
        '
        Me.txtNmeaMulticastGroup.TabIndex = 8
        Me.txtNmeaMulticastGroup.Location = New System.Drawing.Point(170, 118)
        Me.txtNmeaMulticastGroup.Name = "txtNmeaMulticastGroup"
        Me.txtNmeaMulticastGroup.Size = New System.Drawing.Size(120, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Local / remote image (click to change):"
        Me.Label5.Location = New System.Drawing.Point(12, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(234, 13)
        '
        'pctLocal
        '
        Me.pctLocal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pctLocal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctLocal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctLocal.TabIndex = 10
        Me.pctLocal.TabStop = False
        Me.pctLocal.Location = New System.Drawing.Point(12, 168)
        Me.pctLocal.Name = "pctLocal"
        Me.pctLocal.Size = New System.Drawing.Size(40, 40)
        '
        'pctRemote
        '
        Me.pctRemote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pctRemote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctRemote.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctRemote.TabIndex = 11
        Me.pctRemote.TabStop = False
        Me.pctRemote.Location = New System.Drawing.Point(60, 168)
        Me.pctRemote.Name = "pctRemote"
        Me.pctRemote.Size = New System.Drawing.Size(40, 40)
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.TabIndex = 12
        Me.OK_Button.Text = "OK"
        Me.OK_Button.Location = New System.Drawing.Point(134, 216)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.TabIndex = 13
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.Location = New System.Drawing.Point(215, 216)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        '
        'dlgOptions
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(304, 247)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.pctRemote)
        Me.Controls.Add(Me.pctLocal)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtNmeaMulticastGroup)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ntbNmeaPort)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkSmoothingMovementEnable)
        Me.Controls.Add(Me.nudMaxZoom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbPersistenceDepth)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        CType(Me.nudMaxZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctLocal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctRemote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbPersistenceDepth As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudMaxZoom As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkSmoothingMovementEnable As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ntbNmeaPort As NumericTextBox.NumericTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNmeaMulticastGroup As MyControls.IpAddressTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pctLocal As System.Windows.Forms.PictureBox
    Friend WithEvents pctRemote As System.Windows.Forms.PictureBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
