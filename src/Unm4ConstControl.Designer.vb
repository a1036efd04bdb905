<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Unm4ConstControl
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
        Me.pnl4 = New MyControls.MyPanel()
        Me.pnl16 = New MyControls.MyPanel()
        Me.pnl32 = New MyControls.MyPanel()
        Me.pnl64 = New MyControls.MyPanel()
        Me.pnl128 = New MyControls.MyPanel()
        Me.pnl256 = New MyControls.MyPanel()
        Me.pnl512 = New MyControls.MyPanel()
        Me.pnl1024 = New MyControls.MyPanel()
        Me.SuspendLayout()
        '
        'pnl4
        '
        Me.pnl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl4.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl4.BlendFactor = 1.0!
        Me.pnl4.BlendPosition = 0.5!
        Me.pnl4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl4.ForeColor = System.Drawing.Color.Indigo
        Me.pnl4.Location = New System.Drawing.Point(0, 0)
        Me.pnl4.Name = "pnl4"
        Me.pnl4.PreventMouseWheelScroll = False
        Me.pnl4.Size = New System.Drawing.Size(50, 13)
        Me.pnl4.TabIndex = 914
        Me.pnl4.Text = "QPSK"
        Me.pnl4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnl4.TextMarginHorizontal = 1
        Me.pnl4.TextMarginVertical = -1
        '
        'pnl16
        '
        Me.pnl16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl16.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl16.BlendFactor = 1.0!
        Me.pnl16.BlendPosition = 0.5!
        Me.pnl16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl16.ForeColor = System.Drawing.Color.Indigo
        Me.pnl16.Location = New System.Drawing.Point(0, 12)
        Me.pnl16.Name = "pnl16"
        Me.pnl16.PreventMouseWheelScroll = False
        Me.pnl16.Size = New System.Drawing.Size(50, 13)
        Me.pnl16.TabIndex = 913
        Me.pnl16.Text = "16 QAM"
        Me.pnl16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnl16.TextMarginHorizontal = 1
        Me.pnl16.TextMarginVertical = -1
        '
        'pnl32
        '
        Me.pnl32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl32.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl32.BlendFactor = 1.0!
        Me.pnl32.BlendPosition = 0.5!
        Me.pnl32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl32.ForeColor = System.Drawing.Color.Indigo
        Me.pnl32.Location = New System.Drawing.Point(0, 24)
        Me.pnl32.Name = "pnl32"
        Me.pnl32.PreventMouseWheelScroll = False
        Me.pnl32.Size = New System.Drawing.Size(50, 13)
        Me.pnl32.TabIndex = 912
        Me.pnl32.Text = "32 QAM"
        Me.pnl32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnl32.TextMarginHorizontal = 1
        Me.pnl32.TextMarginVertical = -1
        '
        'pnl64
        '
        Me.pnl64.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl64.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl64.BlendFactor = 1.0!
        Me.pnl64.BlendPosition = 0.5!
        Me.pnl64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl64.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl64.ForeColor = System.Drawing.Color.Indigo
        Me.pnl64.Location = New System.Drawing.Point(0, 36)
        Me.pnl64.Name = "pnl64"
        Me.pnl64.PreventMouseWheelScroll = False
        Me.pnl64.Size = New System.Drawing.Size(50, 13)
        Me.pnl64.TabIndex = 911
        Me.pnl64.Text = "64 QAM"
        Me.pnl64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnl64.TextMarginHorizontal = 1
        Me.pnl64.TextMarginVertical = -1
        '
        'pnl128
        '
        Me.pnl128.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl128.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl128.BlendFactor = 1.0!
        Me.pnl128.BlendPosition = 0.5!
        Me.pnl128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl128.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl128.ForeColor = System.Drawing.Color.Indigo
        Me.pnl128.Location = New System.Drawing.Point(0, 48)
        Me.pnl128.Name = "pnl128"
        Me.pnl128.PreventMouseWheelScroll = False
        Me.pnl128.Size = New System.Drawing.Size(50, 13)
        Me.pnl128.TabIndex = 910
        Me.pnl128.Text = "128 QAM"
        Me.pnl128.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnl128.TextMarginHorizontal = 1
        Me.pnl128.TextMarginVertical = -1
        '
        'pnl256
        '
        Me.pnl256.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl256.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl256.BlendFactor = 1.0!
        Me.pnl256.BlendPosition = 0.5!
        Me.pnl256.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl256.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl256.ForeColor = System.Drawing.Color.Indigo
        Me.pnl256.Location = New System.Drawing.Point(0, 60)
        Me.pnl256.Name = "pnl256"
        Me.pnl256.PreventMouseWheelScroll = False
        Me.pnl256.Size = New System.Drawing.Size(50, 13)
        Me.pnl256.TabIndex = 909
        Me.pnl256.Text = "256 QAM"
        Me.pnl256.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnl256.TextMarginHorizontal = 1
        Me.pnl256.TextMarginVertical = -1
        '
        'pnl512
        '
        Me.pnl512.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl512.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl512.BlendFactor = 1.0!
        Me.pnl512.BlendPosition = 0.5!
        Me.pnl512.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl512.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl512.ForeColor = System.Drawing.Color.Indigo
        Me.pnl512.Location = New System.Drawing.Point(0, 72)
        Me.pnl512.Name = "pnl512"
        Me.pnl512.PreventMouseWheelScroll = False
        Me.pnl512.Size = New System.Drawing.Size(50, 13)
        Me.pnl512.TabIndex = 908
        Me.pnl512.Text = "512 QAM"
        Me.pnl512.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnl512.TextMarginHorizontal = 1
        Me.pnl512.TextMarginVertical = -1
        '
        'pnl1024
        '
        Me.pnl1024.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl1024.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl1024.BlendFactor = 1.0!
        Me.pnl1024.BlendPosition = 0.5!
        Me.pnl1024.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl1024.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl1024.ForeColor = System.Drawing.Color.Indigo
        Me.pnl1024.Location = New System.Drawing.Point(0, 84)
        Me.pnl1024.Name = "pnl1024"
        Me.pnl1024.PreventMouseWheelScroll = False
        Me.pnl1024.Size = New System.Drawing.Size(50, 13)
        Me.pnl1024.TabIndex = 907
        Me.pnl1024.Text = "1024 QAM"
        Me.pnl1024.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnl1024.TextMarginHorizontal = 1
        Me.pnl1024.TextMarginVertical = -1
        '
        'Unm4ConstControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.SandyBrown
        Me.Controls.Add(Me.pnl4)
        Me.Controls.Add(Me.pnl16)
        Me.Controls.Add(Me.pnl32)
        Me.Controls.Add(Me.pnl64)
        Me.Controls.Add(Me.pnl128)
        Me.Controls.Add(Me.pnl256)
        Me.Controls.Add(Me.pnl512)
        Me.Controls.Add(Me.pnl1024)
        Me.Name = "Unm4ConstControl"
        Me.Size = New System.Drawing.Size(50, 97)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl4 As MyControls.MyPanel
    Friend WithEvents pnl16 As MyControls.MyPanel
    Friend WithEvents pnl32 As MyControls.MyPanel
    Friend WithEvents pnl64 As MyControls.MyPanel
    Friend WithEvents pnl128 As MyControls.MyPanel
    Friend WithEvents pnl256 As MyControls.MyPanel
    Friend WithEvents pnl512 As MyControls.MyPanel
    Friend WithEvents pnl1024 As MyControls.MyPanel

End Class
