<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GtwTxItem
    Inherits System.Windows.Forms.UserControl

    'UserControl1은(는) 구성 요소 만들기에 사용할 클래스를 재정의합니다.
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtLabel = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudTxId = New System.Windows.Forms.NumericUpDown()
        Me.nudPower = New System.Windows.Forms.NumericUpDown()
        Me.chkPower = New System.Windows.Forms.CheckBox()
        Me.nudFrequencyOffset = New System.Windows.Forms.NumericUpDown()
        Me.chkFrequencyOffset = New System.Windows.Forms.CheckBox()
        Me.lblFrequencyOffset = New System.Windows.Forms.Label()
        Me.lblTimeOffset = New System.Windows.Forms.Label()
        Me.nudTimeOffset = New System.Windows.Forms.NumericUpDown()
        Me.chkTimeOffset = New System.Windows.Forms.CheckBox()
        Me.lblPower = New System.Windows.Forms.Label()
        Me.chkCellId = New System.Windows.Forms.CheckBox()
        Me.nudCellId = New System.Windows.Forms.NumericUpDown()
        Me.chkMisoGroup = New System.Windows.Forms.CheckBox()
        Me.cmbMisoGroup = New MyControls.ReadOnlyComboBox()
        CType(Me.nudTxId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFrequencyOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTimeOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCellId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtLabel
        '
        Me.txtLabel.Location = New System.Drawing.Point(56, 2)
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(140, 20)
        Me.txtLabel.TabIndex = 45
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "TX Label"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(208, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "TX Id"
        '
        'nudTxId
        '
        Me.nudTxId.Location = New System.Drawing.Point(242, 2)
        Me.nudTxId.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudTxId.Name = "nudTxId"
        Me.nudTxId.Size = New System.Drawing.Size(53, 20)
        Me.nudTxId.TabIndex = 34
        Me.nudTxId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudPower
        '
        Me.nudPower.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nudPower.DecimalPlaces = 1
        Me.nudPower.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudPower.Location = New System.Drawing.Point(720, 2)
        Me.nudPower.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.nudPower.Name = "nudPower"
        Me.nudPower.Size = New System.Drawing.Size(55, 20)
        Me.nudPower.TabIndex = 42
        Me.nudPower.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkPower
        '
        Me.chkPower.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.chkPower.AutoSize = True
        Me.chkPower.Location = New System.Drawing.Point(667, 3)
        Me.chkPower.Name = "chkPower"
        Me.chkPower.Size = New System.Drawing.Size(56, 17)
        Me.chkPower.TabIndex = 41
        Me.chkPower.Text = "Power"
        Me.chkPower.UseVisualStyleBackColor = True
        '
        'nudFrequencyOffset
        '
        Me.nudFrequencyOffset.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nudFrequencyOffset.Location = New System.Drawing.Point(559, 2)
        Me.nudFrequencyOffset.Maximum = New Decimal(New Integer() {8388607, 0, 0, 0})
        Me.nudFrequencyOffset.Minimum = New Decimal(New Integer() {8388608, 0, 0, -2147483648})
        Me.nudFrequencyOffset.Name = "nudFrequencyOffset"
        Me.nudFrequencyOffset.Size = New System.Drawing.Size(68, 20)
        Me.nudFrequencyOffset.TabIndex = 37
        Me.nudFrequencyOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkFrequencyOffset
        '
        Me.chkFrequencyOffset.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.chkFrequencyOffset.AutoSize = True
        Me.chkFrequencyOffset.Location = New System.Drawing.Point(496, 3)
        Me.chkFrequencyOffset.Name = "chkFrequencyOffset"
        Me.chkFrequencyOffset.Size = New System.Drawing.Size(66, 17)
        Me.chkFrequencyOffset.TabIndex = 40
        Me.chkFrequencyOffset.Text = "Freq Ofs"
        Me.chkFrequencyOffset.UseVisualStyleBackColor = True
        '
        'lblFrequencyOffset
        '
        Me.lblFrequencyOffset.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblFrequencyOffset.AutoSize = True
        Me.lblFrequencyOffset.Location = New System.Drawing.Point(627, 4)
        Me.lblFrequencyOffset.Name = "lblFrequencyOffset"
        Me.lblFrequencyOffset.Size = New System.Drawing.Size(20, 13)
        Me.lblFrequencyOffset.TabIndex = 38
        Me.lblFrequencyOffset.Text = "Hz"
        '
        'lblTimeOffset
        '
        Me.lblTimeOffset.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTimeOffset.AutoSize = True
        Me.lblTimeOffset.Location = New System.Drawing.Point(460, 4)
        Me.lblTimeOffset.Name = "lblTimeOffset"
        Me.lblTimeOffset.Size = New System.Drawing.Size(18, 13)
        Me.lblTimeOffset.TabIndex = 36
        Me.lblTimeOffset.Text = "μs"
        '
        'nudTimeOffset
        '
        Me.nudTimeOffset.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nudTimeOffset.DecimalPlaces = 1
        Me.nudTimeOffset.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudTimeOffset.Location = New System.Drawing.Point(402, 2)
        Me.nudTimeOffset.Maximum = New Decimal(New Integer() {32767, 0, 0, 65536})
        Me.nudTimeOffset.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147418112})
        Me.nudTimeOffset.Name = "nudTimeOffset"
        Me.nudTimeOffset.Size = New System.Drawing.Size(58, 20)
        Me.nudTimeOffset.TabIndex = 35
        Me.nudTimeOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkTimeOffset
        '
        Me.chkTimeOffset.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.chkTimeOffset.AutoSize = True
        Me.chkTimeOffset.Location = New System.Drawing.Point(337, 3)
        Me.chkTimeOffset.Name = "chkTimeOffset"
        Me.chkTimeOffset.Size = New System.Drawing.Size(68, 17)
        Me.chkTimeOffset.TabIndex = 39
        Me.chkTimeOffset.Text = "Time Ofs"
        Me.chkTimeOffset.UseVisualStyleBackColor = True
        '
        'lblPower
        '
        Me.lblPower.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPower.AutoSize = True
        Me.lblPower.Location = New System.Drawing.Point(775, 4)
        Me.lblPower.Name = "lblPower"
        Me.lblPower.Size = New System.Drawing.Size(28, 13)
        Me.lblPower.TabIndex = 43
        Me.lblPower.Text = "dBm"
        '
        'chkCellId
        '
        Me.chkCellId.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.chkCellId.AutoSize = True
        Me.chkCellId.Location = New System.Drawing.Point(337, 27)
        Me.chkCellId.Name = "chkCellId"
        Me.chkCellId.Size = New System.Drawing.Size(55, 17)
        Me.chkCellId.TabIndex = 46
        Me.chkCellId.Text = "Cell Id"
        Me.chkCellId.UseVisualStyleBackColor = True
        '
        'nudCellId
        '
        Me.nudCellId.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nudCellId.Location = New System.Drawing.Point(402, 26)
        Me.nudCellId.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudCellId.Name = "nudCellId"
        Me.nudCellId.Size = New System.Drawing.Size(58, 20)
        Me.nudCellId.TabIndex = 47
        Me.nudCellId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkMisoGroup
        '
        Me.chkMisoGroup.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.chkMisoGroup.AutoSize = True
        Me.chkMisoGroup.Location = New System.Drawing.Point(496, 26)
        Me.chkMisoGroup.Name = "chkMisoGroup"
        Me.chkMisoGroup.Size = New System.Drawing.Size(85, 17)
        Me.chkMisoGroup.TabIndex = 48
        Me.chkMisoGroup.Text = "MISO Group"
        Me.chkMisoGroup.UseVisualStyleBackColor = True
        '
        'cmbMisoGroup
        '
        Me.cmbMisoGroup.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmbMisoGroup.FormattingEnabled = True
        Me.cmbMisoGroup.Items.AddRange(New Object() {"1", "2"})
        Me.cmbMisoGroup.Location = New System.Drawing.Point(580, 25)
        Me.cmbMisoGroup.Name = "cmbMisoGroup"
        Me.cmbMisoGroup.ReadOnly = True
        Me.cmbMisoGroup.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.StartsWith
        Me.cmbMisoGroup.Size = New System.Drawing.Size(47, 21)
        Me.cmbMisoGroup.TabIndex = 49
        Me.cmbMisoGroup.Text = "1"
        '
        'GtwTxItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.cmbMisoGroup)
        Me.Controls.Add(Me.chkMisoGroup)
        Me.Controls.Add(Me.nudCellId)
        Me.Controls.Add(Me.chkCellId)
        Me.Controls.Add(Me.txtLabel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nudTxId)
        Me.Controls.Add(Me.nudPower)
        Me.Controls.Add(Me.chkPower)
        Me.Controls.Add(Me.nudFrequencyOffset)
        Me.Controls.Add(Me.chkFrequencyOffset)
        Me.Controls.Add(Me.lblFrequencyOffset)
        Me.Controls.Add(Me.lblTimeOffset)
        Me.Controls.Add(Me.nudTimeOffset)
        Me.Controls.Add(Me.chkTimeOffset)
        Me.Controls.Add(Me.lblPower)
        Me.Name = "GtwTxItem"
        Me.Size = New System.Drawing.Size(804, 50)
        CType(Me.nudTxId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFrequencyOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTimeOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCellId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLabel As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudTxId As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudPower As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkPower As System.Windows.Forms.CheckBox
    Friend WithEvents nudFrequencyOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkFrequencyOffset As System.Windows.Forms.CheckBox
    Friend WithEvents lblFrequencyOffset As System.Windows.Forms.Label
    Friend WithEvents lblTimeOffset As System.Windows.Forms.Label
    Friend WithEvents nudTimeOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkTimeOffset As System.Windows.Forms.CheckBox
    Friend WithEvents lblPower As System.Windows.Forms.Label
    Friend WithEvents chkCellId As System.Windows.Forms.CheckBox
    Friend WithEvents nudCellId As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkMisoGroup As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMisoGroup As MyControls.ReadOnlyComboBox

End Class
