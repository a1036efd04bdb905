''' <summary>
''' Holds RequiredTiLength as public shared state, which stays zero until some code assigns it.
''' </summary>
Module T2CommonValues

    Public RequiredTiLength As Double

End Module
