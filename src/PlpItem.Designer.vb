<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PlpItem
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlFields = New MyControls.MyPanel()
        Me.nudBitrate = New System.Windows.Forms.NumericUpDown()
        Me.txtUsedCells = New System.Windows.Forms.TextBox()
        Me.txtTiEfficiency = New System.Windows.Forms.TextBox()
        Me.cmbRotation = New MyControls.ReadOnlyComboBox()
        Me.cmbISSY = New MyControls.ReadOnlyComboBox()
        Me.cmbNullPacketDeletion = New MyControls.ReadOnlyComboBox()
        Me.cmbBbHeaderType = New MyControls.ReadOnlyComboBox()
        Me.nudTiLength = New System.Windows.Forms.NumericUpDown()
        Me.cmbTiType = New MyControls.ReadOnlyComboBox()
        Me.nudFecBlocks = New System.Windows.Forms.NumericUpDown()
        Me.cmbFecType = New MyControls.ReadOnlyComboBox()
        Me.cmbConstellation = New MyControls.ReadOnlyComboBox()
        Me.cmbCodeRate = New MyControls.ReadOnlyComboBox()
        Me.cmbType = New MyControls.ReadOnlyComboBox()
        Me.nudGroupID = New System.Windows.Forms.NumericUpDown()
        Me.nudID = New System.Windows.Forms.NumericUpDown()
        Me.pnlTop = New MyControls.MyPanel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlFields.SuspendLayout()
        CType(Me.nudBitrate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTiLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFecBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGroupID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFields
        '
        Me.pnlFields.BackColor = System.Drawing.SystemColors.Control
        Me.pnlFields.BlendFactor = 1.0!
        Me.pnlFields.BlendPosition = 0.5!
        Me.pnlFields.BorderMode = MyControls.BorderMode.TopRightBottomLeft
        Me.pnlFields.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFields.Controls.Add(Me.nudBitrate)
        Me.pnlFields.Controls.Add(Me.txtUsedCells)
        Me.pnlFields.Controls.Add(Me.txtTiEfficiency)
        Me.pnlFields.Controls.Add(Me.cmbRotation)
        Me.pnlFields.Controls.Add(Me.cmbISSY)
        Me.pnlFields.Controls.Add(Me.cmbNullPacketDeletion)
        Me.pnlFields.Controls.Add(Me.cmbBbHeaderType)
        Me.pnlFields.Controls.Add(Me.nudTiLength)
        Me.pnlFields.Controls.Add(Me.cmbTiType)
        Me.pnlFields.Controls.Add(Me.nudFecBlocks)
        Me.pnlFields.Controls.Add(Me.cmbFecType)
        Me.pnlFields.Controls.Add(Me.cmbConstellation)
        Me.pnlFields.Controls.Add(Me.cmbCodeRate)
        Me.pnlFields.Controls.Add(Me.cmbType)
        Me.pnlFields.Controls.Add(Me.nudGroupID)
        Me.pnlFields.Controls.Add(Me.nudID)
        Me.pnlFields.Enabled = False
        Me.pnlFields.Location = New System.Drawing.Point(0, 20)
        Me.pnlFields.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.pnlFields.Name = "pnlFields"
        Me.pnlFields.PreventMouseWheelScroll = False
        Me.pnlFields.Size = New System.Drawing.Size(76, 370)
        Me.pnlFields.TabIndex = 0
        Me.pnlFields.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlFields.TextMarginHorizontal = 0
        Me.pnlFields.TextMarginVertical = 0
        '
        'nudBitrate
        '
        Me.nudBitrate.DecimalPlaces = 1
        Me.nudBitrate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudBitrate.Location = New System.Drawing.Point(5, 347)
        Me.nudBitrate.Name = "nudBitrate"
        Me.nudBitrate.Size = New System.Drawing.Size(66, 20)
        Me.nudBitrate.TabIndex = 215
        '
        'txtUsedCells
        '
        Me.txtUsedCells.Location = New System.Drawing.Point(5, 323)
        Me.txtUsedCells.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUsedCells.Name = "txtUsedCells"
        Me.txtUsedCells.ReadOnly = True
        Me.txtUsedCells.Size = New System.Drawing.Size(66, 20)
        Me.txtUsedCells.TabIndex = 214
        Me.txtUsedCells.Text = "0"
        Me.txtUsedCells.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTiEfficiency
        '
        Me.txtTiEfficiency.Location = New System.Drawing.Point(5, 301)
        Me.txtTiEfficiency.Margin = New System.Windows.Forms.Padding(1)
        Me.txtTiEfficiency.Name = "txtTiEfficiency"
        Me.txtTiEfficiency.ReadOnly = True
        Me.txtTiEfficiency.Size = New System.Drawing.Size(66, 20)
        Me.txtTiEfficiency.TabIndex = 213
        Me.txtTiEfficiency.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbRotation
        '
        Me.cmbRotation.FormattingEnabled = True
        Me.cmbRotation.Items.AddRange(New Object() {"Normal", "Rotated"})
        Me.cmbRotation.Location = New System.Drawing.Point(5, 165)
        Me.cmbRotation.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbRotation.Name = "cmbRotation"
        Me.cmbRotation.ReadOnly = True
        Me.cmbRotation.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.MatchBeginning
        Me.cmbRotation.Size = New System.Drawing.Size(66, 21)
        Me.cmbRotation.TabIndex = 212
        Me.cmbRotation.Text = "Rotated"
        '
        'cmbISSY
        '
        Me.cmbISSY.FormattingEnabled = True
        Me.cmbISSY.Items.AddRange(New Object() {"Disabled", "Short", "Long"})
        Me.cmbISSY.Location = New System.Drawing.Point(5, 119)
        Me.cmbISSY.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbISSY.Name = "cmbISSY"
        Me.cmbISSY.ReadOnly = True
        Me.cmbISSY.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.MatchBeginning
        Me.cmbISSY.Size = New System.Drawing.Size(66, 21)
        Me.cmbISSY.TabIndex = 210
        Me.cmbISSY.Text = "Disabled"
        '
        'cmbNullPacketDeletion
        '
        Me.cmbNullPacketDeletion.FormattingEnabled = True
        Me.cmbNullPacketDeletion.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cmbNullPacketDeletion.Location = New System.Drawing.Point(5, 96)
        Me.cmbNullPacketDeletion.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbNullPacketDeletion.Name = "cmbNullPacketDeletion"
        Me.cmbNullPacketDeletion.ReadOnly = True
        Me.cmbNullPacketDeletion.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.MatchBeginning
        Me.cmbNullPacketDeletion.Size = New System.Drawing.Size(66, 21)
        Me.cmbNullPacketDeletion.TabIndex = 209
        Me.cmbNullPacketDeletion.Text = "Disabled"
        '
        'cmbBbHeaderType
        '
        Me.cmbBbHeaderType.FormattingEnabled = True
        Me.cmbBbHeaderType.Items.AddRange(New Object() {"Normal", "High Eff"})
        Me.cmbBbHeaderType.Location = New System.Drawing.Point(5, 73)
        Me.cmbBbHeaderType.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbBbHeaderType.Name = "cmbBbHeaderType"
        Me.cmbBbHeaderType.ReadOnly = True
        Me.cmbBbHeaderType.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.MatchBeginning
        Me.cmbBbHeaderType.Size = New System.Drawing.Size(66, 21)
        Me.cmbBbHeaderType.TabIndex = 208
        Me.cmbBbHeaderType.Text = "High Eff"
        '
        'nudTiLength
        '
        Me.nudTiLength.Location = New System.Drawing.Point(5, 279)
        Me.nudTiLength.Margin = New System.Windows.Forms.Padding(1)
        Me.nudTiLength.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudTiLength.Name = "nudTiLength"
        Me.nudTiLength.Size = New System.Drawing.Size(66, 20)
        Me.nudTiLength.TabIndex = 206
        Me.nudTiLength.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'cmbTiType
        '
        Me.cmbTiType.FormattingEnabled = True
        Me.cmbTiType.Items.AddRange(New Object() {"Single", "Multiple"})
        Me.cmbTiType.Location = New System.Drawing.Point(5, 256)
        Me.cmbTiType.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbTiType.Name = "cmbTiType"
        Me.cmbTiType.ReadOnly = True
        Me.cmbTiType.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.MatchBeginning
        Me.cmbTiType.Size = New System.Drawing.Size(66, 21)
        Me.cmbTiType.TabIndex = 205
        Me.cmbTiType.Text = "Single"
        '
        'nudFecBlocks
        '
        Me.nudFecBlocks.Location = New System.Drawing.Point(5, 234)
        Me.nudFecBlocks.Margin = New System.Windows.Forms.Padding(1)
        Me.nudFecBlocks.Maximum = New Decimal(New Integer() {1023, 0, 0, 0})
        Me.nudFecBlocks.Name = "nudFecBlocks"
        Me.nudFecBlocks.Size = New System.Drawing.Size(66, 20)
        Me.nudFecBlocks.TabIndex = 204
        Me.nudFecBlocks.Value = New Decimal(New Integer() {34, 0, 0, 0})
        '
        'cmbFecType
        '
        Me.cmbFecType.FormattingEnabled = True
        Me.cmbFecType.Items.AddRange(New Object() {"16k", "64k"})
        Me.cmbFecType.Location = New System.Drawing.Point(5, 211)
        Me.cmbFecType.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbFecType.Name = "cmbFecType"
        Me.cmbFecType.ReadOnly = True
        Me.cmbFecType.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.MatchBeginning
        Me.cmbFecType.Size = New System.Drawing.Size(66, 21)
        Me.cmbFecType.TabIndex = 202
        Me.cmbFecType.Text = "16k"
        '
        'cmbConstellation
        '
        Me.cmbConstellation.FormattingEnabled = True
        Me.cmbConstellation.Items.AddRange(New Object() {"QPSK", "16QAM", "64QAM", "256QAM"})
        Me.cmbConstellation.Location = New System.Drawing.Point(5, 142)
        Me.cmbConstellation.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbConstellation.Name = "cmbConstellation"
        Me.cmbConstellation.ReadOnly = True
        Me.cmbConstellation.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.MatchBeginning
        Me.cmbConstellation.Size = New System.Drawing.Size(66, 21)
        Me.cmbConstellation.TabIndex = 203
        Me.cmbConstellation.Text = "QPSK"
        '
        'cmbCodeRate
        '
        Me.cmbCodeRate.FormattingEnabled = True
        Me.cmbCodeRate.Items.AddRange(New Object() {"1/2", "3/5", "2/3", "3/4", "4/5", "5/6"})
        Me.cmbCodeRate.Location = New System.Drawing.Point(5, 188)
        Me.cmbCodeRate.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbCodeRate.Name = "cmbCodeRate"
        Me.cmbCodeRate.ReadOnly = True
        Me.cmbCodeRate.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.MatchBeginning
        Me.cmbCodeRate.Size = New System.Drawing.Size(66, 21)
        Me.cmbCodeRate.TabIndex = 201
        Me.cmbCodeRate.Text = "3/4"
        '
        'cmbType
        '
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"Common", "Type 1", "Type 2"})
        Me.cmbType.Location = New System.Drawing.Point(5, 50)
        Me.cmbType.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.ReadOnly = True
        Me.cmbType.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.MatchBeginning
        Me.cmbType.Size = New System.Drawing.Size(66, 21)
        Me.cmbType.TabIndex = 200
        Me.cmbType.Text = "Type 1"
        '
        'nudGroupID
        '
        Me.nudGroupID.Location = New System.Drawing.Point(5, 28)
        Me.nudGroupID.Margin = New System.Windows.Forms.Padding(1)
        Me.nudGroupID.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudGroupID.Name = "nudGroupID"
        Me.nudGroupID.Size = New System.Drawing.Size(66, 20)
        Me.nudGroupID.TabIndex = 199
        '
        'nudID
        '
        Me.nudID.Location = New System.Drawing.Point(5, 6)
        Me.nudID.Margin = New System.Windows.Forms.Padding(1)
        Me.nudID.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudID.Name = "nudID"
        Me.nudID.Size = New System.Drawing.Size(66, 20)
        Me.nudID.TabIndex = 198
        '
        'pnlTop
        '
        Me.pnlTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTop.BackColor = System.Drawing.Color.Khaki
        Me.pnlTop.BackColor2 = System.Drawing.Color.DarkKhaki
        Me.pnlTop.BlendFactor = 1.0!
        Me.pnlTop.BlendPosition = 0.5!
        Me.pnlTop.BorderColor = System.Drawing.SystemColors.Control
        Me.pnlTop.BorderMode = MyControls.BorderMode.TopRightBottomLeft
        Me.pnlTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTop.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.PreventMouseWheelScroll = False
        Me.pnlTop.Size = New System.Drawing.Size(76, 20)
        Me.pnlTop.TabIndex = 26
        Me.pnlTop.Text = "PLP 1"
        Me.pnlTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlTop.TextMarginHorizontal = 0
        Me.pnlTop.TextMarginVertical = 0
        '
        'PlpItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlFields)
        Me.Name = "PlpItem"
        Me.Size = New System.Drawing.Size(76, 390)
        Me.pnlFields.ResumeLayout(False)
        Me.pnlFields.PerformLayout()
        CType(Me.nudBitrate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTiLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFecBlocks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGroupID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFields As MyControls.MyPanel
    Friend WithEvents cmbISSY As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbNullPacketDeletion As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbBbHeaderType As MyControls.ReadOnlyComboBox
    Friend WithEvents nudTiLength As NumericUpDown
    Friend WithEvents cmbTiType As MyControls.ReadOnlyComboBox
    Friend WithEvents nudFecBlocks As NumericUpDown
    Friend WithEvents cmbFecType As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbConstellation As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbCodeRate As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbType As MyControls.ReadOnlyComboBox
    Friend WithEvents nudGroupID As NumericUpDown
    Friend WithEvents nudID As NumericUpDown
    Friend WithEvents cmbRotation As MyControls.ReadOnlyComboBox
    Friend WithEvents pnlTop As MyControls.MyPanel
    Friend WithEvents txtTiEfficiency As TextBox
    Friend WithEvents txtUsedCells As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents nudBitrate As NumericUpDown
End Class
