<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SubMenuPanelItem
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel = New MyControls.MyPanel()
        Me.lbl = New System.Windows.Forms.Label()
        Me.ComboBox = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.TextBox = New System.Windows.Forms.TextBox()
        Me.Panel.SuspendLayout()
        CType(Me.NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel
        '
        Me.Panel.BackColor = System.Drawing.SystemColors.Control
        Me.Panel.BackColor2 = System.Drawing.Color.Transparent
        Me.Panel.BlendFactor = 1.0!
        Me.Panel.BlendPosition = 0.5!
        Me.Panel.BorderColor = System.Drawing.Color.Silver
        Me.Panel.BorderWidth = 1.0!
        Me.Panel.Controls.Add(Me.lbl)
        Me.Panel.Curvature = 1
        Me.Panel.Location = New System.Drawing.Point(0, 0)
        Me.Panel.Name = "Panel"
        Me.Panel.PreventMouseWheelScroll = False
        Me.Panel.Size = New System.Drawing.Size(84, 18)
        Me.Panel.TabIndex = 11
        Me.Panel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Panel.TextMarginHorizontal = 0
        Me.Panel.TextMarginVertical = 0
        '
        'lbl
        '
        Me.lbl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl.AutoSize = True
        Me.lbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl.Location = New System.Drawing.Point(1, 2)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(17, 13)
        Me.lbl.TabIndex = 1
        Me.lbl.Text = "lbl"
        Me.lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox
        '
        Me.ComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComboBox.ItemHeight = 13
        Me.ComboBox.Location = New System.Drawing.Point(117, 0)
        Me.ComboBox.Name = "ComboBox"
        Me.ComboBox.Size = New System.Drawing.Size(108, 21)
        Me.ComboBox.TabIndex = 10
        Me.ComboBox.Visible = False
        '
        'NumericUpDown
        '
        Me.NumericUpDown.BackColor = System.Drawing.SystemColors.Window
        Me.NumericUpDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NumericUpDown.Location = New System.Drawing.Point(117, 0)
        Me.NumericUpDown.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown.Name = "NumericUpDown"
        Me.NumericUpDown.Size = New System.Drawing.Size(107, 20)
        Me.NumericUpDown.TabIndex = 9
        Me.NumericUpDown.TabStop = False
        Me.NumericUpDown.Visible = False
        '
        'TextBox
        '
        Me.TextBox.Location = New System.Drawing.Point(117, 0)
        Me.TextBox.Name = "TextBox"
        Me.TextBox.Size = New System.Drawing.Size(107, 20)
        Me.TextBox.TabIndex = 12
        Me.TextBox.Visible = False
        '
        'SubMenuPanelItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.NumericUpDown)
        Me.Controls.Add(Me.TextBox)
        Me.Controls.Add(Me.ComboBox)
        Me.Name = "SubMenuPanelItem"
        Me.Size = New System.Drawing.Size(225, 21)
        Me.Panel.ResumeLayout(False)
        Me.Panel.PerformLayout()
        CType(Me.NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel As MyControls.MyPanel
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox As System.Windows.Forms.TextBox
End Class
