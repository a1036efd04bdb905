''' <summary>
''' Compares revision strings of the form "main.sub" numerically. Each function reads the first two
''' dot-separated fields of both strings and converts them to Integer. The main parts are compared
''' first, and the sub parts decide only when the main parts are equal. Because the comparison is
''' numeric, "1.10" counts as greater than "1.9". Any fields after the second are ignored, and a
''' string without a dot fails on the index. No return type is declared, so each result comes back
''' as an Object holding a Boolean.
''' </summary>
Module RevisionResolver
    Public Function IsGreaterOrEqualThan(ByVal revision As String, ByVal compareRevision As String)
        ' Implicit conversion ignores leading zeros, so "1.05" and "1.5" compare as equal.
        Dim revisionMainPart As Integer = revision.Split(".")(0)
        Dim revisionSubPart As Integer = revision.Split(".")(1)

        Dim compareRevisionMainPart As Integer = compareRevision.Split(".")(0)
        Dim compareRevisionSubPart As Integer = compareRevision.Split(".")(1)

        If revisionMainPart < compareRevisionMainPart Then
            Return False
        ElseIf revisionMainPart > compareRevisionMainPart Then
            Return True
        Else
            If revisionSubPart < compareRevisionSubPart Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Equal revisions return False, e.g. "2.3" against "2.3" is False and "2.4" against "2.3" is
    ''' True.
    ''' </summary>
    Public Function IsGreaterThan(ByVal revision As String, ByVal compareRevision As String)
        Dim revisionMainPart As Integer = revision.Split(".")(0)
        Dim revisionSubPart As Integer = revision.Split(".")(1)

        Dim compareRevisionMainPart As Integer = compareRevision.Split(".")(0)
        Dim compareRevisionSubPart As Integer = compareRevision.Split(".")(1)

        If revisionMainPart < compareRevisionMainPart Then
            Return False
        ElseIf revisionMainPart > compareRevisionMainPart Then
            Return True
        Else
            If revisionSubPart < compareRevisionSubPart Then
                Return False
            ElseIf revisionSubPart > compareRevisionSubPart Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Mirrors IsGreaterOrEqualThan with the comparisons reversed, so equal revisions return True.
    ''' </summary>
    Public Function IsLowerOrEqualThan(ByVal revision As String, ByVal compareRevision As String)
        Dim revisionMainPart As Integer = revision.Split(".")(0)
        Dim revisionSubPart As Integer = revision.Split(".")(1)

        Dim compareRevisionMainPart As Integer = compareRevision.Split(".")(0)
        Dim compareRevisionSubPart As Integer = compareRevision.Split(".")(1)

        If revisionMainPart > compareRevisionMainPart Then
            Return False
        ElseIf revisionMainPart < compareRevisionMainPart Then
            Return True
        Else
            If revisionSubPart > compareRevisionSubPart Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Equal revisions return False, e.g. "1.2" against "1.2" is False and "1.1" against "1.2" is
    ''' True.
    ''' </summary>
    Public Function IsLowerThan(ByVal revision As String, ByVal compareRevision As String)
        Dim revisionMainPart As Integer = revision.Split(".")(0)
        Dim revisionSubPart As Integer = revision.Split(".")(1)

        Dim compareRevisionMainPart As Integer = compareRevision.Split(".")(0)
        Dim compareRevisionSubPart As Integer = compareRevision.Split(".")(1)

        If revisionMainPart > compareRevisionMainPart Then
            Return False
        ElseIf revisionMainPart < compareRevisionMainPart Then
            Return True
        Else
            If revisionSubPart > compareRevisionSubPart Then
                Return False
            ElseIf revisionSubPart < compareRevisionSubPart Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

End Module
