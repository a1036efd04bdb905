<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgCaptureConfig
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
        Me.trvSource = New System.Windows.Forms.TreeView()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.trvCapture = New System.Windows.Forms.TreeView()
        Me.chkTreatAsNumeric = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbInterval = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpBeginFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpEndTo = New System.Windows.Forms.DateTimePicker()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Frames and units:"
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        '
        'trvSource
        '
        Me.trvSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvSource.HideSelection = False
        Me.trvSource.TabIndex = 1
        Me.trvSource.Location = New System.Drawing.Point(12, 25)
        Me.trvSource.Name = "trvSource"
        Me.trvSource.Size = New System.Drawing.Size(260, 300)
        '
        'btnAdd
        '
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "Add >"
        Me.btnAdd.Location = New System.Drawing.Point(278, 120)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(60, 23)
        '
        'btnRemove
        '
        Me.btnRemove.TabIndex = 3
        Me.btnRemove.Text = "< Remove"
        Me.btnRemove.Location = New System.Drawing.Point(278, 149)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(60, 23)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Captured variables:"
        Me.Label2.Location = New System.Drawing.Point(344, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 13)
        '
        'trvCapture
        '
        Me.trvCapture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trvCapture.HideSelection = False
        Me.trvCapture.TabIndex = 5
        Me.trvCapture.Location = New System.Drawing.Point(344, 25)
        Me.trvCapture.Name = "trvCapture"
        Me.trvCapture.Size = New System.Drawing.Size(268, 277)
        '
        'chkTreatAsNumeric
        '
        Me.chkTreatAsNumeric.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkTreatAsNumeric.AutoSize = True
        Me.chkTreatAsNumeric.Enabled = False
        Me.chkTreatAsNumeric.TabIndex = 6
        Me.chkTreatAsNumeric.Text = "Plot the values as numbers"
        Me.chkTreatAsNumeric.Location = New System.Drawing.Point(344, 308)
        Me.chkTreatAsNumeric.Name = "chkTreatAsNumeric"
        Me.chkTreatAsNumeric.Size = New System.Drawing.Size(160, 17)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Interval:"
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(12, 337)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        '
        'cmbInterval
        '
        Me.cmbInterval.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInterval.Items.AddRange(New Object() {"1 s", "2 s", "5 s", "10 s", "30 s", "60 s"})
        Me.cmbInterval.TabIndex = 8
        Me.cmbInterval.Location = New System.Drawing.Point(66, 334)
        Me.cmbInterval.Name = "cmbInterval"
        Me.cmbInterval.Size = New System.Drawing.Size(70, 21)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "From:"
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(150, 337)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        '
        'dtpBeginFrom
        '
        Me.dtpBeginFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpBeginFrom.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpBeginFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBeginFrom.TabIndex = 10
        Me.dtpBeginFrom.Location = New System.Drawing.Point(186, 334)
        Me.dtpBeginFrom.Name = "dtpBeginFrom"
        Me.dtpBeginFrom.Size = New System.Drawing.Size(150, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "To:"
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(344, 337)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 13)
        '
        'dtpEndTo
        '
        Me.dtpEndTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpEndTo.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpEndTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndTo.TabIndex = 11
        Me.dtpEndTo.Location = New System.Drawing.Point(370, 334)
        Me.dtpEndTo.Name = "dtpEndTo"
        Me.dtpEndTo.Size = New System.Drawing.Size(150, 20)
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.TabIndex = 12
        Me.OK_Button.Text = "OK"
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Location = New System.Drawing.Point(456, 366)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.TabIndex = 13
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.Location = New System.Drawing.Point(537, 366)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        '
        'dlgCaptureConfig
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(624, 401)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.dtpEndTo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtpBeginFrom)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbInterval)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkTreatAsNumeric)
        Me.Controls.Add(Me.trvCapture)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.trvSource)
        Me.Controls.Add(Me.Label1)
        Me.MinimizeBox = False
        Me.ShowIcon = False
        Me.Name = "dlgCaptureConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Capture Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents trvSource As System.Windows.Forms.TreeView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents trvCapture As System.Windows.Forms.TreeView
    Friend WithEvents chkTreatAsNumeric As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbInterval As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpBeginFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpEndTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
