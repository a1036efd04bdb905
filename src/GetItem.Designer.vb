<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GetItem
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
        Me.lbl = New System.Windows.Forms.Label()
        Me.StateLabel = New MiveTro.StateLabel()
        Me.SuspendLayout()
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Location = New System.Drawing.Point(3, 2)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(17, 13)
        Me.lbl.TabIndex = 9
        Me.lbl.Text = "lbl"
        '
        'StateLabel
        '
        Me.StateLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel.BlendFactor = 1.0!
        Me.StateLabel.BlendPosition = 0.5!
        Me.StateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel.Location = New System.Drawing.Point(86, 1)
        Me.StateLabel.Name = "StateLabel"
        Me.StateLabel.PreventMouseWheelScroll = False
        Me.StateLabel.ShowAsNormalLabel = False
        Me.StateLabel.Size = New System.Drawing.Size(92, 15)
        Me.StateLabel.TabIndex = 131
        Me.StateLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel.TextMarginHorizontal = 0
        Me.StateLabel.TextMarginVertical = 0
        Me.StateLabel.VarName = Nothing
        '
        'GetItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.StateLabel)
        Me.Controls.Add(Me.lbl)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "GetItem"
        Me.Size = New System.Drawing.Size(178, 17)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents StateLabel As MiveTro.StateLabel

End Class
