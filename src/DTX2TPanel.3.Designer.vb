Partial Class DTX2TPanel
    Inherits MiveTro.GraphicPanel

End Class
