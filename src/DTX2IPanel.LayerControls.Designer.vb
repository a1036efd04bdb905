Partial Class DTX2IPanel
    Inherits GraphicPanel

    Friend WithEvents lblIIPOfsDly As StateLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblIIPMaxDly As StateLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblStaticDly As StateLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblSynchId As StateLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblBitrateA As StateLabel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblStateA As StateLabel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblBitrateC As StateLabel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblStateC As StateLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblBitrateB As StateLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblStateB As StateLabel
    Friend WithEvents pnlAroundLayers As MyControls.MyPanel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents OutputPort1 As OutputPort
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
End Class
