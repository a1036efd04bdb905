<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateconsole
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
        Me.chkSearch = New System.Windows.Forms.CheckBox()
        Me.chkUpdateFirmware = New System.Windows.Forms.CheckBox()
        Me.dtpFirmwareUpdate = New System.Windows.Forms.DateTimePicker()
        Me.btnSearchNow = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkSearch
        '
        Me.chkSearch.Location = New System.Drawing.Point(12, 12)
        Me.chkSearch.Name = "chkSearch"
        Me.chkSearch.TabIndex = 0
        Me.chkSearch.AutoSize = True
        Me.chkSearch.Text = "Search for a program update at start-up"
        '
        'chkUpdateFirmware
        '
        Me.chkUpdateFirmware.Location = New System.Drawing.Point(12, 35)
        Me.chkUpdateFirmware.Name = "chkUpdateFirmware"
        Me.chkUpdateFirmware.TabIndex = 1
        Me.chkUpdateFirmware.AutoSize = True
        Me.chkUpdateFirmware.Text = "Download the firmware packages every day at"
        '
        'dtpFirmwareUpdate
        '
        Me.dtpFirmwareUpdate.Location = New System.Drawing.Point(272, 33)
        Me.dtpFirmwareUpdate.Size = New System.Drawing.Size(70, 20)
        Me.dtpFirmwareUpdate.Name = "dtpFirmwareUpdate"
        Me.dtpFirmwareUpdate.TabIndex = 2
        Me.dtpFirmwareUpdate.CustomFormat = "HH:mm"
        Me.dtpFirmwareUpdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFirmwareUpdate.ShowUpDown = True
        '
        'btnSearchNow
        '
        Me.btnSearchNow.Location = New System.Drawing.Point(12, 64)
        Me.btnSearchNow.Size = New System.Drawing.Size(100, 23)
        Me.btnSearchNow.Name = "btnSearchNow"
        Me.btnSearchNow.TabIndex = 3
        Me.btnSearchNow.Text = "Search now"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(118, 69)
        Me.lblStatus.Size = New System.Drawing.Size(224, 13)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.TabIndex = 4
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(186, 102)
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(267, 102)
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 6
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Text = "Close"
        '
        'frmUpdateconsole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(354, 137)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnSearchNow)
        Me.Controls.Add(Me.dtpFirmwareUpdate)
        Me.Controls.Add(Me.chkUpdateFirmware)
        Me.Controls.Add(Me.chkSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmUpdateconsole"
        Me.Text = "Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkSearch As System.Windows.Forms.CheckBox
    Friend WithEvents chkUpdateFirmware As System.Windows.Forms.CheckBox
    Friend WithEvents dtpFirmwareUpdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSearchNow As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
