<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduler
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScheduler))
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDeactivate = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDays = New System.Windows.Forms.TextBox()
        Me.txtSecs = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtMins = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtHours = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNextEventNumber = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Panel = New MyControls.MyPanel()
        Me.Panel1 = New MyControls.MyPanel()
        Me.MyPanel21 = New MyControls.MyPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MyPanel22 = New MyControls.MyPanel()
        Me.MyPanel23 = New MyControls.MyPanel()
        Me.MyPanel24 = New MyControls.MyPanel()
        Me.MyPanel25 = New MyControls.MyPanel()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.AnalogClock1 = New AnalogClockControl.AnalogClock()
        Me.Panel.SuspendLayout()
        Me.MyPanel21.SuspendLayout()
        Me.MyPanel22.SuspendLayout()
        Me.MyPanel24.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(777, 653)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(116, 23)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "Save && Activate"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDeactivate
        '
        Me.btnDeactivate.Enabled = False
        Me.btnDeactivate.Location = New System.Drawing.Point(688, 653)
        Me.btnDeactivate.Name = "btnDeactivate"
        Me.btnDeactivate.Size = New System.Drawing.Size(83, 23)
        Me.btnDeactivate.TabIndex = 13
        Me.btnDeactivate.Text = "Deactivate"
        Me.btnDeactivate.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(280, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 13)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Days"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(381, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 13)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Secs"
        '
        'txtDays
        '
        Me.txtDays.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDays.Location = New System.Drawing.Point(283, 40)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.ReadOnly = True
        Me.txtDays.Size = New System.Drawing.Size(25, 20)
        Me.txtDays.TabIndex = 20
        Me.txtDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSecs
        '
        Me.txtSecs.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtSecs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSecs.Location = New System.Drawing.Point(384, 40)
        Me.txtSecs.Name = "txtSecs"
        Me.txtSecs.ReadOnly = True
        Me.txtSecs.Size = New System.Drawing.Size(25, 20)
        Me.txtSecs.TabIndex = 22
        Me.txtSecs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(351, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 13)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Mins"
        '
        'txtMins
        '
        Me.txtMins.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtMins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMins.Location = New System.Drawing.Point(353, 40)
        Me.txtMins.Name = "txtMins"
        Me.txtMins.ReadOnly = True
        Me.txtMins.Size = New System.Drawing.Size(25, 20)
        Me.txtMins.TabIndex = 20
        Me.txtMins.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(317, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Hours"
        '
        'txtHours
        '
        Me.txtHours.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHours.Location = New System.Drawing.Point(322, 40)
        Me.txtHours.Name = "txtHours"
        Me.txtHours.ReadOnly = True
        Me.txtHours.Size = New System.Drawing.Size(25, 20)
        Me.txtHours.TabIndex = 18
        Me.txtHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(191, 43)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Remaining Time:"
        '
        'txtNextEventNumber
        '
        Me.txtNextEventNumber.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNextEventNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNextEventNumber.Location = New System.Drawing.Point(77, 40)
        Me.txtNextEventNumber.Name = "txtNextEventNumber"
        Me.txtNextEventNumber.ReadOnly = True
        Me.txtNextEventNumber.Size = New System.Drawing.Size(71, 20)
        Me.txtNextEventNumber.TabIndex = 15
        Me.txtNextEventNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Number:"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(920, 653)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Panel
        '
        Me.Panel.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel.BackColor2 = System.Drawing.SystemColors.ControlLight
        Me.Panel.BlendFactor = 1.0!
        Me.Panel.BlendPosition = 0.5!
        Me.Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel.Controls.Add(Me.Panel1)
        Me.Panel.Controls.Add(Me.MyPanel21)
        Me.Panel.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.Panel.Location = New System.Drawing.Point(3, 3)
        Me.Panel.Name = "Panel"
        Me.Panel.PreventMouseWheelScroll = False
        Me.Panel.Size = New System.Drawing.Size(1012, 616)
        Me.Panel.TabIndex = 16
        Me.Panel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Panel.TextMarginHorizontal = 0
        Me.Panel.TextMarginVertical = 0
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BackColor2 = System.Drawing.SystemColors.ControlLight
        Me.Panel1.BlendFactor = 1.0!
        Me.Panel1.BlendPosition = 0.5!
        Me.Panel1.Location = New System.Drawing.Point(1, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.PreventMouseWheelScroll = False
        Me.Panel1.Size = New System.Drawing.Size(1010, 595)
        Me.Panel1.TabIndex = 20
        Me.Panel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Panel1.TextMarginHorizontal = 0
        Me.Panel1.TextMarginVertical = 0
        '
        'MyPanel21
        '
        Me.MyPanel21.BackColor = System.Drawing.Color.Silver
        Me.MyPanel21.BackColor2 = System.Drawing.Color.Khaki
        Me.MyPanel21.BlendFactor = 1.0!
        Me.MyPanel21.BlendPosition = 0.5!
        Me.MyPanel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel21.Controls.Add(Me.Label9)
        Me.MyPanel21.Controls.Add(Me.Label1)
        Me.MyPanel21.Controls.Add(Me.Label8)
        Me.MyPanel21.Controls.Add(Me.Label2)
        Me.MyPanel21.Controls.Add(Me.Label7)
        Me.MyPanel21.Controls.Add(Me.Label3)
        Me.MyPanel21.Controls.Add(Me.Label6)
        Me.MyPanel21.Controls.Add(Me.Label4)
        Me.MyPanel21.Controls.Add(Me.Label5)
        Me.MyPanel21.CurveMode = MyControls.CornerCurveMode.Top
        Me.MyPanel21.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel21.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel21.Name = "MyPanel21"
        Me.MyPanel21.PreventMouseWheelScroll = False
        Me.MyPanel21.Size = New System.Drawing.Size(1012, 21)
        Me.MyPanel21.TabIndex = 19
        Me.MyPanel21.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel21.TextMarginHorizontal = 0
        Me.MyPanel21.TextMarginVertical = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(945, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Enabled"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(54, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "N°"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(858, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Value"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(133, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "SITE"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(765, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Time"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(269, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Mainframe"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(561, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Variable"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(698, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Day"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(437, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Slot"
        '
        'MyPanel22
        '
        Me.MyPanel22.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel22.BlendFactor = 1.0!
        Me.MyPanel22.BlendPosition = 0.5!
        Me.MyPanel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel22.Controls.Add(Me.Label15)
        Me.MyPanel22.Controls.Add(Me.MyPanel23)
        Me.MyPanel22.Controls.Add(Me.Label14)
        Me.MyPanel22.Controls.Add(Me.txtSecs)
        Me.MyPanel22.Controls.Add(Me.txtDays)
        Me.MyPanel22.Controls.Add(Me.Label10)
        Me.MyPanel22.Controls.Add(Me.txtNextEventNumber)
        Me.MyPanel22.Controls.Add(Me.Label13)
        Me.MyPanel22.Controls.Add(Me.Label11)
        Me.MyPanel22.Controls.Add(Me.txtMins)
        Me.MyPanel22.Controls.Add(Me.txtHours)
        Me.MyPanel22.Controls.Add(Me.Label12)
        Me.MyPanel22.Location = New System.Drawing.Point(110, 625)
        Me.MyPanel22.Name = "MyPanel22"
        Me.MyPanel22.PreventMouseWheelScroll = False
        Me.MyPanel22.Size = New System.Drawing.Size(434, 76)
        Me.MyPanel22.TabIndex = 20
        Me.MyPanel22.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel22.TextMarginHorizontal = 0
        Me.MyPanel22.TextMarginVertical = 0
        '
        'MyPanel23
        '
        Me.MyPanel23.BackColor = System.Drawing.Color.Silver
        Me.MyPanel23.BackColor2 = System.Drawing.Color.Khaki
        Me.MyPanel23.BlendFactor = 1.0!
        Me.MyPanel23.BlendPosition = 0.5!
        Me.MyPanel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel23.CurveMode = MyControls.CornerCurveMode.Top
        Me.MyPanel23.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel23.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel23.Name = "MyPanel23"
        Me.MyPanel23.PreventMouseWheelScroll = False
        Me.MyPanel23.Size = New System.Drawing.Size(434, 21)
        Me.MyPanel23.TabIndex = 21
        Me.MyPanel23.Text = "Next Event"
        Me.MyPanel23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel23.TextMarginHorizontal = 0
        Me.MyPanel23.TextMarginVertical = 0
        '
        'MyPanel24
        '
        Me.MyPanel24.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel24.BlendFactor = 1.0!
        Me.MyPanel24.BlendPosition = 0.5!
        Me.MyPanel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel24.Controls.Add(Me.MyPanel25)
        Me.MyPanel24.Controls.Add(Me.txtState)
        Me.MyPanel24.Location = New System.Drawing.Point(3, 625)
        Me.MyPanel24.Name = "MyPanel24"
        Me.MyPanel24.PreventMouseWheelScroll = False
        Me.MyPanel24.Size = New System.Drawing.Size(108, 76)
        Me.MyPanel24.TabIndex = 24
        Me.MyPanel24.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel24.TextMarginHorizontal = 0
        Me.MyPanel24.TextMarginVertical = 0
        '
        'MyPanel25
        '
        Me.MyPanel25.BackColor = System.Drawing.Color.Silver
        Me.MyPanel25.BackColor2 = System.Drawing.Color.Khaki
        Me.MyPanel25.BlendFactor = 1.0!
        Me.MyPanel25.BlendPosition = 0.5!
        Me.MyPanel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel25.CurveMode = MyControls.CornerCurveMode.Top
        Me.MyPanel25.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel25.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel25.Name = "MyPanel25"
        Me.MyPanel25.PreventMouseWheelScroll = False
        Me.MyPanel25.Size = New System.Drawing.Size(108, 21)
        Me.MyPanel25.TabIndex = 21
        Me.MyPanel25.Text = "State"
        Me.MyPanel25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel25.TextMarginHorizontal = 0
        Me.MyPanel25.TextMarginVertical = 0
        '
        'txtState
        '
        Me.txtState.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.ForeColor = System.Drawing.Color.White
        Me.txtState.Location = New System.Drawing.Point(27, 39)
        Me.txtState.Name = "txtState"
        Me.txtState.ReadOnly = True
        Me.txtState.Size = New System.Drawing.Size(54, 20)
        Me.txtState.TabIndex = 15
        Me.txtState.Text = "Off"
        Me.txtState.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AnalogClock1
        '
        Me.AnalogClock1.Draw1MinuteTicks = False
        Me.AnalogClock1.Draw5MinuteTicks = True
        Me.AnalogClock1.HourHandColor = System.Drawing.Color.Gainsboro
        Me.AnalogClock1.Location = New System.Drawing.Point(564, 608)
        Me.AnalogClock1.MinuteHandColor = System.Drawing.Color.Gainsboro
        Me.AnalogClock1.Name = "AnalogClock1"
        Me.AnalogClock1.SecondHandColor = System.Drawing.Color.Gainsboro
        Me.AnalogClock1.Size = New System.Drawing.Size(102, 102)
        Me.AnalogClock1.TabIndex = 25
        Me.AnalogClock1.TicksColor = System.Drawing.Color.White
        '
        'frmScheduler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1008, 700)
        Me.Controls.Add(Me.MyPanel24)
        Me.Controls.Add(Me.MyPanel22)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDeactivate)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.AnalogClock1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 738)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1024, 738)
        Me.Name = "frmScheduler"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Scheduler"
        Me.Panel.ResumeLayout(False)
        Me.MyPanel21.ResumeLayout(False)
        Me.MyPanel21.PerformLayout()
        Me.MyPanel22.ResumeLayout(False)
        Me.MyPanel22.PerformLayout()
        Me.MyPanel24.ResumeLayout(False)
        Me.MyPanel24.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DayOfWeekDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDeactivate As System.Windows.Forms.Button
    Friend WithEvents txtNextEventNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDays As System.Windows.Forms.TextBox
    Friend WithEvents txtSecs As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtMins As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents Panel As New MyControls.MyPanel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MyPanel21 As MyControls.MyPanel
    Friend WithEvents MyPanel22 As MyControls.MyPanel
    Friend WithEvents MyPanel23 As MyControls.MyPanel
    Friend WithEvents Panel1 As MyControls.MyPanel
    Friend WithEvents MyPanel24 As MyControls.MyPanel
    Friend WithEvents MyPanel25 As MyControls.MyPanel
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents AnalogClock1 As AnalogClockControl.AnalogClock
End Class
