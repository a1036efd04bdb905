Partial Class SfpPanel
    Inherits MiveTro.GraphicPanel

    Friend WithEvents pnlLaser1 As MyControls.MyPanel
    Friend WithEvents TransparentPictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MyShapeControl16 As MyShapeControl
    Friend WithEvents MyShapeControl15 As MyShapeControl
    Friend WithEvents MyShapeControl14 As MyShapeControl
    Friend WithEvents MyShapeControl13 As MyShapeControl
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents MyShapeControl11 As MyShapeControl
    Friend WithEvents MyShapeControl12 As MyShapeControl
    Friend WithEvents sbtPCL As SetButton
    Friend WithEvents MyShapeControl9 As MyShapeControl
    Friend WithEvents MyShapeControl10 As MyShapeControl
    Friend WithEvents pnlPCL As BkgPanel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents StateLabel2 As StateLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents MyShapeControl7 As MyShapeControl
    Friend WithEvents sbtDma As SetButton
    Friend WithEvents MyShapeControl8 As MyShapeControl
    Friend WithEvents lblDMA As System.Windows.Forms.Label
    Friend WithEvents MyShapeControl4 As MyShapeControl
    Friend WithEvents MyShapeControl5 As MyShapeControl
    Friend WithEvents MyShapeControl6 As MyShapeControl
    Friend WithEvents MyShapeControl3 As MyShapeControl
    Friend WithEvents MyShapeControl2 As MyShapeControl
    Friend WithEvents MyShapeControl1 As MyShapeControl
    Friend WithEvents pnlDMA As BkgPanel
    Friend WithEvents pnlDmaInVC As MyControls.MyPanel
End Class
