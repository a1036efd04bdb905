''' <summary>
''' Multiplexer options: the rate margin in percent, which the caller reads from nudRateMargin.
''' </summary>
Public Class dlgMuxOptions

End Class
