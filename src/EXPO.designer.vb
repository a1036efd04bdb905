<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EXPO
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
        Me.lblSlot = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MyPanel24 = New MyControls.MyPanel()
        Me.MyPanel21 = New MyControls.MyPanel()
        Me.Input1 = New MiveTro.Ports.Input()
        Me.Output1 = New MiveTro.Ports.Output()
        Me.MyPanel22 = New MyControls.MyPanel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MyPanel21.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSlot
        '
        Me.lblSlot.AutoSize = True
        Me.lblSlot.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.lblSlot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSlot.Location = New System.Drawing.Point(156, 4)
        Me.lblSlot.Name = "lblSlot"
        Me.lblSlot.Size = New System.Drawing.Size(56, 13)
        Me.lblSlot.TabIndex = 10
        Me.lblSlot.Text = "Front BNC"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 39)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(960, 10)
        Me.TableLayoutPanel2.TabIndex = 14
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(960, 39)
        Me.TableLayoutPanel1.TabIndex = 16
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Panel1.Controls.Add(Me.MyPanel24)
        Me.Panel1.Controls.Add(Me.MyPanel21)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(124, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(710, 39)
        Me.Panel1.TabIndex = 0
        '
        'MyPanel24
        '
        Me.MyPanel24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel24.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel24.BackColor2 = System.Drawing.Color.Lavender
        Me.MyPanel24.BlendFactor = 1.0!
        Me.MyPanel24.BlendPosition = 0.5!
        Me.MyPanel24.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.MyPanel24.BorderMode = MyControls.BorderMode.M_D_M_U
        Me.MyPanel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel24.Location = New System.Drawing.Point(124, -1)
        Me.MyPanel24.Name = "MyPanel24"
        Me.MyPanel24.PreventMouseWheelScroll = False
        Me.MyPanel24.Size = New System.Drawing.Size(462, 5)
        Me.MyPanel24.TabIndex = 10
        Me.MyPanel24.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel24.TextMarginHorizontal = 0
        Me.MyPanel24.TextMarginVertical = 0
        '
        'MyPanel21
        '
        Me.MyPanel21.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.MyPanel21.BlendFactor = 1.0!
        Me.MyPanel21.BlendPosition = 0.5!
        Me.MyPanel21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.MyPanel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel21.Controls.Add(Me.Input1)
        Me.MyPanel21.Controls.Add(Me.Output1)
        Me.MyPanel21.Controls.Add(Me.MyPanel22)
        Me.MyPanel21.Location = New System.Drawing.Point(0, 2)
        Me.MyPanel21.Margin = New System.Windows.Forms.Padding(0)
        Me.MyPanel21.Name = "MyPanel21"
        Me.MyPanel21.PreventMouseWheelScroll = False
        Me.MyPanel21.Size = New System.Drawing.Size(710, 37)
        Me.MyPanel21.TabIndex = 9
        Me.MyPanel21.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel21.TextMarginHorizontal = 0
        Me.MyPanel21.TextMarginVertical = 0
        '
        'Input1
        '
        Me.Input1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Input1.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Input1.BackColor1 = System.Drawing.SystemColors.Control
        Me.Input1.BackColor2 = System.Drawing.SystemColors.Control
        Me.Input1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Input1.ConnectionFrom = Nothing
        Me.Input1.Location = New System.Drawing.Point(585, 9)
        Me.Input1.Name = "Input1"
        Me.Input1.Properties = Nothing
        Me.Input1.ReadOnly = False
        Me.Input1.Size = New System.Drawing.Size(34, 18)
        Me.Input1.TabIndex = 18
        Me.Input1.ToolTipMessage = Nothing
        Me.Input1.Visible = False
        '
        'Output1
        '
        Me.Output1.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.Output1.BackColor1 = System.Drawing.SystemColors.Control
        Me.Output1.BackColor2 = System.Drawing.SystemColors.Control
        Me.Output1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Output1.Connecting = False
        Me.Output1.Location = New System.Drawing.Point(91, 9)
        Me.Output1.Name = "Output1"
        Me.Output1.Properties = Nothing
        Me.Output1.ReadOnly = False
        Me.Output1.Size = New System.Drawing.Size(34, 18)
        Me.Output1.TabIndex = 17
        Me.Output1.Visible = False
        '
        'MyPanel22
        '
        Me.MyPanel22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel22.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel22.BackColor2 = System.Drawing.Color.Lavender
        Me.MyPanel22.BlendFactor = 1.0!
        Me.MyPanel22.BlendPosition = 0.5!
        Me.MyPanel22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.MyPanel22.BorderMode = MyControls.BorderMode.M_D_M_U
        Me.MyPanel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel22.Location = New System.Drawing.Point(124, 1)
        Me.MyPanel22.Name = "MyPanel22"
        Me.MyPanel22.PreventMouseWheelScroll = False
        Me.MyPanel22.Size = New System.Drawing.Size(462, 36)
        Me.MyPanel22.TabIndex = 5
        Me.MyPanel22.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel22.TextMarginHorizontal = 0
        Me.MyPanel22.TextMarginVertical = 0
        '
        'EXPO
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Controls.Add(Me.lblSlot)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Name = "EXPO"
        Me.Size = New System.Drawing.Size(960, 46)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.MyPanel21.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSlot As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MyPanel21 As MyControls.MyPanel
    Friend WithEvents MyPanel22 As MyControls.MyPanel
    Friend WithEvents MyPanel24 As MyControls.MyPanel
    Friend WithEvents Output1 As MiveTro.Ports.Output
    Friend WithEvents Input1 As MiveTro.Ports.Input

End Class
