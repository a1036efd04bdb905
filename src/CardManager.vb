''' <summary>
''' Board families named by the multiplexer panel's checks. None of them is a multiplexer board of
''' this program, whose own types are MuxPanel.BoardType.
''' </summary>
Public Class CardManager

    Public Enum BoardType
        DVBModulator = 100
    End Enum

End Class
