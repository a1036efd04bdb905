<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class T2SettingsPanel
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(T2SettingsPanel))
        Me.TabControl = New MyControls.MyTabControl()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tbpBase = New MyControls.MyTabControl.MyTabPage()
        Me.BaseL1PreAndPlpPanel = New MiveTro.L1PreAndPlpPanel()
        Me.tbpLite = New MyControls.MyTabControl.MyTabPage()
        Me.LiteL1PreAndPlpPanel = New MiveTro.L1PreAndPlpPanel()
        Me.LitePlpBitrateItem6 = New MiveTro.PlpBitrateItem()
        Me.LitePlpBitrateItem5 = New MiveTro.PlpBitrateItem()
        Me.LitePlpBitrateItem4 = New MiveTro.PlpBitrateItem()
        Me.LitePlpBitrateItem3 = New MiveTro.PlpBitrateItem()
        Me.LitePlpBitrateItem2 = New MiveTro.PlpBitrateItem()
        Me.LitePlpBitrateItem1 = New MiveTro.PlpBitrateItem()
        Me.BasePlpBitrateItem6 = New MiveTro.PlpBitrateItem()
        Me.BasePlpBitrateItem5 = New MiveTro.PlpBitrateItem()
        Me.BasePlpBitrateItem4 = New MiveTro.PlpBitrateItem()
        Me.BasePlpBitrateItem3 = New MiveTro.PlpBitrateItem()
        Me.BasePlpBitrateItem2 = New MiveTro.PlpBitrateItem()
        Me.BasePlpBitrateItem1 = New MiveTro.PlpBitrateItem()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.tbpBase.SuspendLayout()
        Me.tbpLite.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Alignment = MyControls.MyTabControl.MyTabControlAlignment.Top
        Me.TabControl.AlwaysShowClose = False
        Me.TabControl.AlwaysShowMenuGlyph = False
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabControl.BarColor = System.Drawing.SystemColors.ControlLight
        Me.TabControl.BarColor2 = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.TabControl.BarForeColor = System.Drawing.SystemColors.WindowText
        Me.TabControl.BarSelectedForeColor = System.Drawing.SystemColors.WindowText
        Me.TabControl.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TabControl.CloseButtonBehavior = MyControls.MyTabControl.CloseButtonFunction.SetInactiveAndInvisible
        Me.TabControl.CloseButtonEnabled = True
        Me.TabControl.DrawBarBorder = False
        Me.TabControl.DrawPageBars = True
        Me.TabControl.DrawPageBorder = False
        Me.TabControl.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TabControl.ImageList = Me.ImageList1
        Me.TabControl.ImageSize = New System.Drawing.Size(10, 10)
        Me.TabControl.Items.AddRange(New MyControls.MyTabControl.MyTabPage() {Me.tbpBase, Me.tbpLite})
        Me.TabControl.Location = New System.Drawing.Point(3, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.SelectedItem = Me.tbpBase
        Me.TabControl.SelectedTabColor = System.Drawing.Color.Khaki
        Me.TabControl.SelectedTabColor2 = System.Drawing.Color.Khaki
        Me.TabControl.Size = New System.Drawing.Size(632, 493)
        Me.TabControl.TabColor = System.Drawing.SystemColors.ControlLightLight
        Me.TabControl.TabIndex = 4
        Me.TabControl.TabItemPadding = 1
        Me.TabControl.Text = "FaTabStrip1"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "black11.png")
        Me.ImageList1.Images.SetKeyName(1, "green.png")
        Me.ImageList1.Images.SetKeyName(2, "red.png")
        '
        'tbpBase
        '
        Me.tbpBase.BackColor = System.Drawing.SystemColors.Control
        Me.tbpBase.CanClose = False
        Me.tbpBase.Controls.Add(Me.BaseL1PreAndPlpPanel)
        Me.tbpBase.ImageIndex = -1
        Me.tbpBase.IsDrawn = True
        Me.tbpBase.Name = "tbpBase"
        Me.tbpBase.Selected = True
        Me.tbpBase.Size = New System.Drawing.Size(632, 466)
        Me.tbpBase.TabIndex = 0
        Me.tbpBase.Title = "BASE Profile"
        '
        'BaseL1PreAndPlpPanel
        '
        Me.BaseL1PreAndPlpPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BaseL1PreAndPlpPanel.Automatic = True
        Me.BaseL1PreAndPlpPanel.BackColor = System.Drawing.SystemColors.Control
        Me.BaseL1PreAndPlpPanel.Location = New System.Drawing.Point(0, -1)
        Me.BaseL1PreAndPlpPanel.Name = "BaseL1PreAndPlpPanel"
        Me.BaseL1PreAndPlpPanel.Size = New System.Drawing.Size(526, 466)
        Me.BaseL1PreAndPlpPanel.TabIndex = 0
        Me.BaseL1PreAndPlpPanel.UseLiteProfile = False
        '
        'tbpLite
        '
        Me.tbpLite.BackColor = System.Drawing.SystemColors.Control
        Me.tbpLite.CanClose = False
        Me.tbpLite.Controls.Add(Me.LiteL1PreAndPlpPanel)
        Me.tbpLite.ImageIndex = -1
        Me.tbpLite.IsDrawn = True
        Me.tbpLite.Name = "tbpLite"
        Me.tbpLite.Size = New System.Drawing.Size(632, 466)
        Me.tbpLite.TabIndex = 1
        Me.tbpLite.Title = "LITE Profile"
        '
        'LiteL1PreAndPlpPanel
        '
        Me.LiteL1PreAndPlpPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LiteL1PreAndPlpPanel.Automatic = True
        Me.LiteL1PreAndPlpPanel.BackColor = System.Drawing.SystemColors.Control
        Me.LiteL1PreAndPlpPanel.Location = New System.Drawing.Point(0, -1)
        Me.LiteL1PreAndPlpPanel.Name = "LiteL1PreAndPlpPanel"
        Me.LiteL1PreAndPlpPanel.Size = New System.Drawing.Size(630, 466)
        Me.LiteL1PreAndPlpPanel.TabIndex = 1
        Me.LiteL1PreAndPlpPanel.UseLiteProfile = True
        '
        'LitePlpBitrateItem6
        '
        Me.LitePlpBitrateItem6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LitePlpBitrateItem6.Bitrate = 0R
        Me.LitePlpBitrateItem6.ConfigurationLabel = "256QAM - 3/4"
        Me.LitePlpBitrateItem6.Enabled = False
        Me.LitePlpBitrateItem6.Location = New System.Drawing.Point(647, 455)
        Me.LitePlpBitrateItem6.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.LitePlpBitrateItem6.MaxBitrate = 0R
        Me.LitePlpBitrateItem6.Name = "LitePlpBitrateItem6"
        Me.LitePlpBitrateItem6.PlpLabel = "LITE PLP 6"
        Me.LitePlpBitrateItem6.Size = New System.Drawing.Size(185, 31)
        Me.LitePlpBitrateItem6.TabIndex = 18
        Me.LitePlpBitrateItem6.UseLiteProfile = True
        '
        'LitePlpBitrateItem5
        '
        Me.LitePlpBitrateItem5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LitePlpBitrateItem5.Bitrate = 0R
        Me.LitePlpBitrateItem5.ConfigurationLabel = "256QAM - 3/4"
        Me.LitePlpBitrateItem5.Enabled = False
        Me.LitePlpBitrateItem5.Location = New System.Drawing.Point(647, 418)
        Me.LitePlpBitrateItem5.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.LitePlpBitrateItem5.MaxBitrate = 0R
        Me.LitePlpBitrateItem5.Name = "LitePlpBitrateItem5"
        Me.LitePlpBitrateItem5.PlpLabel = "LITE PLP 5"
        Me.LitePlpBitrateItem5.Size = New System.Drawing.Size(185, 31)
        Me.LitePlpBitrateItem5.TabIndex = 17
        Me.LitePlpBitrateItem5.UseLiteProfile = True
        '
        'LitePlpBitrateItem4
        '
        Me.LitePlpBitrateItem4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LitePlpBitrateItem4.Bitrate = 0R
        Me.LitePlpBitrateItem4.ConfigurationLabel = "256QAM - 3/4"
        Me.LitePlpBitrateItem4.Enabled = False
        Me.LitePlpBitrateItem4.Location = New System.Drawing.Point(647, 381)
        Me.LitePlpBitrateItem4.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.LitePlpBitrateItem4.MaxBitrate = 0R
        Me.LitePlpBitrateItem4.Name = "LitePlpBitrateItem4"
        Me.LitePlpBitrateItem4.PlpLabel = "LITE PLP 4"
        Me.LitePlpBitrateItem4.Size = New System.Drawing.Size(185, 31)
        Me.LitePlpBitrateItem4.TabIndex = 16
        Me.LitePlpBitrateItem4.UseLiteProfile = True
        '
        'LitePlpBitrateItem3
        '
        Me.LitePlpBitrateItem3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LitePlpBitrateItem3.Bitrate = 0R
        Me.LitePlpBitrateItem3.ConfigurationLabel = "256QAM - 3/4"
        Me.LitePlpBitrateItem3.Enabled = False
        Me.LitePlpBitrateItem3.Location = New System.Drawing.Point(647, 344)
        Me.LitePlpBitrateItem3.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.LitePlpBitrateItem3.MaxBitrate = 0R
        Me.LitePlpBitrateItem3.Name = "LitePlpBitrateItem3"
        Me.LitePlpBitrateItem3.PlpLabel = "LITE PLP 3"
        Me.LitePlpBitrateItem3.Size = New System.Drawing.Size(185, 31)
        Me.LitePlpBitrateItem3.TabIndex = 15
        Me.LitePlpBitrateItem3.UseLiteProfile = True
        '
        'LitePlpBitrateItem2
        '
        Me.LitePlpBitrateItem2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LitePlpBitrateItem2.Bitrate = 0R
        Me.LitePlpBitrateItem2.ConfigurationLabel = "256QAM - 3/4"
        Me.LitePlpBitrateItem2.Enabled = False
        Me.LitePlpBitrateItem2.Location = New System.Drawing.Point(647, 307)
        Me.LitePlpBitrateItem2.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.LitePlpBitrateItem2.MaxBitrate = 0R
        Me.LitePlpBitrateItem2.Name = "LitePlpBitrateItem2"
        Me.LitePlpBitrateItem2.PlpLabel = "LITE PLP 2"
        Me.LitePlpBitrateItem2.Size = New System.Drawing.Size(185, 31)
        Me.LitePlpBitrateItem2.TabIndex = 14
        Me.LitePlpBitrateItem2.UseLiteProfile = True
        '
        'LitePlpBitrateItem1
        '
        Me.LitePlpBitrateItem1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LitePlpBitrateItem1.Bitrate = 0R
        Me.LitePlpBitrateItem1.ConfigurationLabel = "256QAM - 3/4"
        Me.LitePlpBitrateItem1.Location = New System.Drawing.Point(647, 270)
        Me.LitePlpBitrateItem1.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.LitePlpBitrateItem1.MaxBitrate = 0R
        Me.LitePlpBitrateItem1.Name = "LitePlpBitrateItem1"
        Me.LitePlpBitrateItem1.PlpLabel = "LITE PLP 1"
        Me.LitePlpBitrateItem1.Size = New System.Drawing.Size(185, 31)
        Me.LitePlpBitrateItem1.TabIndex = 13
        Me.LitePlpBitrateItem1.UseLiteProfile = True
        '
        'BasePlpBitrateItem6
        '
        Me.BasePlpBitrateItem6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BasePlpBitrateItem6.Bitrate = 0R
        Me.BasePlpBitrateItem6.ConfigurationLabel = "256QAM - 3/4"
        Me.BasePlpBitrateItem6.Enabled = False
        Me.BasePlpBitrateItem6.Location = New System.Drawing.Point(647, 214)
        Me.BasePlpBitrateItem6.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.BasePlpBitrateItem6.MaxBitrate = 0R
        Me.BasePlpBitrateItem6.Name = "BasePlpBitrateItem6"
        Me.BasePlpBitrateItem6.PlpLabel = "BASE PLP 6"
        Me.BasePlpBitrateItem6.Size = New System.Drawing.Size(185, 31)
        Me.BasePlpBitrateItem6.TabIndex = 12
        Me.BasePlpBitrateItem6.UseLiteProfile = False
        '
        'BasePlpBitrateItem5
        '
        Me.BasePlpBitrateItem5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BasePlpBitrateItem5.Bitrate = 0R
        Me.BasePlpBitrateItem5.ConfigurationLabel = "256QAM - 3/4"
        Me.BasePlpBitrateItem5.Enabled = False
        Me.BasePlpBitrateItem5.Location = New System.Drawing.Point(647, 177)
        Me.BasePlpBitrateItem5.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.BasePlpBitrateItem5.MaxBitrate = 0R
        Me.BasePlpBitrateItem5.Name = "BasePlpBitrateItem5"
        Me.BasePlpBitrateItem5.PlpLabel = "BASE PLP 5"
        Me.BasePlpBitrateItem5.Size = New System.Drawing.Size(185, 31)
        Me.BasePlpBitrateItem5.TabIndex = 11
        Me.BasePlpBitrateItem5.UseLiteProfile = False
        '
        'BasePlpBitrateItem4
        '
        Me.BasePlpBitrateItem4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BasePlpBitrateItem4.Bitrate = 0R
        Me.BasePlpBitrateItem4.ConfigurationLabel = "256QAM - 3/4"
        Me.BasePlpBitrateItem4.Enabled = False
        Me.BasePlpBitrateItem4.Location = New System.Drawing.Point(647, 140)
        Me.BasePlpBitrateItem4.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.BasePlpBitrateItem4.MaxBitrate = 0R
        Me.BasePlpBitrateItem4.Name = "BasePlpBitrateItem4"
        Me.BasePlpBitrateItem4.PlpLabel = "BASE PLP 4"
        Me.BasePlpBitrateItem4.Size = New System.Drawing.Size(185, 31)
        Me.BasePlpBitrateItem4.TabIndex = 10
        Me.BasePlpBitrateItem4.UseLiteProfile = False
        '
        'BasePlpBitrateItem3
        '
        Me.BasePlpBitrateItem3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BasePlpBitrateItem3.Bitrate = 0R
        Me.BasePlpBitrateItem3.ConfigurationLabel = "256QAM - 3/4"
        Me.BasePlpBitrateItem3.Enabled = False
        Me.BasePlpBitrateItem3.Location = New System.Drawing.Point(647, 103)
        Me.BasePlpBitrateItem3.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.BasePlpBitrateItem3.MaxBitrate = 0R
        Me.BasePlpBitrateItem3.Name = "BasePlpBitrateItem3"
        Me.BasePlpBitrateItem3.PlpLabel = "BASE PLP 3"
        Me.BasePlpBitrateItem3.Size = New System.Drawing.Size(185, 31)
        Me.BasePlpBitrateItem3.TabIndex = 9
        Me.BasePlpBitrateItem3.UseLiteProfile = False
        '
        'BasePlpBitrateItem2
        '
        Me.BasePlpBitrateItem2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BasePlpBitrateItem2.Bitrate = 0R
        Me.BasePlpBitrateItem2.ConfigurationLabel = "256QAM - 3/4"
        Me.BasePlpBitrateItem2.Enabled = False
        Me.BasePlpBitrateItem2.Location = New System.Drawing.Point(647, 66)
        Me.BasePlpBitrateItem2.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.BasePlpBitrateItem2.MaxBitrate = 0R
        Me.BasePlpBitrateItem2.Name = "BasePlpBitrateItem2"
        Me.BasePlpBitrateItem2.PlpLabel = "BASE PLP 2"
        Me.BasePlpBitrateItem2.Size = New System.Drawing.Size(185, 31)
        Me.BasePlpBitrateItem2.TabIndex = 8
        Me.BasePlpBitrateItem2.UseLiteProfile = False
        '
        'BasePlpBitrateItem1
        '
        Me.BasePlpBitrateItem1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BasePlpBitrateItem1.Bitrate = 0R
        Me.BasePlpBitrateItem1.ConfigurationLabel = "256QAM - 3/4"
        Me.BasePlpBitrateItem1.Location = New System.Drawing.Point(647, 29)
        Me.BasePlpBitrateItem1.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.BasePlpBitrateItem1.MaxBitrate = 0R
        Me.BasePlpBitrateItem1.Name = "BasePlpBitrateItem1"
        Me.BasePlpBitrateItem1.PlpLabel = "BASE PLP 1"
        Me.BasePlpBitrateItem1.Size = New System.Drawing.Size(185, 31)
        Me.BasePlpBitrateItem1.TabIndex = 7
        Me.BasePlpBitrateItem1.UseLiteProfile = False
        '
        'T2SettingsPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Controls.Add(Me.LitePlpBitrateItem6)
        Me.Controls.Add(Me.LitePlpBitrateItem5)
        Me.Controls.Add(Me.LitePlpBitrateItem4)
        Me.Controls.Add(Me.LitePlpBitrateItem3)
        Me.Controls.Add(Me.LitePlpBitrateItem2)
        Me.Controls.Add(Me.LitePlpBitrateItem1)
        Me.Controls.Add(Me.BasePlpBitrateItem6)
        Me.Controls.Add(Me.BasePlpBitrateItem5)
        Me.Controls.Add(Me.BasePlpBitrateItem4)
        Me.Controls.Add(Me.BasePlpBitrateItem3)
        Me.Controls.Add(Me.BasePlpBitrateItem2)
        Me.Controls.Add(Me.BasePlpBitrateItem1)
        Me.Controls.Add(Me.TabControl)
        Me.Name = "T2SettingsPanel"
        Me.Size = New System.Drawing.Size(840, 496)
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.tbpBase.ResumeLayout(False)
        Me.tbpLite.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl As MyControls.MyTabControl
    Friend tbpBase As MyControls.MyTabControl.MyTabPage
    Friend tbpLite As MyControls.MyTabControl.MyTabPage
    Friend WithEvents BasePlpBitrateItem6 As PlpBitrateItem
    Friend WithEvents BasePlpBitrateItem5 As PlpBitrateItem
    Friend WithEvents BasePlpBitrateItem4 As PlpBitrateItem
    Friend WithEvents BasePlpBitrateItem3 As PlpBitrateItem
    Friend WithEvents BasePlpBitrateItem2 As PlpBitrateItem
    Friend WithEvents BasePlpBitrateItem1 As PlpBitrateItem
    Friend WithEvents LitePlpBitrateItem6 As PlpBitrateItem
    Friend WithEvents LitePlpBitrateItem5 As PlpBitrateItem
    Friend WithEvents LitePlpBitrateItem4 As PlpBitrateItem
    Friend WithEvents LitePlpBitrateItem3 As PlpBitrateItem
    Friend WithEvents LitePlpBitrateItem2 As PlpBitrateItem
    Friend WithEvents LitePlpBitrateItem1 As PlpBitrateItem
    Friend WithEvents BaseL1PreAndPlpPanel As L1PreAndPlpPanel
    Friend WithEvents LiteL1PreAndPlpPanel As L1PreAndPlpPanel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
