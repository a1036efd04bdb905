Namespace Global.MyClasses

    ''' <summary>
    ''' A firmware or software revision such as "1.138" or "10.2.1". Revisions compare part by
    ''' part as numbers ("1.138" is above "1.99"; a missing part counts as 0, so "1.5" equals
    ''' "1.5.0"). A text gives a revision wherever one is asked for.
    ''' </summary>
    <Serializable()> _
    Public Class FirmwareRevision

        Private ReadOnly _Text As String
        Private ReadOnly _Parts As Integer()

        ''' <summary>Whatever the caller keeps with the revision (e.g. the checksum of its file).</summary>
        Public Tag As Object

        Public Sub New(ByVal revision As String)
            _Text = If(revision, "").Trim
            Dim parts As New List(Of Integer)
            For Each p As String In _Text.Split("."c)
                Dim m = Text.RegularExpressions.Regex.Match(p, "\d+")
                If Not m.Success Then Exit For
                parts.Add(Integer.Parse(m.Value))
            Next
            _Parts = parts.ToArray
        End Sub

        ''' <summary>A revision with no number (an unknown revision).</summary>
        Public Shared Function Empty() As FirmwareRevision
            Return New FirmwareRevision("")
        End Function

        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return _Parts.Length = 0
            End Get
        End Property

        Public ReadOnly Property Major As Integer
            Get
                Return Part(0)
            End Get
        End Property

        Public ReadOnly Property Minor As Integer
            Get
                Return Part(1)
            End Get
        End Property

        Private Function Part(ByVal i As Integer) As Integer
            Return If(i < _Parts.Length, _Parts(i), 0)
        End Function

        ''' <summary>Below 0 when this revision is lower than other, 0 when equal, above 0 when higher.</summary>
        Private Function CompareTo(ByVal other As FirmwareRevision) As Integer
            For i As Integer = 0 To Math.Max(_Parts.Length, other._Parts.Length) - 1
                If Part(i) <> other.Part(i) Then Return Part(i).CompareTo(other.Part(i))
            Next
            Return 0
        End Function

        Public Function IsGreaterOrEqualsTo(ByVal other As FirmwareRevision) As Boolean
            Return CompareTo(other) >= 0
        End Function

        Public Function IsGreaterThen(ByVal other As FirmwareRevision) As Boolean
            Return CompareTo(other) > 0
        End Function

        Public Function IsLowerThen(ByVal other As FirmwareRevision) As Boolean
            Return CompareTo(other) < 0
        End Function

        Public Overrides Function ToString() As String
            Return _Text
        End Function

        Public Shared Widening Operator CType(ByVal revision As String) As FirmwareRevision
            Return New FirmwareRevision(revision)
        End Operator

    End Class

End Namespace
