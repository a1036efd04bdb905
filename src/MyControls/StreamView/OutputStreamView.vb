' Shows the stream a multiplexer builds as an editable tree and keeps its PAT, PMTs, CAT and
' service tables consistent. Dropped programs are cloned and tagged with their input and source
' PIDs, take service data from the input's SDT, NIT and virtual channels, and may be renumbered or
' refused by PMTAdding handlers before joining the output. AddServiceEntries creates the SDT and
' NIT entries or the virtual channel for a program, tagged with its PMT. SyncServiceTables then
' rewrites those entries from the program tags after every add, removal or edit. Refresh rebuilds
' the tree and paints PID and program-number collisions red, and each in-place edit updates the
' model, resyncs, refreshes and raises AfterEdit.
Imports MyClasses.DTVStream
Imports MyClasses.DTVStream.MPEGTables
Imports MyClasses.DTVStream.DVBTables
Imports MyClasses.DTVStream.ATSCTables
Imports MyClasses.DTVStream.Descriptors
Imports MyControls.TreeListView

Namespace Global.MyControls.StreamView

    ''' <summary>
    ''' Shows and edits the stream a multiplexer sends. Programs, streams and ghosts dropped from an
    ''' InputStreamView are added through DoDrop; PIDs, program numbers and service data are edited
    ''' in place. The SDT, NIT service lists and virtual channels follow the programs' tags.
    ''' </summary>
    Public Class OutputStreamView
        Inherits StreamView

#Region "Nested types"
        ''' <summary>
        ''' Passed to AfterEdit to say what was edited. Every PID edit reports PidCollision,
        ''' whichever element it touched.
        ''' </summary>
        Public Enum EditedItemType
            ServiceProgramNumber
            PidCollision
            SourceId
            RateChanged
            LCN
            MajorChannelNumber
            MinorChannelNumber
            ServiceName
            ProviderName
        End Enum

        ''' <summary>
        ''' Refresh sorts programs by PMT PID or by program number for the last two values.
        ''' Ascending leaves them in OutputStream.PMTs order.
        ''' </summary>
        Public Enum SortOrdering
            Ascending
            AscendingPIDsPAT
            AscendingProgNumbersPAT
        End Enum

        ''' <summary>The service data a duplicated program takes.</summary>
        Public Class DuplicationFields
            Public Property ServiceName As String
            Public Property LCN As UInt16
            Public Property ShortName As String
            Public Property SourceId As UInt16
            Public Property MajorChannelNumber As UInt16
            Public Property MinorchannelNumber As UInt16
        End Class

        ''' <summary>Tag of an output PAT entry: the input it came from and its program number there.</summary>
        <Serializable()>
        Public Class ServiceTag
            Public Property From As String
            Public Property OriginalProgramNumber As UInt16
        End Class

        ''' <summary>
        ''' These indexes follow the column order in New: 0 Element, 1 PID, 2 Prog. N, 3 Service, 4
        ''' Rate, 5 From, 6 Details.
        ''' </summary>
        Public Const FromColumnIndex As Integer = 5
        Public Const DetailsSubItemIndex As Integer = 6
        Private Const COL_PID As Integer = 1
        Private Const COL_NUMBER As Integer = 2
        Private Const COL_NAME As Integer = 3
#End Region

#Region "Events"
        ''' <summary>
        ''' oldValue holds the previous PID, program number or tag number. Name edits pass 0.
        ''' </summary>
        Public Event AfterEdit(ByVal item As Object, ByVal editType As EditedItemType, ByVal oldValue As UInt16)
        ''' <summary>
        ''' Handlers set cancel to True before the cell editor opens to refuse the edit. The other
        ''' BeforeEdit events receive the edited program's input name, or Nothing for untagged
        ''' programs and for non-program rows.
        ''' </summary>
        Public Event BeforeEditPID(ByVal item As Object, ByRef cancel As Boolean)
        Public Event BeforeEditProgN(ByVal from As String, ByRef cancel As Boolean)
        Public Event BeforeEditSourceId(ByVal from As String, ByRef cancel As Boolean)
        Public Event BeforeEditLCN(ByVal from As String, ByRef cancel As Boolean)
        Public Event BeforeEditMajorChannel(ByVal from As String, ByRef cancel As Boolean)
        Public Event BeforeEditMinorChannel(ByVal from As String, ByRef cancel As Boolean)
        Public Event BeforeEditServiceName(ByVal from As String, ByRef cancel As Boolean)
        Public Event BeforeEditProviderName(ByVal from As String, ByRef cancel As Boolean)
        Public Event CancelEdit()
        ''' <summary>Before a dropped program is added; its PIDs may be renumbered or the add cancelled.</summary>
        Public Event PMTAdding(ByVal from As String, ByVal newPMT As PMT, ByVal newEMMs As CAT.EMMCollection, ByRef cancel As Boolean)
        ''' <summary>After a program was added; the list holds its PIDs on the input.</summary>
        Public Event PMTAdded(ByVal newPMT As PMT, ByVal pidsToEnable As List(Of UInt16))
        Public Event ElementaryStreamAdded(ByVal targetPMT As PMT, ByVal newProg As PMT.ProgramDefinition)
        Public Event GhostAdding(ByVal ghost As Ghost, ByVal from As String, ByVal targetPMT As PMT, ByVal serviceType As Byte)
#End Region

        ''' <summary>
        ''' Replaced through the OutputStream property, whose setter also copies the view's Standard
        ''' into the new stream.
        ''' </summary>
        Private _OutputStream As New OutputStream
        Private _Sorting As SortOrdering = SortOrdering.Ascending
        Private _Editable As Boolean = True
        Private _ShowDetailsColumn As Boolean = True

        Public Sub New()
            Columns.Add("Element", 150)
            Columns.Add("PID", 50)
            Columns.Add("Prog. N", 55)
            Columns.Add("Service", 110)
            Columns.Add("Rate", 80)
            Columns.Add("From", 60)
            Columns.Add("Details", 150)
        End Sub

#Region "Properties"
        Public Property OutputStream As OutputStream
            Get
                Return _OutputStream
            End Get
            Set(ByVal value As OutputStream)
                _OutputStream = value
                ' Pushes the view's Standard into the new stream so Cells, AddServiceEntries and
                ' the stream agree, then rebuilds with nothing expanded.
                If value IsNot Nothing Then value.Standard = Standard
                Refresh(Nothing)
            End Set
        End Property

        Public Overrides Property Standard As DTVStandard
            Get
                Return MyBase.Standard
            End Get
            Set(ByVal value As DTVStandard)
                MyBase.Standard = value
                ' Keeps the stream's standard in step. Being ATSC or not decides between the DVB
                ' service tables and virtual channels, and whether the EIT row is shown.
                If _OutputStream IsNot Nothing Then _OutputStream.Standard = value
            End Set
        End Property

        Public Property Sorting As SortOrdering
            Get
                Return _Sorting
            End Get
            Set(ByVal value As SortOrdering)
                _Sorting = value
            End Set
        End Property

        ''' <summary>When False nothing can be edited in place.</summary>
        Public Property Editable As Boolean
            Get
                Return _Editable
            End Get
            Set(ByVal value As Boolean)
                _Editable = value
            End Set
        End Property

        Public Property ShowDetailsColumn As Boolean
            Get
                Return _ShowDetailsColumn
            End Get
            Set(ByVal value As Boolean)
                _ShowDetailsColumn = value
                Columns(DetailsSubItemIndex).Width = If(value, 150, 0)
            End Set
        End Property

        Public ReadOnly Property PidCollision As Boolean
            Get
                ' True when any PID has two or more distinct owners in CollidingPIDs.
                Return CollidingPIDs().Count > 0
            End Get
        End Property

        Public ReadOnly Property ProgramNumberCollision As Boolean
            Get
                Return HasDuplicates(_OutputStream.PMTs.Select(Function(p) p.ProgramNumber))
            End Get
        End Property

        Public ReadOnly Property LcnCollision As Boolean
            Get
                ' An LCN of 0 means none and is left out, matching SyncServiceTables, which
                ' removes the logical channel entry of a program whose LCN is 0. Untagged programs
                ' are ignored.
                Return HasDuplicates(_OutputStream.PMTs.Where(Function(p) p.Tag IsNot Nothing AndAlso p.Tag.LCN <> 0).Select(Function(p) p.Tag.LCN))
            End Get
        End Property

        Public ReadOnly Property SourceIdCollision As Boolean
            Get
                ' A source id of 0 and untagged programs are ignored, as for LCNs.
                Return HasDuplicates(_OutputStream.PMTs.Where(Function(p) p.Tag IsNot Nothing AndAlso p.Tag.SourceId <> 0).Select(Function(p) p.Tag.SourceId))
            End Get
        End Property

        ''' <summary>
        ''' Compares the count of distinct values with the total count. For example, {5, 7, 5} gives
        ''' 2 against 3, so True, and an empty list gives False.
        ''' </summary>
        Private Shared Function HasDuplicates(ByVal values As IEnumerable(Of UInt16)) As Boolean
            Dim l As List(Of UInt16) = values.ToList
            Return l.Distinct.Count <> l.Count
        End Function

        ''' <summary>
        ''' PIDs that two different things use. An elementary stream, PCR, ECM, EMM or ghost is
        ''' identified by its input and its PID there, so one stream shared by several programs is
        ''' not a collision; a PMT PID must be unique to its program.
        ''' </summary>
        Private Function CollidingPIDs() As HashSet(Of UInt16)
            ' Maps each output PID to the set of owner identities using it. A PID collides when
            ' its set holds two or more.
            Dim owners As New Dictionary(Of UInt16, HashSet(Of String))
            Dim add = Sub(pid As UInt16, id As String)
                          If Not owners.ContainsKey(pid) Then owners(pid) = New HashSet(Of String)
                          owners(pid).Add(id)
                      End Sub
            ' Builds the source identity "S:input:sourcePID" from the element's tag, falling back
            ' to the program tag's input and the current PID. For example, audio from input A on
            ' source PID 101 in two programs is "S:A:101" both times, so it counts as one owner,
            ' while a stream from input B on the same output PID adds "S:B:101" and collides.
            Dim ident = Function(t As PMT.DefinitonTag, p As PMT, pid As UInt16) As String
                            Dim f As String = If(t IsNot Nothing AndAlso t.From IsNot Nothing, t.From, p?.Tag?.From)
                            Dim s As UInt16 = If(t IsNot Nothing AndAlso t.SourcePID <> 0, t.SourcePID, pid)
                            Return "S:" & f & ":" & s
                        End Function
            For Each p As PMT In _OutputStream.PMTs
                ' A PMT owner is keyed by program number, so two programs on one PMT PID, or a PMT
                ' PID reused by a stream, count as different owners.
                add(p.PID, "P:" & p.ProgramNumber)
                ' A PCR PID of 0 is not counted.
                If p.PCR.PID <> 0 Then add(p.PCR.PID, ident(p.PCR.Tag, p, p.PCR.PID))
                For Each d As PMT.ProgramDefinition In p.ProgramDefinitions
                    add(d.ElementaryPID, ident(d.Tag, p, d.ElementaryPID))
                    ' When a stream carries the program's PCR, the PCR identity is swapped for the
                    ' stream's identity, so the shared PID counts as one owner instead of two.
                    If d.ElementaryPID = p.PCR.PID AndAlso p.PCR.PID <> 0 Then owners(d.ElementaryPID).Remove(ident(p.PCR.Tag, p, p.PCR.PID)) : add(d.ElementaryPID, ident(d.Tag, p, d.ElementaryPID))
                Next
            Next
            For Each e As PMT.ECM In _OutputStream.GetAllECMs
                add(e.PID, ident(e.Tag, e.ParentPMT, e.PID))
            Next
            For Each e As CAT.EMM In _OutputStream.CAT.AccessTable
                ' EMMs have no parent program, so the identity's input comes only from the EMM's
                ' own tag.
                add(e.CA_PID, ident(e.Tag, Nothing, e.CA_PID))
            Next
            For Each g As Ghost In _OutputStream.Ghosts
                ' A ghost's tag is its input name itself, so a ghost and a stream from the same
                ' input with the same source PID share one identity.
                add(g.PID, "S:" & CStr(g.Tag) & ":" & g.PID)
            Next
            Return New HashSet(Of UInt16)(owners.Where(Function(kv) kv.Value.Count > 1).Select(Function(kv) kv.Key))
        End Function
#End Region

#Region "Display"
        ''' <summary>Rebuilds the rows from OutputStream and shows the given program expanded.</summary>
        Public Overloads Sub Refresh(ByVal item As Object)
            If InvokeRequired Then
                ' Marshals the rebuild to the control's thread and returns.
                Invoke(New Action(Of Object)(AddressOf Refresh), item)
                Exit Sub
            End If
            Dim programs As IEnumerable(Of PMT) = _OutputStream.PMTs
            Select Case _Sorting
                Case SortOrdering.AscendingPIDsPAT : programs = programs.OrderBy(Function(p) p.PID)
                Case SortOrdering.AscendingProgNumbersPAT : programs = programs.OrderBy(Function(p) p.ProgramNumber)
            End Select
            Dim extra As New List(Of TreeListNode)
            ' The EIT row shows PID 18 and the EIT rate. It is added only when the stream has an
            ' EIT and the standard is not ATSC.
            If _OutputStream.EITPresent AndAlso Standard <> DTVStandard.ATSC Then extra.Add(NewNode("EIT", Nothing, "EIT", "18", "", "", FormatRate(_OutputStream.EITRate)))
            BuildTree(_OutputStream, programs.ToList, True, extra)
            ' Collisions are computed after the tree is rebuilt, because MarkCollisions colours
            ' the new rows.
            Dim bad As HashSet(Of UInt16) = CollidingPIDs()
            MarkCollisions(Nodes, bad)
            If item IsNot Nothing Then
                Dim n As TreeListNode = FindNode(Nodes, item)
                If n IsNot Nothing Then
                    ' Opens the PAT row and then the program row, and scrolls the program into
                    ' view so a newly added or edited program is visible.
                    Nodes("PAT")?.Expand()
                    n.Expand()
                    n.EnsureVisible()
                End If
            End If
            ' MyBase.Refresh is not dispatched virtually, so it does not re-enter the Refresh
            ' override below and loop.
            MyBase.Refresh()
        End Sub

        Public Overrides Sub Refresh()
            ' A plain Refresh also rebuilds the tree from the stream, not only a repaint.
            Refresh(Nothing)
        End Sub

        ''' <summary>
        ''' Walks every level of the tree. A row turns red when the number in its PID cell collides,
        ''' except the PAT row, or when it is a program whose program number appears more than once.
        ''' </summary>
        Private Sub MarkCollisions(ByVal list As TreeListNodeCollection, ByVal bad As HashSet(Of UInt16))
            Dim progN As List(Of UInt16) = _OutputStream.PMTs.Select(Function(p) p.ProgramNumber).ToList
            For Each n As TreeListNode In list
                Dim pid As UInt16
                If n.SubItems.Count > COL_PID AndAlso UInt16.TryParse(n.SubItems(COL_PID).Text, pid) AndAlso bad.Contains(pid) AndAlso Not TypeOf n.Tag Is PAT Then n.ForeColor = Color.Red
                If TypeOf n.Tag Is PMT AndAlso progN.Where(Function(x) x = CType(n.Tag, PMT).ProgramNumber).Count > 1 Then n.ForeColor = Color.Red
                MarkCollisions(n.Nodes, bad)
            Next
        End Sub

        Public Sub Sort()
            Refresh(Nothing)
        End Sub

        ''' <summary>
        ''' Returns six texts for PID, Prog. N, Service, Rate, From and Details.
        ''' </summary>
        Protected Overrides Function Cells(ByVal element As Object) As String()
            If TypeOf element Is PMT Then
                Dim p As PMT = CType(element, PMT)
                ' An untagged program is shown with a blank PmtTag, so it gets an empty name and
                ' input, and ATSC details show zeros.
                Dim t As PMT.PmtTag = If(p.Tag, New PMT.PmtTag)
                Dim details As String
                If Standard = DTVStandard.ATSC Then
                    details = "Ch. " & t.MajorChannelNumber & "." & t.MinorChannelNumber & "  Source Id: " & t.SourceId
                Else
                    details = If(t.LCN <> 0, "LCN: " & t.LCN & "  ", "") & If(String.IsNullOrEmpty(t.ProviderName), "", "Provider: " & t.ProviderName)
                End If
                ' GetProgramPayLoad returns Mb/s, so it is multiplied back to bits for FormatRate.
                ' For example, 2.5 becomes 2,500,000.
                Return {p.PID.ToString, p.ProgramNumber.ToString, t.ServiceName, FormatRate(GetProgramPayLoad(p) * 1000000D), t.From, details}
            ElseIf TypeOf element Is PMT.ProgramDefinition Then
                Dim d As PMT.ProgramDefinition = CType(element, PMT.ProgramDefinition)
                Return {d.ElementaryPID.ToString, "", LanguageOf(d), FormatRate(d.Rate), d.Tag?.From, If(d.ParentPMT IsNot Nothing AndAlso d.ParentPMT.PCR.PID = d.ElementaryPID, "PCR", "")}
            ElseIf TypeOf element Is PMT.ProgramClockReference Then
                Dim c As PMT.ProgramClockReference = CType(element, PMT.ProgramClockReference)
                Return {c.PID.ToString, "", "", FormatRate(c.Rate), c.Tag?.From, ""}
            ElseIf TypeOf element Is PMT.ECM Then
                Dim e As PMT.ECM = CType(element, PMT.ECM)
                Return {e.PID.ToString, "", "", FormatRate(e.Rate), e.Tag?.From, "CA System 0x" & e.CASystemId.ToString("X4")}
            ElseIf TypeOf element Is CAT.EMM Then
                Dim e As CAT.EMM = CType(element, CAT.EMM)
                ' An EMM without a tag input shows the CAT's tag as its input.
                Return {e.CA_PID.ToString, "", "", FormatRate(e.Rate), If(e.Tag?.From, CStr(_OutputStream.CAT.Tag)), "CA System 0x" & e.CASystemId.ToString("X4")}
            ElseIf TypeOf element Is Ghost Then
                Dim g As Ghost = CType(element, Ghost)
                Return {g.PID.ToString, "", "", FormatRate(g.Rate), CStr(g.Tag), ""}
            ElseIf TypeOf element Is PAT Then
                Return {"0", "", "", "", "", "TSID " & CType(element, PAT).TransportStreamId}
            ElseIf TypeOf element Is CAT Then
                Return {"1", "", "", "", CStr(CType(element, CAT).Tag), ""}
            ElseIf TypeOf element Is NIT Then
                Dim n As NIT = CType(element, NIT)
                Dim name As NetworkNameDescriptor = CType(n.NetworkDescriptors.Find(Function(d) TypeOf d Is NetworkNameDescriptor), NetworkNameDescriptor)
                Return {"16", "", If(name Is Nothing, "", name.NetworkName), "", "", "Network Id " & n.NetworkId}
            ElseIf TypeOf element Is SDT Then
                Return {"17", "", "", "", "", "ONID " & CType(element, SDT).OriginalNetworkId}
            ElseIf TypeOf element Is TOT Then
                Return {"20", "", "", "", "", ""}
            Else
                Return {"8187", "", "", "", "", ""}
            End If
        End Function
#End Region

#Region "Queries"
        ''' <summary>The programs taken from the named input.</summary>
        Public Function GetPMTsFrom(ByVal from As String) As MyClasses.DTVStream.Collections.PMTCollection
            Dim ret As New MyClasses.DTVStream.Collections.PMTCollection
            ' Untagged programs never match, whatever the input name.
            ret.AddRange(_OutputStream.PMTs.Where(Function(p) p.Tag IsNot Nothing AndAlso p.Tag.From = from))
            Return ret
        End Function

        ''' <summary>
        ''' Rate in Mb/s of the program with this number, PMT PID and input: the PMT, its PCR when
        ''' carried apart, its streams and its ECMs.
        ''' </summary>
        Public Function GetProgramPayLoad(ByVal programNumber As UInt16, ByVal pmtPid As UInt16, ByVal from As String) As Decimal
            ' A program without a tag matches any input name.
            Dim p As PMT = _OutputStream.PMTs.Find(Function(x) x.ProgramNumber = programNumber AndAlso x.PID = pmtPid AndAlso (x.Tag Is Nothing OrElse x.Tag.From = from))
            If p Is Nothing Then Return 0
            Return GetProgramPayLoad(p)
        End Function

        ''' <summary>
        ''' Sums the PMT, its PCR unless a stream already carries the PCR PID, every stream, and the
        ''' stream and program ECMs, then converts to Mb/s. For example, a PMT at 10,000 with the
        ''' PCR on a 2,000,000 video stream, plus 192,000 audio, gives 2,202,000 / 1,000,000 =
        ''' 2.202.
        ''' </summary>
        Private Function GetProgramPayLoad(ByVal p As PMT) As Decimal
            Dim bits As Decimal = p.Rate
            If p.ProgramDefinitions.GetByPID(p.PCR.PID) Is Nothing Then bits += p.PCR.Rate
            For Each d As PMT.ProgramDefinition In p.ProgramDefinitions
                bits += d.Rate
                For Each e As PMT.ECM In d.ECMs
                    bits += e.Rate
                Next
            Next
            For Each e As PMT.ECM In p.ECMs
                bits += e.Rate
            Next
            Return bits / 1000000D
        End Function
#End Region

#Region "Program list changes"
        ''' <summary>Adds what was dropped: a program, or a stream or ghost on DataOptions.ToPMT.</summary>
        Public Sub DoDrop(ByVal data As DragData)
            ' The input's tag, taken as a string, is the input name stored in every tag made here.
            Dim from As String = If(data.Input Is Nothing, Nothing, CStr(data.Input.Tag))
            If TypeOf data.Element Is PMT Then
                AddProgram(CType(data.Element, PMT), data.Input)
            ElseIf TypeOf data.Element Is PMT.ProgramDefinition Then
                Dim target As PMT = data.DataOptions.ToPMT
                ' A stream dropped without a target program does nothing.
                If target Is Nothing Then Exit Sub
                Dim src As PMT.ProgramDefinition = CType(data.Element, PMT.ProgramDefinition)
                ' The clone is added instead of the input's own definition. Its tag records the
                ' input and the source PID that CollidingPIDs uses as identity.
                Dim n As PMT.ProgramDefinition = src.Clone
                n.Tag = New PMT.DefinitonTag With {.From = from, .SourcePID = src.ElementaryPID}
                For Each e As PMT.ECM In n.ECMs
                    e.Tag = New PMT.DefinitonTag With {.From = from, .SourcePID = e.PID}
                Next
                target.ProgramDefinitions.Add(n)
                RaiseEvent ElementaryStreamAdded(target, n)
                Refresh(target)
            ElseIf TypeOf data.Element Is Ghost Then
                Dim target As PMT = data.DataOptions.ToPMT
                ' The service type passed on is the target's service descriptor type when it has
                ' one, 2 for a target with audio and no video, and 1 otherwise or when there is no
                ' target.
                Dim serviceType As Byte = 1
                If target IsNot Nothing Then
                    Dim s As SDT.ServiceDescriptionCls = FindService(target)
                    Dim sd As ServiceDescriptor = If(s Is Nothing, Nothing, CType(s.Descriptors.Find(Function(d) TypeOf d Is ServiceDescriptor), ServiceDescriptor))
                    If sd IsNot Nothing Then
                        serviceType = sd.ServiceType
                    ElseIf target.ProgramDefinitions.GetVideo Is Nothing AndAlso target.ProgramDefinitions.GetAudio.Length > 0 Then
                        serviceType = 2
                    End If
                End If
                ' The view does not add the ghost itself. GhostAdding handlers do, and the rebuild
                ' then shows the result.
                RaiseEvent GhostAdding(CType(data.Element, Ghost), from, target, serviceType)
                Refresh(target)
            End If
        End Sub

        Private Sub AddProgram(ByVal source As PMT, ByVal input As InputStream)
            Dim from As String = If(input Is Nothing, Nothing, CStr(input.Tag))
            ' The input's PMT is cloned and the clone is tagged with the input name and the
            ' original program number.
            Dim pmt As PMT = source.Clone
            Dim t As New PMT.PmtTag With {.From = from, .OriginalProgramNumber = source.ProgramNumber}
            pmt.Tag = t
            ' The PCR and stream tags carry only the source PID. CollidingPIDs then takes their
            ' input from the program's tag.
            pmt.PCR.Tag = New PMT.DefinitonTag With {.SourcePID = source.PCR.PID}
            For Each d As PMT.ProgramDefinition In pmt.ProgramDefinitions
                d.Tag = New PMT.DefinitonTag With {.SourcePID = d.ElementaryPID}
            Next
            For Each e As PMT.ECM In pmt.ECMs.Concat(pmt.ProgramDefinitions.SelectMany(Function(d) d.ECMs))
                e.Tag = New PMT.DefinitonTag With {.SourcePID = e.PID}
            Next

            ' Service data the input signals for the program.
            Dim inService As SDT.ServiceDescriptionCls = Nothing, inList As ServiceListDescriptor.Service = Nothing
            Dim inChannel As VirtualChannel = Nothing
            Dim emms As New CAT.EMMCollection
            If input IsNot Nothing Then
                ' The input service whose id equals the program number supplies the service name,
                ' the original name and the provider.
                inService = input.SDT.Services.Find(Function(s) s.ServiceId = source.ProgramNumber)
                If inService IsNot Nothing Then
                    Dim sd As ServiceDescriptor = CType(inService.Descriptors.Find(Function(d) TypeOf d Is ServiceDescriptor), ServiceDescriptor)
                    If sd IsNot Nothing Then
                        t.ServiceName = sd.ServiceName
                        t.OriginalServiceName = sd.ServiceName
                        t.ProviderName = sd.ServiceProviderName
                    End If
                End If
                For Each ts As NIT.TransportStream In input.NIT.TransportStreams
                    For Each d As Descriptor In ts.Descriptors
                        If TypeOf d Is LogicalChannelDescriptor Then
                            Dim l As LogicalChannelDescriptor.Service = CType(d, LogicalChannelDescriptor).Services.Find(Function(s) s.ServiceId = source.ProgramNumber)
                            ' Every logical channel descriptor in every input transport stream is
                            ' searched, and the last match sets the LCN.
                            If l IsNot Nothing Then t.LCN = l.LogicalChannelNumber
                        ElseIf TypeOf d Is ServiceListDescriptor AndAlso inList Is Nothing Then
                            ' Only the first service list entry found for the program is kept,
                            ' because of the inList Is Nothing guard.
                            inList = CType(d, ServiceListDescriptor).Services.Find(Function(s) s.ServiceId = source.ProgramNumber)
                        End If
                    Next
                Next
                ' The TVCT is searched before the CVCT.
                If input.TVCT IsNot Nothing Then inChannel = input.TVCT.Channels.Find(Function(c) c.ProgramNumber = source.ProgramNumber)
                If inChannel Is Nothing AndAlso input.CVCT IsNot Nothing Then inChannel = input.CVCT.Channels.Find(Function(c) c.ProgramNumber = source.ProgramNumber)
                If inChannel IsNot Nothing Then
                    t.SourceId = inChannel.SourceId
                    t.MajorChannelNumber = inChannel.MajorChannelNumber
                    t.MinorChannelNumber = inChannel.MinorChannelNumber
                    ' Under ATSC the virtual channel's short name replaces any name taken from the
                    ' SDT.
                    If Standard = DTVStandard.ATSC Then t.ServiceName = inChannel.ShortName : t.OriginalServiceName = inChannel.ShortName
                End If
                ' Collects the CA systems used by the program's and streams' ECMs, and copies an
                ' input EMM for each system the output CAT lacks. The check is against the output
                ' CAT only, not against EMMs collected in this loop.
                Dim systems As New HashSet(Of UInt16)(source.ECMs.Concat(source.ProgramDefinitions.SelectMany(Function(d) d.ECMs)).Select(Function(e) e.CASystemId))
                For Each e As CAT.EMM In input.CAT.AccessTable
                    If systems.Contains(e.CASystemId) AndAlso _OutputStream.CAT.AccessTable.GetBySystemId(e.CASystemId) Is Nothing Then
                        Dim n As CAT.EMM = CType(e.Clone, CAT.EMM)
                        ' The clone is given the input EMM's rate, and its tag records the input
                        ' and source PID for collision checks.
                        n.Rate = e.Rate
                        n.Tag = New PMT.DefinitonTag With {.From = from, .SourcePID = e.CA_PID}
                        emms.Add(n)
                    End If
                Next
            End If

            ' The input PIDs to switch on, taken before PMTAdding may renumber them.
            Dim pids As New List(Of UInt16) From {source.PID}
            If source.PCR.PID <> 0 Then pids.Add(source.PCR.PID)
            pids.AddRange(source.ProgramDefinitions.Select(Function(d) d.ElementaryPID))
            pids.AddRange(source.ECMs.Concat(source.ProgramDefinitions.SelectMany(Function(d) d.ECMs)).Select(Function(e) e.PID))
            pids.AddRange(emms.Select(Function(e) e.CA_PID))
            ' Distinct drops repeats, for example a PCR on the video PID, which would otherwise be
            ' listed twice.
            pids = pids.Distinct.ToList

            Dim cancel As Boolean = False
            RaiseEvent PMTAdding(from, pmt, emms, cancel)
            ' A cancel leaves the output stream untouched, because nothing has been added yet.
            If cancel Then Exit Sub

            ' The PAT entry uses the program's number and PID after PMTAdding, so any renumbering
            ' by a handler is kept.
            _OutputStream.PAT.AssociationTable.Add(New PAT.ProgramAssociationCls(pmt.ProgramNumber, pmt.PID) With {.Tag = New ServiceTag With {.From = from, .OriginalProgramNumber = source.ProgramNumber}})
            _OutputStream.PMTs.Add(pmt)
            For Each e As CAT.EMM In emms
                _OutputStream.CAT.AccessTable.Add(e)
            Next
            ' The input's service list type is passed as a nullable byte. AddServiceEntries
            ' prefers it over the type it works out itself.
            AddServiceEntries(pmt, inService, If(inList Is Nothing, Nothing, CType(inList.ServiceType, Byte?)), inChannel)
            Refresh(pmt)
            ' Raised after the rebuild, with the pre-renumbering input PIDs.
            RaiseEvent PMTAdded(pmt, pids)
        End Sub

        ''' <summary>Adds the SDT service, NIT service list and LCN entries (DVB) or the virtual channel (ATSC) of an output program.</summary>
        Friend Sub AddServiceEntries(ByVal pmt As PMT, ByVal template As SDT.ServiceDescriptionCls, ByVal listType As Byte?, ByVal channel As VirtualChannel)
            Dim t As PMT.PmtTag = pmt.Tag
            If Standard <> DTVStandard.ATSC Then
                ' The SDT service is tagged with its PMT, so SyncServiceTables can find it,
                ' renumber it and remove it with the program.
                Dim s As New SDT.ServiceDescriptionCls With {.ServiceId = pmt.ProgramNumber, .Tag = pmt}
                Dim serviceType As Byte = If(pmt.ProgramDefinitions.GetVideo Is Nothing AndAlso pmt.ProgramDefinitions.GetAudio.Length > 0, CByte(2), CByte(1))
                If template IsNot Nothing Then
                    s.FreeCAMode = template.FreeCAMode
                    s.RunningStatus = template.RunningStatus
                    For Each d As Descriptor In template.Descriptors
                        s.Descriptors.Add(d.Clone)
                    Next
                End If
                Dim sd As ServiceDescriptor = CType(s.Descriptors.Find(Function(d) TypeOf d Is ServiceDescriptor), ServiceDescriptor)
                ' Without a service descriptor from the template, one is inserted first with the
                ' list type, or the audio-only/video default, and empty names. SyncServiceTables
                ' then writes the tag's names into it.
                If sd Is Nothing Then
                    sd = New ServiceDescriptor(If(listType, serviceType), "", "")
                    s.Descriptors.Insert(0, sd)
                End If
                _OutputStream.SDT.Services.Add(s)
                ' With no NIT transport stream yet, one is created from the PAT's transport stream
                ' id and the SDT's original network id. Only the first transport stream is used.
                If _OutputStream.NIT.TransportStreams.Count = 0 Then _OutputStream.NIT.TransportStreams.Add(New NIT.TransportStream With {.TransportStreamId = _OutputStream.PAT.TransportStreamId, .OriginalNetworkId = _OutputStream.SDT.OriginalNetworkId})
                Dim ts As NIT.TransportStream = _OutputStream.NIT.TransportStreams(0)
                Dim sl As ServiceListDescriptor = CType(ts.Descriptors.Find(Function(d) TypeOf d Is ServiceListDescriptor), ServiceListDescriptor)
                If sl Is Nothing Then
                    sl = New ServiceListDescriptor
                    ts.Descriptors.Add(sl)
                End If
                ' The service list entry is tagged with the PMT and typed with listType, or the
                ' service descriptor's type when listType is Nothing.
                sl.Services.Add(New ServiceListDescriptor.Service(pmt.ProgramNumber, If(listType, sd.ServiceType)) With {.Tag = pmt})
            Else
                Dim c As VirtualChannel
                ' An existing CVCT takes the channel. Otherwise a TVCT is created on first use
                ' with the PAT's transport stream id.
                If _OutputStream.CVCT IsNot Nothing Then
                    c = New CVCT.CVCTChannel
                    _OutputStream.CVCT.Channels.Add(CType(c, CVCT.CVCTChannel))
                Else
                    If _OutputStream.TVCT Is Nothing Then _OutputStream.TVCT = New TVCT With {.TransportStreamId = _OutputStream.PAT.TransportStreamId}
                    c = New TVCT.TVCTChannel
                    _OutputStream.TVCT.Channels.Add(CType(c, TVCT.TVCTChannel))
                End If
                c.Tag = pmt
                ' Defaults for a channel with no input template. A template channel overwrites
                ' them with its own values and descriptors.
                c.ServiceType = 2
                c.ModulationMode = 4
                c.ETMLocation = 0
                If channel IsNot Nothing Then
                    c.ModulationMode = channel.ModulationMode
                    c.CarrierFrequency = channel.CarrierFrequency
                    c.ServiceType = channel.ServiceType
                    c.AccessControlled = channel.AccessControlled
                    c.Hidden = channel.Hidden
                    c.HideGuide = channel.HideGuide
                    For Each d As Descriptor In channel.Descriptors
                        c.Descriptors.Add(d.Clone)
                    Next
                End If
            End If
            ' Fills in the program number, transport stream id, ids, channel numbers and names
            ' that the new entries still lack.
            SyncServiceTables()
        End Sub

        Private Function FindService(ByVal pmt As PMT) As SDT.ServiceDescriptionCls
            If _OutputStream.SDT Is Nothing Then Return Nothing
            ' A service tagged with this PMT wins. Otherwise an untagged service with the same id
            ' is taken, which is how entries read from a stream are found.
            Return If(_OutputStream.SDT.Services.Find(Function(s) s.Tag Is pmt), _OutputStream.SDT.Services.Find(Function(s) s.Tag Is Nothing AndAlso s.ServiceId = pmt.ProgramNumber))
        End Function

        Private Function Channels() As IEnumerable(Of VirtualChannel)
            ' The TVCT is used when both tables exist. With neither, the result is empty.
            If _OutputStream.TVCT IsNot Nothing Then Return _OutputStream.TVCT.Channels.Cast(Of VirtualChannel)()
            If _OutputStream.CVCT IsNot Nothing Then Return _OutputStream.CVCT.Channels.Cast(Of VirtualChannel)()
            Return New VirtualChannel() {}
        End Function

        ''' <summary>
        ''' Brings the SDT, the NIT service list and logical channels and the virtual channels in
        ''' line with the programs and their tags, and drops the entries of programs that are gone.
        ''' </summary>
        Private Sub SyncServiceTables()
            Dim s As OutputStream = _OutputStream
            If s.SDT IsNot Nothing Then
                ' Drops services tagged with a program no longer in PMTs. Untagged services are
                ' kept.
                s.SDT.Services.RemoveAll(Function(x) TypeOf x.Tag Is PMT AndAlso Not s.PMTs.Contains(CType(x.Tag, PMT)))
                For Each p As PMT In s.PMTs
                    ' Claims an untagged service for the program and sets its id to the current
                    ' program number. Names are written only when the tag holds one, so a Nothing
                    ' name keeps the descriptor's text.
                    Dim sv As SDT.ServiceDescriptionCls = FindService(p)
                    If sv Is Nothing Then Continue For
                    sv.Tag = p
                    sv.ServiceId = p.ProgramNumber
                    Dim sd As ServiceDescriptor = CType(sv.Descriptors.Find(Function(d) TypeOf d Is ServiceDescriptor), ServiceDescriptor)
                    If sd IsNot Nothing AndAlso p.Tag IsNot Nothing Then
                        If p.Tag.ServiceName IsNot Nothing Then sd.ServiceName = p.Tag.ServiceName
                        If p.Tag.ProviderName IsNot Nothing Then sd.ServiceProviderName = p.Tag.ProviderName
                    End If
                Next
            End If
            ' Only the first NIT transport stream is maintained.
            If s.NIT IsNot Nothing AndAlso s.NIT.TransportStreams.Count > 0 Then
                Dim ts As NIT.TransportStream = s.NIT.TransportStreams(0)
                For Each d As Descriptor In ts.Descriptors
                    If TypeOf d Is ServiceListDescriptor Then
                        Dim l As List(Of ServiceListDescriptor.Service) = CType(d, ServiceListDescriptor).Services
                        l.RemoveAll(Function(x) TypeOf x.Tag Is PMT AndAlso Not s.PMTs.Contains(CType(x.Tag, PMT)))
                        For Each x As ServiceListDescriptor.Service In l
                            ' Service list ids follow their program's current number.
                            If TypeOf x.Tag Is PMT Then x.ServiceId = CType(x.Tag, PMT).ProgramNumber
                        Next
                    End If
                Next
                Dim lcd As LogicalChannelDescriptor = CType(ts.Descriptors.Find(Function(d) TypeOf d Is LogicalChannelDescriptor), LogicalChannelDescriptor)
                For Each p As PMT In s.PMTs
                    If p.Tag Is Nothing Then Continue For
                    Dim e As LogicalChannelDescriptor.Service = Nothing
                    ' Looks for the entry tagged with the program first, then for an untagged one
                    ' with its program number.
                    If lcd IsNot Nothing Then e = If(lcd.Services.Find(Function(x) x.Tag Is p), lcd.Services.Find(Function(x) x.Tag Is Nothing AndAlso x.ServiceId = p.ProgramNumber))
                    ' An LCN of 0 removes the program's logical channel entry.
                    If p.Tag.LCN = 0 Then
                        If e IsNot Nothing Then lcd.Services.Remove(e)
                        Continue For
                    End If
                    ' The logical channel descriptor is created on first need.
                    If lcd Is Nothing Then
                        lcd = New LogicalChannelDescriptor
                        ts.Descriptors.Add(lcd)
                    End If
                    If e Is Nothing Then
                        e = New LogicalChannelDescriptor.Service(p.ProgramNumber, 1, p.Tag.LCN)
                        lcd.Services.Add(e)
                    End If
                    e.Tag = p
                    e.ServiceId = p.ProgramNumber
                    e.LogicalChannelNumber = p.Tag.LCN
                Next
                ' Removes entries of programs that left PMTs, which the loop above never visits.
                If lcd IsNot Nothing Then lcd.Services.RemoveAll(Function(x) TypeOf x.Tag Is PMT AndAlso Not s.PMTs.Contains(CType(x.Tag, PMT)))
                ' Service list and logical channel descriptors left with no services are removed
                ' from the transport stream.
                ts.Descriptors.RemoveAll(Function(d) (TypeOf d Is ServiceListDescriptor AndAlso CType(d, ServiceListDescriptor).Services.Count = 0) OrElse (TypeOf d Is LogicalChannelDescriptor AndAlso CType(d, LogicalChannelDescriptor).Services.Count = 0))
            End If
            If s.TVCT IsNot Nothing Then s.TVCT.Channels.RemoveAll(Function(x) TypeOf x.Tag Is PMT AndAlso Not s.PMTs.Contains(CType(x.Tag, PMT)))
            If s.CVCT IsNot Nothing Then s.CVCT.Channels.RemoveAll(Function(x) TypeOf x.Tag Is PMT AndAlso Not s.PMTs.Contains(CType(x.Tag, PMT)))
            ' Each tagged channel takes its program number and tag values, with the PAT's
            ' transport stream id as channel TSID.
            For Each c As VirtualChannel In Channels()
                Dim p As PMT = TryCast(c.Tag, PMT)
                If p Is Nothing OrElse p.Tag Is Nothing Then Continue For
                c.ProgramNumber = p.ProgramNumber
                c.ChannelTSID = s.PAT.TransportStreamId
                c.SourceId = p.Tag.SourceId
                c.MajorChannelNumber = p.Tag.MajorChannelNumber
                c.MinorChannelNumber = p.Tag.MinorChannelNumber
                If p.Tag.ServiceName IsNot Nothing Then c.ShortName = p.Tag.ServiceName
            Next
        End Sub

        ''' <summary>Removes a program with its PAT entry and service entries.</summary>
        Public Sub RemovePMT(ByVal pmt As PMT)
            If pmt Is Nothing Then Exit Sub
            ' Entries read from a stream carry no tag yet: they are matched by program number.
            Dim sv As SDT.ServiceDescriptionCls = FindService(pmt)
            ' Tagging the matches before removal lets SyncServiceTables drop them once the PMT is
            ' gone. Untagged entries would otherwise survive.
            If sv IsNot Nothing Then sv.Tag = pmt
            For Each ts As NIT.TransportStream In _OutputStream.NIT.TransportStreams.Take(1)
                For Each d As Descriptor In ts.Descriptors
                    If TypeOf d Is ServiceListDescriptor Then CType(d, ServiceListDescriptor).Services.FindAll(Function(x) x.Tag Is Nothing AndAlso x.ServiceId = pmt.ProgramNumber).ForEach(Sub(x) x.Tag = pmt)
                    If TypeOf d Is LogicalChannelDescriptor Then CType(d, LogicalChannelDescriptor).Services.FindAll(Function(x) x.Tag Is Nothing AndAlso x.ServiceId = pmt.ProgramNumber).ForEach(Sub(x) x.Tag = pmt)
                Next
            Next
            For Each c As VirtualChannel In Channels()
                If c.Tag Is Nothing AndAlso c.ProgramNumber = pmt.ProgramNumber Then c.Tag = pmt
            Next
            ' Only the PAT entry with both this program number and this PID is removed, so a
            ' duplicate program with the same number on another PID keeps its entry.
            _OutputStream.PAT.AssociationTable.RemoveAll(Function(a) a.ProgramNumber = pmt.ProgramNumber AndAlso a.PID = pmt.PID)
            _OutputStream.PMTs.Remove(pmt)
            SyncServiceTables()
            Refresh(Nothing)
        End Sub

        Public Sub RemoveSelectedPMT()
            ' Does nothing unless the selected row is a program.
            If TypeOf SelectedItem Is PMT Then RemovePMT(CType(SelectedItem, PMT))
        End Sub

        ''' <summary>Adds a copy of a program under another PMT PID and program number, sharing its streams.</summary>
        Public Sub DuplicatePMT(ByVal pmt As PMT, ByVal newPid As UInt16, ByVal newProgramNumber As UInt16, ByVal fields As DuplicationFields)
            ' Under ATSC all four channel fields are written, even empty ones. Otherwise the name
            ' changes only when given, and the LCN is always written, so 0 leaves the duplicate
            ' without one.
            Dim n As PMT = pmt.Clone
            n.PID = newPid
            n.ProgramNumber = newProgramNumber
            If fields IsNot Nothing Then
                If Standard = DTVStandard.ATSC Then
                    n.Tag.ServiceName = fields.ShortName
                    n.Tag.SourceId = fields.SourceId
                    n.Tag.MajorChannelNumber = fields.MajorChannelNumber
                    n.Tag.MinorChannelNumber = fields.MinorchannelNumber
                Else
                    If fields.ServiceName IsNot Nothing Then n.Tag.ServiceName = fields.ServiceName
                    n.Tag.LCN = fields.LCN
                End If
            End If
            ' The PAT tag copies the input name and original program number, so the duplicate
            ' traces back to the same input program.
            _OutputStream.PAT.AssociationTable.Add(New PAT.ProgramAssociationCls(newProgramNumber, newPid) With {.Tag = New ServiceTag With {.From = n.Tag.From, .OriginalProgramNumber = n.Tag.OriginalProgramNumber}})
            _OutputStream.PMTs.Add(n)
            Dim chan As VirtualChannel = Channels.FirstOrDefault(Function(c) c.Tag Is pmt)
            ' The original's SDT service and virtual channel serve as templates for the
            ' duplicate's service entries.
            AddServiceEntries(n, FindService(pmt), Nothing, chan)
            Refresh(n)
        End Sub

        ''' <summary>Brings the service tables in line with the programs and, with updateTables, writes the packets.</summary>
        Public Sub BuildPackets(ByVal updateTables As Boolean)
            ' Runs first, so the packets are built from service tables that match the programs.
            SyncServiceTables()
            If updateTables Then _OutputStream.BuildPacketsStream()
        End Sub
#End Region

#Region "In-place editing"
        Private Function NodeElement(ByVal node As ListViewItem) As Object
            ' When Editable is False every BeginEdit method receives Nothing and exits without
            ' editing.
            If node Is Nothing OrElse Not _Editable Then Return Nothing
            Return node.Tag
        End Function

        Private Shared Function FromOf(ByVal element As Object) As String
            ' Only programs have an input name here. Any other element gives Nothing.
            If TypeOf element Is PMT Then Return CType(element, PMT).Tag?.From
            Return Nothing
        End Function

        ''' <summary>Parses an edited number; out of range gives Nothing.</summary>
        Private Shared Function ParseNumber(ByVal text As String, ByVal min As Integer, ByVal max As Integer) As UInt16?
            Dim v As Integer
            ' Surrounding spaces are trimmed. For example, " 300 " within range gives 300, while
            ' "abc" or max + 1 gives Nothing.
            If Not Integer.TryParse(text.Trim, v) OrElse v < min OrElse v > max Then Return Nothing
            Return CUShort(v)
        End Function

        Public Sub BeginEditPID(ByVal node As ListViewItem)
            Dim el As Object = NodeElement(node)
            Dim old As UInt16
            ' Only programs, streams, PCRs, ECMs and EMMs have an editable PID. Other rows return
            ' without raising BeforeEditPID.
            If TypeOf el Is PMT Then
                old = CType(el, PMT).PID
            ElseIf TypeOf el Is PMT.ProgramDefinition Then
                old = CType(el, PMT.ProgramDefinition).ElementaryPID
            ElseIf TypeOf el Is PMT.ProgramClockReference Then
                old = CType(el, PMT.ProgramClockReference).PID
            ElseIf TypeOf el Is PMT.ECM Then
                old = CType(el, PMT.ECM).PID
            ElseIf TypeOf el Is CAT.EMM Then
                old = CType(el, CAT.EMM).CA_PID
            Else
                Exit Sub
            End If
            Dim cancel As Boolean = False
            RaiseEvent BeforeEditPID(el, cancel)
            If cancel Then Exit Sub
            BeginCellEdit(CType(node, TreeListNode), COL_PID, old.ToString,
                Sub(text)
                    ' PIDs from 16 to 8190 are accepted. Invalid or unchanged input ends with
                    ' CancelEdit and changes nothing.
                    Dim v As UInt16? = ParseNumber(text, &H10, &H1FFE)
                    If Not v.HasValue OrElse v.Value = old Then RaiseEvent CancelEdit() : Exit Sub
                    If TypeOf el Is PMT Then
                        Dim p As PMT = CType(el, PMT)
                        For Each a As PAT.ProgramAssociationCls In _OutputStream.PAT.AssociationTable
                            ' The PAT entry is matched by old PID and program number before the
                            ' PMT changes, so it still matches.
                            If a.PID = old AndAlso a.ProgramNumber = p.ProgramNumber Then a.PID = v.Value
                        Next
                        p.PID = v.Value
                    ElseIf TypeOf el Is PMT.ProgramDefinition Then
                        Dim d As PMT.ProgramDefinition = CType(el, PMT.ProgramDefinition)
                        ' A PCR that shared the stream's PID follows it. For example, video on 256
                        ' carrying the PCR, edited to 300, moves the PCR to 300 as well.
                        If d.ParentPMT IsNot Nothing AndAlso d.ParentPMT.PCR.PID = old Then d.ParentPMT.PCR.PID = v.Value
                        d.ElementaryPID = v.Value
                    ElseIf TypeOf el Is PMT.ProgramClockReference Then
                        CType(el, PMT.ProgramClockReference).PID = v.Value
                    ElseIf TypeOf el Is PMT.ECM Then
                        CType(el, PMT.ECM).PID = v.Value
                    Else
                        CType(el, CAT.EMM).CA_PID = v.Value
                    End If
                    Refresh(Nothing)
                    RaiseEvent AfterEdit(el, EditedItemType.PidCollision, old)
                End Sub,
                Sub() RaiseEvent CancelEdit())
        End Sub

        Public Sub BeginEditProgramNumber(ByVal node As ListViewItem)
            Dim p As PMT = TryCast(NodeElement(node), PMT)
            ' Only programs that belong to the output stream can be renumbered.
            If p Is Nothing OrElse Not _OutputStream.PMTs.Contains(p) Then Exit Sub
            Dim cancel As Boolean = False
            RaiseEvent BeforeEditProgN(FromOf(p), cancel)
            If cancel Then Exit Sub
            Dim old As UInt16 = p.ProgramNumber
            BeginCellEdit(CType(node, TreeListNode), COL_NUMBER, old.ToString,
                Sub(text)
                    ' Program numbers 1 to 65535 are accepted.
                    Dim v As UInt16? = ParseNumber(text, 1, &HFFFF)
                    If Not v.HasValue OrElse v.Value = old Then RaiseEvent CancelEdit() : Exit Sub
                    For Each a As PAT.ProgramAssociationCls In _OutputStream.PAT.AssociationTable
                        If a.PID = p.PID AndAlso a.ProgramNumber = old Then a.ProgramNumber = v.Value
                    Next
                    Dim sv As SDT.ServiceDescriptionCls = FindService(p)
                    ' The service is tagged before the number changes, because FindService's
                    ' fallback matches untagged services by the old number. SyncServiceTables then
                    ' gives it the new id.
                    If sv IsNot Nothing Then sv.Tag = p
                    p.ProgramNumber = v.Value
                    SyncServiceTables()
                    Refresh(Nothing)
                    RaiseEvent AfterEdit(p, EditedItemType.ServiceProgramNumber, old)
                End Sub,
                Sub() RaiseEvent CancelEdit())
        End Sub

        ''' <summary>Edits a number kept in the program's tag, shown in the details column.</summary>
        Private Sub BeginEditTagNumber(ByVal node As ListViewItem, ByVal cancel As Boolean, ByVal getter As Func(Of PMT.PmtTag, UInt16), ByVal setter As Action(Of PMT.PmtTag, UInt16), ByVal max As Integer, ByVal type As EditedItemType)
            Dim p As PMT = TryCast(NodeElement(node), PMT)
            ' cancel comes from the caller's BeforeEdit event. An untagged program has nowhere to
            ' store the value, so nothing is edited.
            If cancel OrElse p Is Nothing OrElse p.Tag Is Nothing Then Exit Sub
            Dim old As UInt16 = getter(p.Tag)
            BeginCellEdit(CType(node, TreeListNode), DetailsSubItemIndex, old.ToString,
                Sub(text)
                    ' Values from 0 to max are accepted, and 0 is allowed here. For LCN and source
                    ' id, 0 means none elsewhere in this class.
                    Dim v As UInt16? = ParseNumber(text, 0, max)
                    If Not v.HasValue OrElse v.Value = old Then RaiseEvent CancelEdit() : Exit Sub
                    setter(p.Tag, v.Value)
                    SyncServiceTables()
                    Refresh(Nothing)
                    RaiseEvent AfterEdit(p, type, old)
                End Sub,
                Sub() RaiseEvent CancelEdit())
        End Sub

        ''' <summary>Edits a name kept in the program's tag.</summary>
        Private Sub BeginEditTagText(ByVal node As ListViewItem, ByVal cancel As Boolean, ByVal column As Integer, ByVal getter As Func(Of PMT.PmtTag, String), ByVal setter As Action(Of PMT.PmtTag, String), ByVal type As EditedItemType)
            Dim p As PMT = TryCast(NodeElement(node), PMT)
            If cancel OrElse p Is Nothing OrElse p.Tag Is Nothing Then Exit Sub
            BeginCellEdit(CType(node, TreeListNode), column, If(getter(p.Tag), ""),
                Sub(text)
                    ' Any text is accepted, including an empty one.
                    setter(p.Tag, text)
                    SyncServiceTables()
                    Refresh(Nothing)
                    RaiseEvent AfterEdit(p, type, 0)
                End Sub,
                Sub() RaiseEvent CancelEdit())
        End Sub

        Public Sub BeginEditLCN(ByVal node As ListViewItem)
            Dim cancel As Boolean = False
            RaiseEvent BeforeEditLCN(FromOf(NodeElement(node)), cancel)
            ' LCNs from 0 to 1023 are accepted. 0 removes the program's logical channel entry on
            ' sync.
            BeginEditTagNumber(node, cancel, Function(t) t.LCN, Sub(t, v) t.LCN = v, &H3FF, EditedItemType.LCN)
        End Sub

        Public Sub BeginEditSourceId(ByVal node As ListViewItem)
            Dim cancel As Boolean = False
            RaiseEvent BeforeEditSourceId(FromOf(NodeElement(node)), cancel)
            BeginEditTagNumber(node, cancel, Function(t) t.SourceId, Sub(t, v) t.SourceId = v, &HFFFF, EditedItemType.SourceId)
        End Sub

        Public Sub BeginEditMajorChannelNumber(ByVal node As ListViewItem)
            Dim cancel As Boolean = False
            RaiseEvent BeforeEditMajorChannel(FromOf(NodeElement(node)), cancel)
            ' Major channel numbers are limited to 0 to 999, and minor ones likewise below.
            BeginEditTagNumber(node, cancel, Function(t) t.MajorChannelNumber, Sub(t, v) t.MajorChannelNumber = v, 999, EditedItemType.MajorChannelNumber)
        End Sub

        Public Sub BeginEditMinorChannelNumber(ByVal node As ListViewItem)
            Dim cancel As Boolean = False
            RaiseEvent BeforeEditMinorChannel(FromOf(NodeElement(node)), cancel)
            BeginEditTagNumber(node, cancel, Function(t) t.MinorChannelNumber, Sub(t, v) t.MinorChannelNumber = v, 999, EditedItemType.MinorChannelNumber)
        End Sub

        Public Sub BeginEditServiceName(ByVal node As ListViewItem)
            Dim cancel As Boolean = False
            RaiseEvent BeforeEditServiceName(FromOf(NodeElement(node)), cancel)
            ' Under ATSC the name is cut to its first seven characters. For example, "ABCDEFGHIJ"
            ' becomes "ABCDEFG".
            BeginEditTagText(node, cancel, COL_NAME, Function(t) t.ServiceName, Sub(t, v) t.ServiceName = If(Standard = DTVStandard.ATSC AndAlso v.Length > 7, v.Substring(0, 7), v), EditedItemType.ServiceName)
        End Sub

        Public Sub BeginEditProviderName(ByVal node As ListViewItem)
            Dim cancel As Boolean = False
            RaiseEvent BeforeEditProviderName(FromOf(NodeElement(node)), cancel)
            ' The provider is edited in the Details cell, where DVB rows show it.
            BeginEditTagText(node, cancel, DetailsSubItemIndex, Function(t) t.ProviderName, Sub(t, v) t.ProviderName = v, EditedItemType.ProviderName)
        End Sub
#End Region

    End Class

End Namespace
