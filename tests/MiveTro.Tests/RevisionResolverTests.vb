' Checks that RevisionResolver compares dotted revisions part by part as numbers, and that equal
' revisions pass only the non-strict comparisons.
Imports MiveTro

Public Class RevisionResolverTests

    <Fact>
    Public Sub PartsCompareAsNumbers()
        Assert.True(RevisionResolver.IsGreaterThan("1.10", "1.9"))
        Assert.True(RevisionResolver.IsLowerThan("1.9", "2.0"))
        ' 01 and 1 are the same number, so neither revision is greater.
        Assert.False(RevisionResolver.IsGreaterThan("1.01", "1.1"))
    End Sub

    <Fact>
    Public Sub EqualRevisionsPassOnlyTheNonStrictTests()
        Assert.True(RevisionResolver.IsGreaterOrEqualThan("3.6", "3.6"))
        Assert.True(RevisionResolver.IsLowerOrEqualThan("3.6", "3.6"))
        Assert.False(RevisionResolver.IsLowerThan("3.6", "3.6"))
    End Sub

End Class
