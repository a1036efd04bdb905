Partial Public Class DTX2T2PanelRev11
    Inherits GraphicPanel

End Class
