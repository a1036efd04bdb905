Partial Class GTW2Panel
    Inherits MiveTro.GraphicPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.Sfp4InputPortInterface.TabIndex = 406
        Me.Sfp4InputPortInterface.VCText = ""
        Me.Sfp4InputPortInterface.VCVisible = False
        '
        'Sfp1OutputPortInterface
        '
        Me.Sfp1OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp1OutputPortInterface.InterfaceName = "Tx1"
        Me.Sfp1OutputPortInterface.Location = New System.Drawing.Point(524, 37)
        Me.Sfp1OutputPortInterface.Name = "Sfp1OutputPortInterface"
        Me.Sfp1OutputPortInterface.PortName = "SFP 1"
        Me.Sfp1OutputPortInterface.ReadOnly = False
        Me.Sfp1OutputPortInterface.Size = New System.Drawing.Size(349, 17)
        Me.Sfp1OutputPortInterface.TabIndex = 407
        Me.Sfp1OutputPortInterface.VCText = ""
        Me.Sfp1OutputPortInterface.VCVisible = False
        '
        'Sfp2OutputPortInterface
        '
        Me.Sfp2OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp2OutputPortInterface.InterfaceName = "Tx2"
        Me.Sfp2OutputPortInterface.Location = New System.Drawing.Point(524, 56)
        Me.Sfp2OutputPortInterface.Name = "Sfp2OutputPortInterface"
        Me.Sfp2OutputPortInterface.PortName = "SFP 2"
        Me.Sfp2OutputPortInterface.ReadOnly = False
        Me.Sfp2OutputPortInterface.Size = New System.Drawing.Size(349, 17)
        Me.Sfp2OutputPortInterface.TabIndex = 408
        Me.Sfp2OutputPortInterface.VCText = ""
        Me.Sfp2OutputPortInterface.VCVisible = False
        '
        'Sfp3OutputPortInterface
        '
        Me.Sfp3OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp3OutputPortInterface.InterfaceName = "Tx3"
        Me.Sfp3OutputPortInterface.Location = New System.Drawing.Point(524, 75)
        Me.Sfp3OutputPortInterface.Name = "Sfp3OutputPortInterface"
        Me.Sfp3OutputPortInterface.PortName = "SFP 3"
        Me.Sfp3OutputPortInterface.ReadOnly = False
        Me.Sfp3OutputPortInterface.Size = New System.Drawing.Size(349, 17)
        Me.Sfp3OutputPortInterface.TabIndex = 409
        Me.Sfp3OutputPortInterface.VCText = ""
        Me.Sfp3OutputPortInterface.VCVisible = False
        '
        'Sfp4OutputPortInterface
        '
        Me.Sfp4OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Sfp4OutputPortInterface.InterfaceName = "Tx4"
        Me.Sfp4OutputPortInterface.Location = New System.Drawing.Point(524, 94)
        Me.Sfp4OutputPortInterface.Name = "Sfp4OutputPortInterface"
        Me.Sfp4OutputPortInterface.PortName = "SFP 4"
        Me.Sfp4OutputPortInterface.ReadOnly = False
        Me.Sfp4OutputPortInterface.Size = New System.Drawing.Size(349, 17)
        Me.Sfp4OutputPortInterface.TabIndex = 410
        Me.Sfp4OutputPortInterface.VCText = ""
        Me.Sfp4OutputPortInterface.VCVisible = False
        '
        'Int1OutputPortInterface
        '
        Me.Int1OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Int1OutputPortInterface.InterfaceName = "Int1"
        Me.Int1OutputPortInterface.Location = New System.Drawing.Point(524, 117)
        Me.Int1OutputPortInterface.Name = "Int1OutputPortInterface"
        Me.Int1OutputPortInterface.PortName = "Int 1"
        Me.Int1OutputPortInterface.ReadOnly = False
        Me.Int1OutputPortInterface.Size = New System.Drawing.Size(349, 17)
        Me.Int1OutputPortInterface.TabIndex = 411
        Me.Int1OutputPortInterface.VCText = ""
        Me.Int1OutputPortInterface.VCVisible = False
        '
        'Int2OutputPortInterface
        '
        Me.Int2OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Int2OutputPortInterface.InterfaceName = "Int2"
        Me.Int2OutputPortInterface.Location = New System.Drawing.Point(524, 136)
        Me.Int2OutputPortInterface.Name = "Int2OutputPortInterface"
        Me.Int2OutputPortInterface.PortName = "Int 2"
        Me.Int2OutputPortInterface.ReadOnly = False
        Me.Int2OutputPortInterface.Size = New System.Drawing.Size(349, 17)
        Me.Int2OutputPortInterface.TabIndex = 412
        Me.Int2OutputPortInterface.VCText = ""
        Me.Int2OutputPortInterface.VCVisible = False
        '
        'Int3OutputPortInterface
        '
        Me.Int3OutputPortInterface.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Int3OutputPortInterface.InterfaceName = "Int3"
        Me.Int3OutputPortInterface.Location = New System.Drawing.Point(524, 155)
        Me.Int3OutputPortInterface.Name = "Int3OutputPortInterface"
        Me.Int3OutputPortInterface.PortName = "Int 3"
        Me.Int3OutputPortInterface.ReadOnly = False
        Me.Int3OutputPortInterface.Size = New System.Drawing.Size(349, 17)
        Me.Int3OutputPortInterface.TabIndex = 413
        Me.Int3OutputPortInterface.VCText = ""
        Me.Int3OutputPortInterface.VCVisible = False
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(524, 227)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 13)
        Me.Label16.TabIndex = 415
        Me.Label16.Text = "BASE PLP1"
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(524, 245)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 13)
        Me.Label17.TabIndex = 416
        Me.Label17.Text = "BASE PLP2"
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(524, 263)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(64, 13)
        Me.Label18.TabIndex = 417
        Me.Label18.Text = "BASE PLP3"
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(524, 281)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 13)
        Me.Label20.TabIndex = 418
        Me.Label20.Text = "BASE PLP4"
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(524, 299)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 13)
        Me.Label21.TabIndex = 419
        Me.Label21.Text = "BASE PLP5"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(524, 317)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 420
        Me.Label22.Text = "BASE PLP6"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(335, 347)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 398
        Me.Label7.Text = "GTW"
        '
        'tmrPaintConnections
        '
        Me.tmrPaintConnections.Interval = 25
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.MyPanel1)
        Me.Panel1.Controls.Add(Me.MyShapeControl27)
        Me.Panel1.Controls.Add(Me.MyShapeControl26)
        Me.Panel1.Controls.Add(Me.MyShapeControl14)
        Me.Panel1.Controls.Add(Me.MyShapeControl15)
        Me.Panel1.Controls.Add(Me.MyShapeControl16)
        Me.Panel1.Controls.Add(Me.MyShapeControl17)
        Me.Panel1.Controls.Add(Me.MyShapeControl18)
        Me.Panel1.Controls.Add(Me.MyShapeControl19)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me._ShapeControl51)
        Me.Panel1.Controls.Add(Me._ShapeControl52)
        Me.Panel1.Controls.Add(Me._ShapeControl97)
        Me.Panel1.Controls.Add(Me._ShapeControl33)
        Me.Panel1.Controls.Add(Me._ShapeControl34)
        Me.Panel1.Controls.Add(Me._ShapeControl35)
        Me.Panel1.Controls.Add(Me.pnlTsEncapsulator)
        Me.Panel1.Controls.Add(Me.lblSfpTx4State)
        Me.Panel1.Controls.Add(Me._ShapeControl43)
        Me.Panel1.Controls.Add(Me.lblSfpTx3State)
        Me.Panel1.Controls.Add(Me.pnlGateway)
        Me.Panel1.Controls.Add(Me.lblInt1StateTx)
        Me.Panel1.Controls.Add(Me._ShapeControl26)
        Me.Panel1.Controls.Add(Me.lblSfpTx2State)
        Me.Panel1.Controls.Add(Me._ShapeControl57)
        Me.Panel1.Controls.Add(Me.lblInt2StateTx)
        Me.Panel1.Controls.Add(Me._ShapeControl6)
        Me.Panel1.Controls.Add(Me.lblSfpTx1State)
        Me.Panel1.Controls.Add(Me._ShapeControl58)
        Me.Panel1.Controls.Add(Me.pnlRouter)
        Me.Panel1.Controls.Add(Me._ShapeControl42)
        Me.Panel1.Controls.Add(Me.lblInt2StateRx)
        Me.Panel1.Controls.Add(Me.lblSfpRx1State)
        Me.Panel1.Controls.Add(Me.lblInt1StateRx)
        Me.Panel1.Controls.Add(Me.MyPanel18)
        Me.Panel1.Controls.Add(Me.lblInt3StateRx)
        Me.Panel1.Controls.Add(Me.lblSfpRx2State)
        Me.Panel1.Controls.Add(Me.lblSfpRx4State)
        Me.Panel1.Controls.Add(Me.MyPanel19)
        Me.Panel1.Controls.Add(Me.lblInt3StateTx)
        Me.Panel1.Controls.Add(Me.lblSfpRx3State)
        Me.Panel1.Controls.Add(Me.Sfp1InputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp2InputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp3InputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp4InputPortInterface)
        Me.Panel1.Controls.Add(Me.Int1InputPortInterface)
        Me.Panel1.Controls.Add(Me.Int2InputPortInterface)
        Me.Panel1.Controls.Add(Me.Int3InputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp1OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp2OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp3OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Sfp4OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Int1OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Int2OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Int3OutputPortInterface)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 600)
        Me.Panel1.TabIndex = 473
        '
        'GTW2Panel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel1)
        Me.Name = "GTW2Panel"
        Me.pnlTsEncapsulator.ResumeLayout(False)
        Me.pnlTsEncapsulator.PerformLayout()
        Me.pnlGateway.ResumeLayout(False)
        Me.pnlGateway.PerformLayout()
        Me.pnlLitePlp.ResumeLayout(False)
        Me.pnlBasePlp.ResumeLayout(False)
        Me.pnlSFN.ResumeLayout(False)
        Me.pnlSFN.PerformLayout()
        Me.MyPanel19.ResumeLayout(False)
        Me.MyPanel19.PerformLayout()
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.pnlRouter.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
