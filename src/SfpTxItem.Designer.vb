<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SfpTxItem
    Inherits System.Windows.Forms.UserControl

    'Control behoort over te schrijven dispose om onderdelen te zuiveren.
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

    'Vereist door de Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Opmerking: de volgende procedure is vereist door de Windows Form Designer
    'Kan gewijzigd worden met behulp van de Windows Form Designer.  
    'Wijzig deze niet met de code-editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.nudTxId = New System.Windows.Forms.NumericUpDown()
        Me.nudTimeOffset = New System.Windows.Forms.NumericUpDown()
        Me.lblTimeOffset = New System.Windows.Forms.Label()
        Me.lblFrequencyOffset = New System.Windows.Forms.Label()
        Me.nudFrequencyOffset = New System.Windows.Forms.NumericUpDown()
        Me.chkTimeOffset = New System.Windows.Forms.CheckBox()
        Me.chkFrequencyOffset = New System.Windows.Forms.CheckBox()
        Me.chkERP = New System.Windows.Forms.CheckBox()
        Me.nudERP = New System.Windows.Forms.NumericUpDown()
        Me.lblERP = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLabel = New System.Windows.Forms.TextBox()
        CType(Me.nudTxId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTimeOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFrequencyOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudERP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nudTxId
        '
        Me.nudTxId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudTxId.Location = New System.Drawing.Point(242, 2)
        Me.nudTxId.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudTxId.Name = "nudTxId"
        Me.nudTxId.Size = New System.Drawing.Size(53, 20)
        Me.nudTxId.TabIndex = 16
        Me.nudTxId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudTimeOffset
        '
        Me.nudTimeOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudTimeOffset.DecimalPlaces = 1
        Me.nudTimeOffset.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudTimeOffset.Location = New System.Drawing.Point(402, 2)
        Me.nudTimeOffset.Maximum = New Decimal(New Integer() {32767, 0, 0, 65536})
        Me.nudTimeOffset.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147418112})
        Me.nudTimeOffset.Name = "nudTimeOffset"
        Me.nudTimeOffset.Size = New System.Drawing.Size(58, 20)
        Me.nudTimeOffset.TabIndex = 18
        Me.nudTimeOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTimeOffset
        '
        Me.lblTimeOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTimeOffset.AutoSize = True
        Me.lblTimeOffset.Location = New System.Drawing.Point(460, 4)
        Me.lblTimeOffset.Name = "lblTimeOffset"
        Me.lblTimeOffset.Size = New System.Drawing.Size(18, 13)
        Me.lblTimeOffset.TabIndex = 20
        Me.lblTimeOffset.Text = "μs"
        '
        'lblFrequencyOffset
        '
        Me.lblFrequencyOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFrequencyOffset.AutoSize = True
        Me.lblFrequencyOffset.Location = New System.Drawing.Point(626, 4)
        Me.lblFrequencyOffset.Name = "lblFrequencyOffset"
        Me.lblFrequencyOffset.Size = New System.Drawing.Size(26, 13)
        Me.lblFrequencyOffset.TabIndex = 23
        Me.lblFrequencyOffset.Text = "kHz"
        '
        'nudFrequencyOffset
        '
        Me.nudFrequencyOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudFrequencyOffset.DecimalPlaces = 3
        Me.nudFrequencyOffset.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.nudFrequencyOffset.Location = New System.Drawing.Point(556, 2)
        Me.nudFrequencyOffset.Maximum = New Decimal(New Integer() {8388607, 0, 0, 196608})
        Me.nudFrequencyOffset.Minimum = New Decimal(New Integer() {8388608, 0, 0, -2147287040})
        Me.nudFrequencyOffset.Name = "nudFrequencyOffset"
        Me.nudFrequencyOffset.Size = New System.Drawing.Size(70, 20)
        Me.nudFrequencyOffset.TabIndex = 21
        Me.nudFrequencyOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkTimeOffset
        '
        Me.chkTimeOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTimeOffset.AutoSize = True
        Me.chkTimeOffset.Checked = True
        Me.chkTimeOffset.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTimeOffset.Location = New System.Drawing.Point(337, 3)
        Me.chkTimeOffset.Name = "chkTimeOffset"
        Me.chkTimeOffset.Size = New System.Drawing.Size(68, 17)
        Me.chkTimeOffset.TabIndex = 25
        Me.chkTimeOffset.Text = "Time Ofs"
        Me.chkTimeOffset.UseVisualStyleBackColor = True
        '
        'chkFrequencyOffset
        '
        Me.chkFrequencyOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFrequencyOffset.AutoSize = True
        Me.chkFrequencyOffset.Checked = True
        Me.chkFrequencyOffset.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFrequencyOffset.Location = New System.Drawing.Point(493, 4)
        Me.chkFrequencyOffset.Name = "chkFrequencyOffset"
        Me.chkFrequencyOffset.Size = New System.Drawing.Size(66, 17)
        Me.chkFrequencyOffset.TabIndex = 26
        Me.chkFrequencyOffset.Text = "Freq Ofs"
        Me.chkFrequencyOffset.UseVisualStyleBackColor = True
        '
        'chkERP
        '
        Me.chkERP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkERP.AutoSize = True
        Me.chkERP.Checked = True
        Me.chkERP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkERP.Location = New System.Drawing.Point(666, 4)
        Me.chkERP.Name = "chkERP"
        Me.chkERP.Size = New System.Drawing.Size(48, 17)
        Me.chkERP.TabIndex = 27
        Me.chkERP.Text = "ERP"
        Me.chkERP.UseVisualStyleBackColor = True
        '
        'nudERP
        '
        Me.nudERP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudERP.DecimalPlaces = 1
        Me.nudERP.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudERP.Location = New System.Drawing.Point(711, 2)
        Me.nudERP.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.nudERP.Name = "nudERP"
        Me.nudERP.Size = New System.Drawing.Size(55, 20)
        Me.nudERP.TabIndex = 28
        Me.nudERP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblERP
        '
        Me.lblERP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblERP.AutoSize = True
        Me.lblERP.Location = New System.Drawing.Point(766, 4)
        Me.lblERP.Name = "lblERP"
        Me.lblERP.Size = New System.Drawing.Size(28, 13)
        Me.lblERP.TabIndex = 29
        Me.lblERP.Text = "dBm"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(208, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "TX Id"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "TX Label"
        '
        'txtLabel
        '
        Me.txtLabel.Location = New System.Drawing.Point(56, 2)
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(140, 20)
        Me.txtLabel.TabIndex = 32
        '
        'SfpTxItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.txtLabel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nudTxId)
        Me.Controls.Add(Me.nudERP)
        Me.Controls.Add(Me.chkERP)
        Me.Controls.Add(Me.nudFrequencyOffset)
        Me.Controls.Add(Me.chkFrequencyOffset)
        Me.Controls.Add(Me.lblFrequencyOffset)
        Me.Controls.Add(Me.lblTimeOffset)
        Me.Controls.Add(Me.nudTimeOffset)
        Me.Controls.Add(Me.chkTimeOffset)
        Me.Controls.Add(Me.lblERP)
        Me.Name = "SfpTxItem"
        Me.Size = New System.Drawing.Size(806, 25)
        CType(Me.nudTxId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTimeOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFrequencyOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudERP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents nudTxId As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudTimeOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTimeOffset As System.Windows.Forms.Label
    Friend WithEvents lblFrequencyOffset As System.Windows.Forms.Label
    Friend WithEvents nudFrequencyOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkTimeOffset As System.Windows.Forms.CheckBox
    Friend WithEvents chkFrequencyOffset As System.Windows.Forms.CheckBox
    Friend WithEvents chkERP As System.Windows.Forms.CheckBox
    Friend WithEvents nudERP As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblERP As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLabel As System.Windows.Forms.TextBox

End Class
