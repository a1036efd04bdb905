' A tree view of a transport stream's tables that subclasses complete by supplying the column
' cells for each element through Cells. BuildTree clears and refills the rows in a fixed order:
' PAT with programs, streams, ECMs and optional PAT-only entries, then CAT with EMMs, then the
' standard-specific SI tables, any caller-supplied rows and the ghosts. Before clearing, it
' records which rows were open under path keys built from row names, and reopens matching rows
' afterwards. Rows carry their element in Tag, which SelectedItem, GetDvbItemOf and FindNode read
' back, and DragData packages an element with its input for drag and drop.
Imports MyClasses.DTVStream
Imports MyClasses.DTVStream.MPEGTables
Imports MyClasses.DTVStream.Descriptors
Imports MyControls.TreeListView

Namespace Global.MyControls.StreamView

    ''' <summary>
    ''' A tree list of a transport stream: the PAT with its programs and their streams, the CAT
    ''' with its EMMs, the SI tables and the ghost PIDs. Each row's Tag is the stream element.
    ''' </summary>
    Public MustInherit Class StreamView
        Inherits ContainerListView

#Region "DragData"
        ''' <summary>What a drag from an input view carries.</summary>
        Public Class DragData
            ''' <summary>The dragged PMT, elementary stream or ghost.</summary>
            Public Property Element As Object
            ''' <summary>The input stream the element comes from.</summary>
            Public Property Input As InputStream
            ''' <summary>
            ''' Each DragData starts with its own empty options object, so ToPMT is Nothing until a
            ''' drop target sets it.
            ''' </summary>
            Public Property DataOptions As New DragDataOptions

            Public Class DragDataOptions
                ''' <summary>The output program an elementary stream or ghost is dropped on.</summary>
                Public Property ToPMT As PMT
            End Class

            ''' <summary>
            ''' Only element and input are taken here; the target program is set later through
            ''' DataOptions.
            ''' </summary>
            Public Sub New(ByVal element As Object, ByVal input As InputStream)
                Me.Element = element
                Me.Input = input
            End Sub
        End Class
#End Region

        Private _Standard As DTVStandard = DTVStandard.DVB
        ''' <summary>
        ''' Path keys from KeyOf of every row that was open at the last SaveExpansion;
        ''' RestoreExpansion reads it after the rows are rebuilt.
        ''' </summary>
        Private _Expanded As New HashSet(Of String)
        ''' <summary>
        ''' BuildTree sets this for the whole rebuild and its Finally block clears it, even if
        ''' building throws.
        ''' </summary>
        Protected _InUpdateMode As Boolean

        Public Overridable Property Standard As DTVStandard
            Get
                Return _Standard
            End Get
            Set(ByVal value As DTVStandard)
                _Standard = value
            End Set
        End Property

        ''' <summary>True while the tree is being rebuilt.</summary>
        Public ReadOnly Property InUpdateMode As Boolean
            Get
                Return _InUpdateMode
            End Get
        End Property

        ''' <summary>The stream element of the first selected row, or Nothing.</summary>
        Public ReadOnly Property SelectedItem As Object
            Get
                If SelectedItems.Count = 0 Then Return Nothing
                ' Only the first selected row counts, even when several are selected.
                Return SelectedItems(0).Tag
            End Get
        End Property

        Public Function GetDvbItemOf(ByVal node As TreeListNode) As Object
            If node Is Nothing Then Return Nothing
            Return node.Tag
        End Function

        ''' <summary>Expands the PAT and every program under it.</summary>
        Public Sub ExpandPAT()
            ' Rows are looked up by Name, and BuildTree names the PAT row "PAT".
            Dim pat As TreeListNode = Nodes("PAT")
            If pat Is Nothing Then Exit Sub
            BeginUpdate()
            pat.Expand()
            ' Only one level below the PAT is opened; stream rows inside programs keep their
            ' state.
            For Each n As TreeListNode In pat.Nodes
                n.Expand()
            Next
            EndUpdate()
        End Sub

        Public ReadOnly Property AllPMTsExpanded As Boolean
            Get
                Dim pat As TreeListNode = Nodes("PAT")
                If pat Is Nothing OrElse Not pat.IsExpanded Then Return False
                For Each n As TreeListNode In pat.Nodes
                    ' Program rows without children are ignored, because they have nothing to show
                    ' when open.
                    If n.Nodes.Count > 0 AndAlso Not n.IsExpanded Then Return False
                Next
                Return True
            End Get
        End Property

#Region "Tree building"
        Protected Shared Function FormatRate(ByVal rate As Decimal) As String
            ' The rate is divided by one million and shown with three decimals in invariant
            ' culture, so 3500000 becomes "3.500 Mb/s" on every locale.
            Return (rate / 1000000D).ToString("0.000", Globalization.CultureInfo.InvariantCulture) & " Mb/s"
        End Function

        Protected Shared Function StreamTypeName(ByVal pd As PMT.ProgramDefinition) As String
            Select Case pd.StreamType
                Case &H1 : Return "MPEG-1 Video"
                Case &H2 : Return "MPEG-2 Video"
                Case &H3 : Return "MPEG-1 Audio"
                Case &H4 : Return "MPEG-2 Audio"
                Case &H5 : Return "Private Sections"
                ' Type 6 is named by what the stream holds: audio wins first, then a teletext
                ' descriptor, else generic private data.
                Case &H6 : Return If(pd.IsAudio, "Audio", If(pd.Descriptors.Exists(Function(d) TypeOf d Is TeletextDescriptor), "Teletext", "PES Private Data"))
                Case &HB : Return "DSM-CC Carousel"
                Case &HC : Return "DSM-CC Stream Event"
                Case &HF : Return "AAC Audio"
                Case &H11 : Return "LATM AAC Audio"
                Case &H1B : Return "AVC Video"
                Case &H24 : Return "HEVC Video"
                Case &H81 : Return "AC-3 Audio"
                Case Else : Return "Stream Type 0x" & pd.StreamType.ToString("X2")
            End Select
        End Function

        Protected Shared Function LanguageOf(ByVal pd As PMT.ProgramDefinition) As String
            For Each d As Descriptor In pd.Descriptors
                ' The first matching descriptor in list order decides, whether it is a language or
                ' a teletext descriptor; a language descriptor with no entries is skipped, and no
                ' match yields an empty string.
                If TypeOf d Is ISO639LanguageDescriptor AndAlso CType(d, ISO639LanguageDescriptor).Languages.Count > 0 Then Return New String(CType(d, ISO639LanguageDescriptor).Languages(0).ISO639LanguageCode)
                If TypeOf d Is TeletextDescriptor Then Return New String(CType(d, TeletextDescriptor).ISO639LanguageCode)
            Next
            Return ""
        End Function

        ''' <summary>A row: text, element and the cells after the first.</summary>
        Protected Function NewNode(ByVal text As String, ByVal element As Object, ByVal key As String, ParamArray cells As String()) As TreeListNode
            Dim n As New TreeListNode(text) With {.Tag = element, .Name = key}
            ' Cells map to columns 1 onward; extra cells are dropped and missing ones are blanked,
            ' so with four columns and two cells, column 3 is empty.
            For i As Integer = 1 To Columns.Count - 1
                n.SubItems(i).Text = If(i - 1 < cells.Length, cells(i - 1), "")
            Next
            Return n
        End Function

        ''' <summary>The cells after the first for a row showing the element.</summary>
        Protected MustOverride Function Cells(ByVal element As Object) As String()

        ''' <summary>Rebuilds the rows from the stream, keeping what was expanded.</summary>
        Protected Sub BuildTree(ByVal stream As StreamTables, ByVal programs As IEnumerable(Of PMT), ByVal showPatOnlyEntries As Boolean, ByVal extraTables As IEnumerable(Of TreeListNode))
            ' Set before anything else so code reacting to the cleared and rebuilt rows can tell
            ' it is inside a rebuild.
            _InUpdateMode = True
            Try
                ' Expansion is read from the old rows here, before Nodes.Clear destroys them.
                SaveExpansion()
                BeginUpdate()
                Nodes.Clear()
                ' A stream with no program, PAT entry, EMM or ghost shows no rows at all.
                If stream IsNot Nothing AndAlso (stream.PMTs.Count > 0 OrElse stream.PAT.AssociationTable.Count > 0 OrElse stream.PAT.NitReference OrElse stream.Ghosts.Count > 0 OrElse (stream.CAT IsNot Nothing AndAlso stream.CAT.AccessTable.Count > 0)) Then
                    Dim pat As TreeListNode = NewNode("PAT", stream.PAT, "PAT", Cells(stream.PAT))
                    For Each p As PMT In programs
                        ' The key joins PID and program number so two programs on the same PID
                        ' keep separate expansion state.
                        Dim pn As TreeListNode = NewNode("PMT", p, "PMT" & p.PID & "_" & p.ProgramNumber, Cells(p))
                        ' A PCR gets its own row only when its PID is set and is not already one
                        ' of the program's elementary streams, e.g. a PCR carried on the video PID
                        ' adds no row.
                        If p.PCR.PID <> 0 AndAlso p.ProgramDefinitions.GetByPID(p.PCR.PID) Is Nothing Then pn.Nodes.Add(NewNode("PCR", p.PCR, "PCR", Cells(p.PCR)))
                        For Each d As PMT.ProgramDefinition In p.ProgramDefinitions
                            Dim dn As TreeListNode = NewNode(StreamTypeName(d), d, "ES" & d.ElementaryPID, Cells(d))
                            For Each e As PMT.ECM In d.ECMs
                                dn.Nodes.Add(NewNode("ECM", e, "ECM" & e.PID, Cells(e)))
                            Next
                            pn.Nodes.Add(dn)
                        Next
                        For Each e As PMT.ECM In p.ECMs
                            pn.Nodes.Add(NewNode("ECM", e, "ECM" & e.PID, Cells(e)))
                        Next
                        pat.Nodes.Add(pn)
                    Next
                    If showPatOnlyEntries Then
                        For Each a As PAT.ProgramAssociationCls In stream.PAT.AssociationTable
                            ' The check runs against every PMT in the stream, not only the
                            ' programs passed in, so a PMT left out of programs still suppresses
                            ' its PAT-only row.
                            If stream.PMTs.Exists(Function(x) x.PID = a.PID AndAlso x.ProgramNumber = a.ProgramNumber) Then Continue For
                            ' A PAT entry with no PMT: the first cell holds its PID and the next its
                            ' program number, and the row carries a stand-in PMT that no list holds.
                            Dim ph As New PMT With {.PID = a.PID, .ProgramNumber = a.ProgramNumber}
                            ' Passing no cells leaves every column blank, and the next line fills
                            ' column 1, which needs the view to have at least two columns.
                            Dim n As TreeListNode = NewNode(a.PID.ToString, ph, "PA" & a.PID & "_" & a.ProgramNumber)
                            n.SubItems(1).Text = a.ProgramNumber.ToString
                            pat.Nodes.Add(n)
                        Next
                    End If
                    Nodes.Add(pat)
                    If stream.CAT IsNot Nothing AndAlso stream.CAT.AccessTable.Count > 0 Then
                        Dim cat As TreeListNode = NewNode("CAT", stream.CAT, "CAT", Cells(stream.CAT))
                        For Each e As CAT.EMM In stream.CAT.AccessTable
                            cat.Nodes.Add(NewNode("EMM", e, "EMM" & e.CA_PID, Cells(e)))
                        Next
                        Nodes.Add(cat)
                    End If
                    ' DVB tables show for any standard but ATSC and ATSC tables for any but DVB,
                    ' so a standard that is neither shows both sets.
                    If Standard <> DTVStandard.ATSC Then
                        ' A table shows once it is completed or already holds partial content, so
                        ' a half-received NIT with one transport stream still appears.
                        If stream.NIT IsNot Nothing AndAlso (stream.NIT.IsCompleted OrElse stream.NIT.TransportStreams.Count > 0) Then Nodes.Add(NewNode("NIT", stream.NIT, "NIT", Cells(stream.NIT)))
                        If stream.SDT IsNot Nothing AndAlso (stream.SDT.IsCompleted OrElse stream.SDT.Services.Count > 0) Then Nodes.Add(NewNode("SDT", stream.SDT, "SDT", Cells(stream.SDT)))
                        If stream.TOT IsNot Nothing AndAlso (stream.TOT.IsCompleted OrElse stream.TOT.LocalOffsetTimeDescriptor IsNot Nothing) Then Nodes.Add(NewNode("TOT", stream.TOT, "TOT", Cells(stream.TOT)))
                    End If
                    If Standard <> DTVStandard.DVB Then
                        If stream.MGT IsNot Nothing Then Nodes.Add(NewNode("MGT", stream.MGT, "MGT", Cells(stream.MGT)))
                        If stream.TVCT IsNot Nothing Then Nodes.Add(NewNode("TVCT", stream.TVCT, "TVCT", Cells(stream.TVCT)))
                        If stream.CVCT IsNot Nothing Then Nodes.Add(NewNode("CVCT", stream.CVCT, "CVCT", Cells(stream.CVCT)))
                    End If
                    ' Caller rows go in as built, after the standard tables and before the ghosts;
                    ' their Name values also feed the expansion keys.
                    If extraTables IsNot Nothing Then
                        For Each n As TreeListNode In extraTables
                            Nodes.Add(n)
                        Next
                    End If
                    For Each g As Ghost In stream.Ghosts
                        Nodes.Add(NewNode("Ghost", g, "G" & g.PID, Cells(g)))
                    Next
                    ' Restoring runs only after every row is in place, because each key is the
                    ' path of names from the root down to the row.
                    RestoreExpansion(Nodes, "")
                End If
                EndUpdate()
            Finally
                _InUpdateMode = False
            End Try
        End Sub

        ''' <summary>Key under which a row's expansion is remembered across rebuilds.</summary>
        Private Shared Function KeyOf(ByVal n As TreeListNode, ByVal parentKey As String) As String
            ' Keys chain names with slashes, e.g. a stream on PID 257 under program PMT256_1 gets
            ' the PAT key, then "/PMT256_1", then "/ES257"; rows whose names repeat under one
            ' parent share a key.
            Return parentKey & "/" & n.Name
        End Function

        Protected Sub SaveExpansion()
            ' The set is emptied first so rows that were closed or removed since the last save are
            ' not reopened.
            _Expanded.Clear()
            SaveExpansion(Nodes, "")
        End Sub

        Private Sub SaveExpansion(ByVal list As TreeListNodeCollection, ByVal parentKey As String)
            For Each n As TreeListNode In list
                Dim k As String = KeyOf(n, parentKey)
                If n.IsExpanded Then _Expanded.Add(k)
                ' Children are visited even under closed rows, so an open child inside a closed
                ' parent is remembered.
                SaveExpansion(n.Nodes, k)
            Next
        End Sub

        Protected Sub RestoreExpansion(ByVal list As TreeListNodeCollection, ByVal parentKey As String)
            For Each n As TreeListNode In list
                Dim k As String = KeyOf(n, parentKey)
                If _Expanded.Contains(k) Then n.Expand()
                ' Recursion continues into closed rows too, so nested open state comes back even
                ' when the parent stays closed.
                RestoreExpansion(n.Nodes, k)
            Next
        End Sub

        ''' <summary>The row that shows the element, or Nothing.</summary>
        Protected Function FindNode(ByVal list As TreeListNodeCollection, ByVal element As Object) As TreeListNode
            For Each n As TreeListNode In list
                ' Tags are compared by reference, depth first, and the first hit wins; an equal
                ' but different object is not found.
                If n.Tag Is element Then Return n
                Dim c As TreeListNode = FindNode(n.Nodes, element)
                If c IsNot Nothing Then Return c
            Next
            Return Nothing
        End Function
#End Region

    End Class

End Namespace
