Partial Class DTX2T2PanelRev11
    Inherits MiveTro.GraphicPanel

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DTX2T2PanelRev11))
        Me.StateLabel40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel40.Location = New System.Drawing.Point(68, 107)
        Me.StateLabel40.Name = "StateLabel40"
        Me.StateLabel40.PreventMouseWheelScroll = False
        Me.StateLabel40.ShowAsNormalLabel = False
        Me.StateLabel40.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel40.TabIndex = 332
        Me.StateLabel40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel40.TextMarginHorizontal = 0
        Me.StateLabel40.TextMarginVertical = 0
        Me.StateLabel40.VarName = "LITE L1 Mod"
        Me.StateLabel41.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel41.BlendFactor = 1.0!
        Me.StateLabel41.BlendPosition = 0.5!
        Me.StateLabel41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel41.BorderWidth = 1.0!
        Me.StateLabel41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel41.Location = New System.Drawing.Point(68, 158)
        Me.StateLabel41.Name = "StateLabel41"
        Me.StateLabel41.PreventMouseWheelScroll = False
        Me.StateLabel41.ShowAsNormalLabel = False
        Me.StateLabel41.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel41.TabIndex = 334
        Me.StateLabel41.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel41.TextMarginHorizontal = 0
        Me.StateLabel41.TextMarginVertical = 0
        Me.StateLabel41.VarName = "LITE Network Id"
        Me.StateLabel42.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel42.BlendFactor = 1.0!
        Me.StateLabel42.BlendPosition = 0.5!
        Me.StateLabel42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel42.BorderWidth = 1.0!
        Me.StateLabel42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel42.Location = New System.Drawing.Point(68, 124)
        Me.StateLabel42.Name = "StateLabel42"
        Me.StateLabel42.PreventMouseWheelScroll = False
        Me.StateLabel42.ShowAsNormalLabel = False
        Me.StateLabel42.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel42.TabIndex = 333
        Me.StateLabel42.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel42.TextMarginHorizontal = 0
        Me.StateLabel42.TextMarginVertical = 0
        Me.StateLabel42.VarName = "LITE Pilot Pattern"
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(4, 90)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(23, 13)
        Me.Label73.TabIndex = 329
        Me.Label73.Text = "G/I"
        Me.StateLabel43.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel43.BlendFactor = 1.0!
        Me.StateLabel43.BlendPosition = 0.5!
        Me.StateLabel43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel43.BorderWidth = 1.0!
        Me.StateLabel43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel43.Location = New System.Drawing.Point(68, 39)
        Me.StateLabel43.Name = "StateLabel43"
        Me.StateLabel43.PreventMouseWheelScroll = False
        Me.StateLabel43.ShowAsNormalLabel = False
        Me.StateLabel43.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel43.TabIndex = 324
        Me.StateLabel43.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel43.TextMarginHorizontal = 0
        Me.StateLabel43.TextMarginVertical = 0
        Me.StateLabel43.VarName = "LITE Preamble"
        Me.StateLabel44.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel44.BlendFactor = 1.0!
        Me.StateLabel44.BlendPosition = 0.5!
        Me.StateLabel44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel44.BorderWidth = 1.0!
        Me.StateLabel44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel44.Location = New System.Drawing.Point(68, 90)
        Me.StateLabel44.Name = "StateLabel44"
        Me.StateLabel44.PreventMouseWheelScroll = False
        Me.StateLabel44.ShowAsNormalLabel = False
        Me.StateLabel44.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel44.TabIndex = 328
        Me.StateLabel44.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel44.TextMarginHorizontal = 0
        Me.StateLabel44.TextMarginVertical = 0
        Me.StateLabel44.VarName = "LITE G/I"
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(4, 39)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(51, 13)
        Me.Label74.TabIndex = 325
        Me.Label74.Text = "Preamble"
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(5, 73)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(42, 13)
        Me.Label75.TabIndex = 327
        Me.Label75.Text = "Carriers"
        Me.StateLabel61.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel61.BlendFactor = 1.0!
        Me.StateLabel61.BlendPosition = 0.5!
        Me.StateLabel61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StateLabel61.BorderWidth = 1.0!
        Me.StateLabel61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel61.Location = New System.Drawing.Point(68, 73)
        Me.StateLabel61.Name = "StateLabel61"
        Me.StateLabel61.PreventMouseWheelScroll = False
        Me.StateLabel61.ShowAsNormalLabel = False
        Me.StateLabel61.Size = New System.Drawing.Size(70, 14)
        Me.StateLabel61.TabIndex = 326
        Me.StateLabel61.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel61.TextMarginHorizontal = 0
        Me.StateLabel61.TextMarginVertical = 0
        Me.StateLabel61.VarName = "LITE Carriers"
        Me.sbtModulator.BackColor = System.Drawing.Color.SandyBrown
        Me.sbtModulator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtModulator.Image = CType(resources.GetObject("sbtModulator.Image"), System.Drawing.Image)
        Me.sbtModulator.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtModulator.Location = New System.Drawing.Point(6, 6)
        Me.sbtModulator.Name = "sbtModulator"
        Me.sbtModulator.Size = New System.Drawing.Size(18, 15)
        Me.sbtModulator.TabIndex = 337
        Me.sbtModulator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sbtModulator.TextMarginHorizontal = 0
        Me.sbtModulator.TextMarginVertical = 0
        Me.Panel1.Controls.Add(Me.MyPanel1)
        Me.Panel1.Controls.Add(Me.MyShapeControl2)
        Me.Panel1.Controls.Add(Me.MyShapeControl3)
        Me.Panel1.Controls.Add(Me.MyPanel9)
        Me.Panel1.Controls.Add(Me._ShapeControl40)
        Me.Panel1.Controls.Add(Me._ShapeControl35)
        Me.Panel1.Controls.Add(Me.MyPanel2)
        Me.Panel1.Controls.Add(Me.sbtModIn)
        Me.Panel1.Controls.Add(Me.pnlSFN)
        Me.Panel1.Controls.Add(Me.pnlModulator)
        Me.Panel1.Controls.Add(Me.MyPanel16)
        Me.Panel1.Controls.Add(Me._ShapeControl15)
        Me.Panel1.Controls.Add(Me._ShapeControl5)
        Me.Panel1.Controls.Add(Me._ShapeControl1)
        Me.Panel1.Controls.Add(Me._ShapeControl42)
        Me.Panel1.Controls.Add(Me._ShapeControl16)
        Me.Panel1.Controls.Add(Me._ShapeControl41)
        Me.Panel1.Controls.Add(Me._ShapeControl2)
        Me.Panel1.Controls.Add(Me._ShapeControl39)
        Me.Panel1.Controls.Add(Me._ShapeControl18)
        Me.Panel1.Controls.Add(Me._ShapeControl59)
        Me.Panel1.Controls.Add(Me._ShapeControl12)
        Me.Panel1.Controls.Add(Me.pnlGPS)
        Me.Panel1.Controls.Add(Me._ShapeControl17)
        Me.Panel1.Controls.Add(Me.lblSfpRx1State)
        Me.Panel1.Controls.Add(Me._ShapeControl11)
        Me.Panel1.Controls.Add(Me._ShapeControl36)
        Me.Panel1.Controls.Add(Me._ShapeControl19)
        Me.Panel1.Controls.Add(Me.lblSfpRx2State)
        Me.Panel1.Controls.Add(Me.pnlModIn)
        Me.Panel1.Controls.Add(Me._ShapeControl33)
        Me.Panel1.Controls.Add(Me.pnlRfPart)
        Me.Panel1.Controls.Add(Me.lblInt1StateRx)
        Me.Panel1.Controls.Add(Me.lblSfpTx2State)
        Me.Panel1.Controls.Add(Me._ShapeControl34)
        Me.Panel1.Controls.Add(Me._ShapeControl28)
        Me.Panel1.Controls.Add(Me.lblInt2StateRx)
        Me.Panel1.Controls.Add(Me.pnlRouter)
        Me.Panel1.Controls.Add(Me._ShapeControl9)
        Me.Panel1.Controls.Add(Me.pnlPort)
        Me.Panel1.Controls.Add(Me.lblSfpTx1State)
        Me.Panel1.Controls.Add(Me.lblInt2StateTx)
        Me.Panel1.Controls.Add(Me._ShapeControl10)
        Me.Panel1.Controls.Add(Me._ShapeControl6)
        Me.Panel1.Controls.Add(Me.lblInt1StateTx)
        Me.Panel1.Controls.Add(Me.Sfp1InputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp2InputPortInterface)
        Me.Panel1.Controls.Add(Me.Int1InputPortInterface)
        Me.Panel1.Controls.Add(Me.Int2InputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp1OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp2OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Int1OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Int2OutputPortInterface)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 600)
        Me.Panel1.TabIndex = 359
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Name = "DTX2T2PanelRev11"
        Me.pnlModIn.ResumeLayout(False)
        Me.pnlModIn.PerformLayout()
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.pnlSFN.ResumeLayout(False)
        Me.pnlSFN.PerformLayout()
        Me.pnlBaseL1Pre.ResumeLayout(False)
        Me.pnlBaseL1Pre.PerformLayout()
        Me.MyPanel4.ResumeLayout(False)
        Me.MyPanel4.PerformLayout()
        Me.pnlRouter.ResumeLayout(False)
        Me.pnlPrecorrector.ResumeLayout(False)
        Me.pnlPrecorrector.PerformLayout()
        Me.pnlGPS.ResumeLayout(False)
        Me.pnlGPS.PerformLayout()
        Me.pnlRfPart.ResumeLayout(False)
        Me.pnlRfPart.PerformLayout()
        Me.pnlModulator.ResumeLayout(False)
        Me.pnlModulator.PerformLayout()
        Me.pnlLiteProfile.ResumeLayout(False)
        Me.pnlLiteProfile.PerformLayout()
        Me.MyPanel5.ResumeLayout(False)
        Me.MyPanel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
