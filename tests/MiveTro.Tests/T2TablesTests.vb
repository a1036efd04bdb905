Imports MiveTro

Public Class T2TablesTests

    <Fact>
    Public Sub LiteDropsOnlyTheTrailingPP8()
        Assert.Equal({"PP2", "PP3", "PP8"}, T2Tables.GetSisoPilotPatterns("8k", "1/8", False))
        Assert.Equal({"PP2", "PP3"}, T2Tables.GetSisoPilotPatterns("8k", "1/8", True))
        ' A single pattern is never trimmed, and a forbidden combination gives none.
        Assert.Equal({"PP7"}, T2Tables.GetSisoPilotPatterns("32k", "1/128", True))
        Assert.Empty(T2Tables.GetMisoPilotPatterns("1k", "1/128", False))
        Assert.Empty(T2Tables.GetMisoPilotPatterns("1k", "1/4", False))
    End Sub

    <Fact>
    Public Sub FrameLengthAndCellsFollowTheFftAndGuardInterval()
        Assert.Equal(247, T2Tables.GetMaxFrameLengthFor8MHzBandwidth("8k Extended", "1/8"))
        Assert.Equal(-1, T2Tables.GetMaxFrameLengthFor8MHzBandwidth("32k", "1/4"))
        Assert.Equal(26022, T2Tables.GetCdata("32k", 4))
        ' every constellation fills one 64k FEC block with the same number of bits
        For c = 0 To 3
            Assert.Equal(64800, T2Tables.GetUsedCellsForOneFecBlock(c, "64k") * (c + 1) * 2)
        Next
    End Sub

End Class
