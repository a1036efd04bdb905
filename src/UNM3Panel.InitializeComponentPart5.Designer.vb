Partial Class UNM3Panel
    Inherits MiveTro.GraphicPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 149
        Me.Label4.Text = "VC7"
        '
        'lblMpaIn6
        '
        Me.lblMpaIn6.AutoSize = True
        Me.lblMpaIn6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMpaIn6.Location = New System.Drawing.Point(4, 6)
        Me.lblMpaIn6.Name = "lblMpaIn6"
        Me.lblMpaIn6.Size = New System.Drawing.Size(27, 13)
        Me.lblMpaIn6.TabIndex = 148
        Me.lblMpaIn6.Text = "VC1"
        '
        'lblMpaIn5
        '
        Me.lblMpaIn5.AutoSize = True
        Me.lblMpaIn5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMpaIn5.Location = New System.Drawing.Point(4, 23)
        Me.lblMpaIn5.Name = "lblMpaIn5"
        Me.lblMpaIn5.Size = New System.Drawing.Size(27, 13)
        Me.lblMpaIn5.TabIndex = 146
        Me.lblMpaIn5.Text = "VC2"
        '
        'lblMpaIn4
        '
        Me.lblMpaIn4.AutoSize = True
        Me.lblMpaIn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMpaIn4.Location = New System.Drawing.Point(4, 40)
        Me.lblMpaIn4.Name = "lblMpaIn4"
        Me.lblMpaIn4.Size = New System.Drawing.Size(27, 13)
        Me.lblMpaIn4.TabIndex = 144
        Me.lblMpaIn4.Text = "VC3"
        '
        'lblMpaIn3
        '
        Me.lblMpaIn3.AutoSize = True
        Me.lblMpaIn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMpaIn3.Location = New System.Drawing.Point(4, 57)
        Me.lblMpaIn3.Name = "lblMpaIn3"
        Me.lblMpaIn3.Size = New System.Drawing.Size(27, 13)
        Me.lblMpaIn3.TabIndex = 142
        Me.lblMpaIn3.Text = "VC4"
        '
        'lblMpaIn2
        '
        Me.lblMpaIn2.AutoSize = True
        Me.lblMpaIn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMpaIn2.Location = New System.Drawing.Point(4, 74)
        Me.lblMpaIn2.Name = "lblMpaIn2"
        Me.lblMpaIn2.Size = New System.Drawing.Size(27, 13)
        Me.lblMpaIn2.TabIndex = 140
        Me.lblMpaIn2.Text = "VC5"
        '
        'lblMpaIn1
        '
        Me.lblMpaIn1.AutoSize = True
        Me.lblMpaIn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMpaIn1.Location = New System.Drawing.Point(4, 91)
        Me.lblMpaIn1.Name = "lblMpaIn1"
        Me.lblMpaIn1.Size = New System.Drawing.Size(27, 13)
        Me.lblMpaIn1.TabIndex = 5
        Me.lblMpaIn1.Text = "VC6"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(83, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Out"
        '
        'tmrPaintBbConnections
        '
        Me.tmrPaintBbConnections.Interval = 25
        '
        'tmrPaintIfConnections
        '
        Me.tmrPaintIfConnections.Interval = 25
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.lblIntOut1State)
        Me.Panel1.Controls.Add(Me.lblIntOut2State)
        Me.Panel1.Controls.Add(Me.MyPanel1)
        Me.Panel1.Controls.Add(Me.lblIntIn2State)
        Me.Panel1.Controls.Add(Me.lblIntIn1State)
        Me.Panel1.Controls.Add(Me.lblAsiIn2State)
        Me.Panel1.Controls.Add(Me.IntOut1PortInterface)
        Me.Panel1.Controls.Add(Me.lblAsiIn1State)
        Me.Panel1.Controls.Add(Me._ShapeControl44)
        Me.Panel1.Controls.Add(Me._ShapeControl43)
        Me.Panel1.Controls.Add(Me.IntOut2PortInterface)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.sbtDMX)
        Me.Panel1.Controls.Add(Me._ShapeControl42)
        Me.Panel1.Controls.Add(Me._ShapeControl45)
        Me.Panel1.Controls.Add(Me.sbtMPX)
        Me.Panel1.Controls.Add(Me._ShapeControl41)
        Me.Panel1.Controls.Add(Me.pnlMPX)
        Me.Panel1.Controls.Add(Me._ShapeControl46)
        Me.Panel1.Controls.Add(Me._ShapeControl25)
        Me.Panel1.Controls.Add(Me._ShapeControl39)
        Me.Panel1.Controls.Add(Me.pnlBbRouter)
        Me.Panel1.Controls.Add(Me._ShapeControl47)
        Me.Panel1.Controls.Add(Me._ShapeControl56)
        Me.Panel1.Controls.Add(Me._ShapeControl40)
        Me.Panel1.Controls.Add(Me.AsiIn1PortInterface)
        Me.Panel1.Controls.Add(Me._ShapeControl48)
        Me.Panel1.Controls.Add(Me.MyPanel3)
        Me.Panel1.Controls.Add(Me._ShapeControl18)
        Me.Panel1.Controls.Add(Me.pnlGPS)
        Me.Panel1.Controls.Add(Me._ShapeControl49)
        Me.Panel1.Controls.Add(Me.AsiIn2PortInterface)
        Me.Panel1.Controls.Add(Me._ShapeControl19)
        Me.Panel1.Controls.Add(Me._ShapeControl78)
        Me.Panel1.Controls.Add(Me._ShapeControl50)
        Me.Panel1.Controls.Add(Me._ShapeControl75)
        Me.Panel1.Controls.Add(Me._ShapeControl20)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me._ShapeControl51)
        Me.Panel1.Controls.Add(Me.pnlDemodulator)
        Me.Panel1.Controls.Add(Me._ShapeControl22)
        Me.Panel1.Controls.Add(Me.IntIn1PortInterface)
        Me.Panel1.Controls.Add(Me.pnlModulator)
        Me.Panel1.Controls.Add(Me.lblIfTxLevel)
        Me.Panel1.Controls.Add(Me._ShapeControl24)
        Me.Panel1.Controls.Add(Me._ShapeControl65)
        Me.Panel1.Controls.Add(Me.pnlIfRouter)
        Me.Panel1.Controls.Add(Me.IntIn2PortInterface)
        Me.Panel1.Controls.Add(Me._ShapeControl26)
        Me.Panel1.Controls.Add(Me._ShapeControl74)
        Me.Panel1.Controls.Add(Me._ShapeControl29)
        Me.Panel1.Controls.Add(Me._ShapeControl73)
        Me.Panel1.Controls.Add(Me._ShapeControl28)
        Me.Panel1.Controls.Add(Me.lblLanMode)
        Me.Panel1.Controls.Add(Me._ShapeControl27)
        Me.Panel1.Controls.Add(Me.lblAsiOut1State)
        Me.Panel1.Controls.Add(Me._ShapeControl30)
        Me.Panel1.Controls.Add(Me._ShapeControl77)
        Me.Panel1.Controls.Add(Me._ShapeControl52)
        Me.Panel1.Controls.Add(Me._ShapeControl76)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me._ShapeControl72)
        Me.Panel1.Controls.Add(Me._ShapeControl53)
        Me.Panel1.Controls.Add(Me.lblAsiOut2State)
        Me.Panel1.Controls.Add(Me._ShapeControl31)
        Me.Panel1.Controls.Add(Me._ShapeControl71)
        Me.Panel1.Controls.Add(Me._ShapeControl54)
        Me.Panel1.Controls.Add(Me._ShapeControl32)
        Me.Panel1.Controls.Add(Me.pnlPort)
        Me.Panel1.Controls.Add(Me._ShapeControl55)
        Me.Panel1.Controls.Add(Me.lblLanBrIn)
        Me.Panel1.Controls.Add(Me._ShapeControl33)
        Me.Panel1.Controls.Add(Me._ShapeControl67)
        Me.Panel1.Controls.Add(Me.lblIfRxLevel)
        Me.Panel1.Controls.Add(Me.lblLanBrOut)
        Me.Panel1.Controls.Add(Me._ShapeControl34)
        Me.Panel1.Controls.Add(Me._ShapeControl68)
        Me.Panel1.Controls.Add(Me._ShapeControl16)
        Me.Panel1.Controls.Add(Me._ShapeControl11)
        Me.Panel1.Controls.Add(Me._ShapeControl35)
        Me.Panel1.Controls.Add(Me._ShapeControl69)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me._ShapeControl12)
        Me.Panel1.Controls.Add(Me._ShapeControl36)
        Me.Panel1.Controls.Add(Me._ShapeControl70)
        Me.Panel1.Controls.Add(Me._ShapeControl21)
        Me.Panel1.Controls.Add(Me._ShapeControl2)
        Me.Panel1.Controls.Add(Me._ShapeControl37)
        Me.Panel1.Controls.Add(Me.pnlEthInterface)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me._ShapeControl1)
        Me.Panel1.Controls.Add(Me._ShapeControl38)
        Me.Panel1.Controls.Add(Me._ShapeControl66)
        Me.Panel1.Controls.Add(Me.lblModOutBR)
        Me.Panel1.Controls.Add(Me._ShapeControl4)
        Me.Panel1.Controls.Add(Me.pnlDMX)
        Me.Panel1.Controls.Add(Me.MyPanel8)
        Me.Panel1.Controls.Add(Me._ShapeControl23)
        Me.Panel1.Controls.Add(Me._ShapeControl3)
        Me.Panel1.Controls.Add(Me._ShapeControl15)
        Me.Panel1.Controls.Add(Me._ShapeControl64)
        Me.Panel1.Controls.Add(Me._ShapeControl57)
        Me.Panel1.Controls.Add(Me._ShapeControl6)
        Me.Panel1.Controls.Add(Me._ShapeControl17)
        Me.Panel1.Controls.Add(Me._ShapeControl60)
        Me.Panel1.Controls.Add(Me._ShapeControl58)
        Me.Panel1.Controls.Add(Me._ShapeControl5)
        Me.Panel1.Controls.Add(Me._ShapeControl13)
        Me.Panel1.Controls.Add(Me._ShapeControl61)
        Me.Panel1.Controls.Add(Me._ShapeControl59)
        Me.Panel1.Controls.Add(Me._ShapeControl8)
        Me.Panel1.Controls.Add(Me._ShapeControl14)
        Me.Panel1.Controls.Add(Me.MyPanel5)
        Me.Panel1.Controls.Add(Me.pnlInterface)
        Me.Panel1.Controls.Add(Me._ShapeControl7)
        Me.Panel1.Controls.Add(Me._ShapeControl9)
        Me.Panel1.Controls.Add(Me._ShapeControl62)
        Me.Panel1.Controls.Add(Me._ShapeControl63)
        Me.Panel1.Controls.Add(Me._ShapeControl10)
        Me.Panel1.Controls.Add(Me.AsiOut1PortInterface)
        Me.Panel1.Controls.Add(Me.AsiOut2PortInterface)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 600)
        Me.Panel1.TabIndex = 303
        '
        'UNM3Panel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UNM3Panel"
        Me.pnlGPS.ResumeLayout(False)
        Me.pnlGPS.PerformLayout()
        Me.pnlDemodulator.ResumeLayout(False)
        Me.pnlDemodulator.PerformLayout()
        Me.pnlEthInterface.ResumeLayout(False)
        Me.pnlIfRouter.ResumeLayout(False)
        Me.pnlModulator.ResumeLayout(False)
        Me.pnlModulator.PerformLayout()
        Me.pnlDMX.ResumeLayout(False)
        Me.pnlDMX.PerformLayout()
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBbRouter.ResumeLayout(False)
        Me.pnlMPX.ResumeLayout(False)
        Me.pnlMPX.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
