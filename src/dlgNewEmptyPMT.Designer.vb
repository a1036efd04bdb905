<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgNewEmptyPMT
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.ntbServiceId = New NumericTextBox.NumericTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ntbLCN = New NumericTextBox.NumericTextBox()
        Me.chkLCN = New System.Windows.Forms.CheckBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblProviderName = New System.Windows.Forms.Label()
        Me.txtProviderName = New System.Windows.Forms.TextBox()
        Me.txtServiceName = New System.Windows.Forms.TextBox()
        Me.lblServiceName = New System.Windows.Forms.Label()
        Me.ntbPmtPid = New NumericTextBox.NumericTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdbRadio = New System.Windows.Forms.RadioButton()
        Me.rdbTV = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(186, 159)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 9
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 10
        Me.Cancel_Button.Text = "Cancel"
        '
        'ntbServiceId
        '
        Me.ntbServiceId.AllowDecimalPart = False
        Me.ntbServiceId.AllowNegativeNumber = False
        Me.ntbServiceId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbServiceId.DecimalPlaces = 0
        Me.ntbServiceId.Hexadecimal = False
        Me.ntbServiceId.Location = New System.Drawing.Point(83, 80)
        Me.ntbServiceId.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.ntbServiceId.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbServiceId.Name = "ntbServiceId"
        Me.ntbServiceId.Size = New System.Drawing.Size(60, 20)
        Me.ntbServiceId.TabIndex = 4
        Me.ntbServiceId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(80, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 148
        Me.Label8.Text = "Service ID"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbLCN
        '
        Me.ntbLCN.AllowDecimalPart = False
        Me.ntbLCN.AllowNegativeNumber = False
        Me.ntbLCN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbLCN.DecimalPlaces = 0
        Me.ntbLCN.Enabled = False
        Me.ntbLCN.Hexadecimal = False
        Me.ntbLCN.Location = New System.Drawing.Point(270, 126)
        Me.ntbLCN.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.ntbLCN.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ntbLCN.Name = "ntbLCN"
        Me.ntbLCN.Size = New System.Drawing.Size(59, 20)
        Me.ntbLCN.TabIndex = 8
        Me.ntbLCN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkLCN
        '
        Me.chkLCN.AutoSize = True
        Me.chkLCN.Location = New System.Drawing.Point(270, 110)
        Me.chkLCN.Name = "chkLCN"
        Me.chkLCN.Size = New System.Drawing.Size(15, 14)
        Me.chkLCN.TabIndex = 7
        Me.chkLCN.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.remote
        Me.PictureBox2.Location = New System.Drawing.Point(287, 110)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(13, 13)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 147
        Me.PictureBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(301, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 146
        Me.Label4.Text = "LCN"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProviderName
        '
        Me.lblProviderName.AutoSize = True
        Me.lblProviderName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProviderName.Location = New System.Drawing.Point(138, 110)
        Me.lblProviderName.Name = "lblProviderName"
        Me.lblProviderName.Size = New System.Drawing.Size(77, 13)
        Me.lblProviderName.TabIndex = 145
        Me.lblProviderName.Text = "Provider Name"
        Me.lblProviderName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProviderName
        '
        Me.txtProviderName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProviderName.Location = New System.Drawing.Point(141, 126)
        Me.txtProviderName.Name = "txtProviderName"
        Me.txtProviderName.Size = New System.Drawing.Size(120, 20)
        Me.txtProviderName.TabIndex = 6
        '
        'txtServiceName
        '
        Me.txtServiceName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceName.Location = New System.Drawing.Point(15, 126)
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.Size = New System.Drawing.Size(120, 20)
        Me.txtServiceName.TabIndex = 5
        '
        'lblServiceName
        '
        Me.lblServiceName.AutoSize = True
        Me.lblServiceName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceName.Location = New System.Drawing.Point(12, 110)
        Me.lblServiceName.Name = "lblServiceName"
        Me.lblServiceName.Size = New System.Drawing.Size(74, 13)
        Me.lblServiceName.TabIndex = 144
        Me.lblServiceName.Text = "Service Name"
        Me.lblServiceName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbPmtPid
        '
        Me.ntbPmtPid.AllowDecimalPart = False
        Me.ntbPmtPid.AllowNegativeNumber = False
        Me.ntbPmtPid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ntbPmtPid.DecimalPlaces = 0
        Me.ntbPmtPid.Hexadecimal = False
        Me.ntbPmtPid.Location = New System.Drawing.Point(15, 80)
        Me.ntbPmtPid.MaxValue = New Decimal(New Integer() {8190, 0, 0, 0})
        Me.ntbPmtPid.MinValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.ntbPmtPid.Name = "ntbPmtPid"
        Me.ntbPmtPid.Size = New System.Drawing.Size(60, 20)
        Me.ntbPmtPid.TabIndex = 2
        Me.ntbPmtPid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 137
        Me.Label2.Text = "PMT PID"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(15, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(190, 1)
        Me.Panel1.TabIndex = 134
        '
        'rdbRadio
        '
        Me.rdbRadio.Image = My.Resources.Resources.radio16
        Me.rdbRadio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdbRadio.Location = New System.Drawing.Point(107, 27)
        Me.rdbRadio.Name = "rdbRadio"
        Me.rdbRadio.Size = New System.Drawing.Size(102, 24)
        Me.rdbRadio.TabIndex = 1
        Me.rdbRadio.Text = "Digital Radio"
        Me.rdbRadio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbRadio.UseVisualStyleBackColor = True
        '
        'rdbTV
        '
        Me.rdbTV.Checked = True
        Me.rdbTV.Image = My.Resources.Resources.tv16
        Me.rdbTV.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdbTV.Location = New System.Drawing.Point(15, 27)
        Me.rdbTV.Name = "rdbTV"
        Me.rdbTV.Size = New System.Drawing.Size(86, 24)
        Me.rdbTV.TabIndex = 0
        Me.rdbTV.TabStop = True
        Me.rdbTV.Text = "Digital TV"
        Me.rdbTV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbTV.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 143
        Me.Label1.Text = "Service Type"
        '
        'dlgNewEmptyPMT
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(343, 200)
        Me.Controls.Add(Me.ntbServiceId)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ntbLCN)
        Me.Controls.Add(Me.chkLCN)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblProviderName)
        Me.Controls.Add(Me.txtProviderName)
        Me.Controls.Add(Me.txtServiceName)
        Me.Controls.Add(Me.lblServiceName)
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
        Me.Name = "dlgNewEmptyPMT"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Empty PMT"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents ntbServiceId As NumericTextBox.NumericTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ntbLCN As NumericTextBox.NumericTextBox
    Friend WithEvents chkLCN As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblProviderName As System.Windows.Forms.Label
    Friend WithEvents txtProviderName As System.Windows.Forms.TextBox
    Friend WithEvents txtServiceName As System.Windows.Forms.TextBox
    Friend WithEvents lblServiceName As System.Windows.Forms.Label
    Friend WithEvents ntbPmtPid As NumericTextBox.NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdbRadio As System.Windows.Forms.RadioButton
    Friend WithEvents rdbTV As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
