' Shows one input's stream as a tree and lets its programs, elementary streams and ghosts be
' dragged out. Callers fill InputStream and then call ShowStream, which can run from any thread.
' ShowStream orders the PMTs by program number, builds the rows, optionally adds NIT and SDT child
' rows, and raises RateChanged when the per-PID rates differ from the last call. Cells supplies
' each row's texts, and the table rows read their rate from the Rates array at their fixed PID.
Imports MyClasses.DTVStream
Imports MyClasses.DTVStream.MPEGTables
Imports MyClasses.DTVStream.DVBTables
Imports MyClasses.DTVStream.Descriptors
Imports MyControls.TreeListView

Namespace Global.MyControls.StreamView

    ''' <summary>Shows the stream of one input; its programs, streams and ghosts can be dragged to an OutputStreamView.</summary>
    Public Class InputStreamView
        Inherits StreamView

        Public Enum SortOrdering
            Ascending = 0
            Descending = 1
        End Enum

        ''' <summary>
        ''' Zero-based indexes into the column order set in New, where Rate is the fourth column and
        ''' Details the fifth.
        ''' </summary>
        Private Const COL_RATE As Integer = 3
        Private Const COL_DETAILS As Integer = 4

        ''' <summary>
        ''' Only ever assigned here, so the view keeps one InputStream for its whole life and
        ''' callers refill it rather than replacing it.
        ''' </summary>
        Private _InputStream As New InputStream
        ''' <summary>
        ''' Read only by ShowStream, so a new value shows after the next ShowStream or Sort.
        ''' </summary>
        Private _Sorting As SortOrdering = SortOrdering.Ascending
        Private _ShowRates As Boolean = True
        Private _ShowDetails As Boolean = True
        Private _ShowSiTablesDetails As Boolean
        ''' <summary>
        ''' Copy of InputStream.Rates from the last ShowStream. It stays Nothing until the first
        ''' call, so the first ShowStream always raises RateChanged.
        ''' </summary>
        Private _LastRates As UInt32()

        ''' <summary>Raised by ShowStream when the measured rates differ from those last shown.</summary>
        Public Event RateChanged(ByVal sender As InputStreamView)

        Public Sub New()
            Columns.Add("Element", 150)
            Columns.Add("PID", 50)
            Columns.Add("Prog. N", 55)
            Columns.Add("Rate", 80)
            Columns.Add("Details", 160)
        End Sub

#Region "Properties"
        Public ReadOnly Property InputStream As InputStream
            Get
                Return _InputStream
            End Get
        End Property

        Public Overrides Property Standard As DTVStandard
            Get
                Return MyBase.Standard
            End Get
            Set(ByVal value As DTVStandard)
                MyBase.Standard = value
                _InputStream.Standard = value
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

        Public Property ShowRates As Boolean
            Get
                Return _ShowRates
            End Get
            Set(ByVal value As Boolean)
                _ShowRates = value
                ' Hiding sets the width to 0 instead of removing the column, so COL_RATE and
                ' COL_DETAILS keep pointing at the right columns.
                Columns(COL_RATE).Width = If(value, 80, 0)
            End Set
        End Property

        Public Property ShowDetails As Boolean
            Get
                Return _ShowDetails
            End Get
            Set(ByVal value As Boolean)
                _ShowDetails = value
                Columns(COL_DETAILS).Width = If(value, 160, 0)
            End Set
        End Property

        ''' <summary>When True the NIT and SDT rows list their transport streams and services.</summary>
        Public Property ShowSiTablesDetails As Boolean
            Get
                Return _ShowSiTablesDetails
            End Get
            Set(ByVal value As Boolean)
                _ShowSiTablesDetails = value
            End Set
        End Property
#End Region

#Region "Display"
        ''' <summary>Shows the current content of InputStream.</summary>
        Public Sub ShowStream()
            ' Control updates must run on the thread that owns the control. A call from another
            ' thread is re-run through Invoke and the original call returns.
            If InvokeRequired Then
                Invoke(New MethodInvoker(AddressOf ShowStream))
                Exit Sub
            End If
            Dim programs As IEnumerable(Of PMT) = _InputStream.PMTs.OrderBy(Function(p) p.ProgramNumber)
            ' Reversing the ascending order gives descending program numbers, for example 3, 1, 2
            ' shown as 3, 2, 1.
            If _Sorting = SortOrdering.Descending Then programs = programs.Reverse
            BuildTree(_InputStream, programs.ToList, False, Nothing)
            ' Must follow BuildTree, because AddSiDetails looks up the NIT and SDT rows that the
            ' build just created.
            If _ShowSiTablesDetails Then AddSiDetails()
            ' SequenceEqual also compares lengths, so a Rates array that grew or shrank counts as
            ' a change.
            Dim changed As Boolean = _LastRates Is Nothing OrElse Not _LastRates.SequenceEqual(_InputStream.Rates)
            ' The array is cloned so that later in-place writes to InputStream.Rates cannot alter
            ' the saved values and hide a change.
            _LastRates = CType(_InputStream.Rates.Clone, UInt32())
            If changed Then RaiseEvent RateChanged(Me)
        End Sub

        Public Sub Sort()
            ShowStream()
        End Sub

        ''' <summary>
        ''' Adds one child row per NIT transport stream and one per SDT service. BeginUpdate and
        ''' EndUpdate batch the adds into one repaint, and a table with no row in the tree is
        ''' skipped.
        ''' </summary>
        Private Sub AddSiDetails()
            BeginUpdate()
            Dim nit As TreeListNode = Nodes("NIT")
            If nit IsNot Nothing Then
                For Each ts As NIT.TransportStream In _InputStream.NIT.TransportStreams
                    nit.Nodes.Add(NewNode("TS " & ts.TransportStreamId, ts, "TS" & ts.TransportStreamId, "", "", "", "ONID " & ts.OriginalNetworkId))
                Next
            End If
            Dim sdt As TreeListNode = Nodes("SDT")
            If sdt IsNot Nothing Then
                For Each s As SDT.ServiceDescriptionCls In _InputStream.SDT.Services
                    Dim sd As ServiceDescriptor = CType(s.Descriptors.Find(Function(d) TypeOf d Is ServiceDescriptor), ServiceDescriptor)
                    ' Service rows put the service id in the Prog. N column and the name with its
                    ' provider in Details. They stay blank when the service has no service
                    ' descriptor.
                    sdt.Nodes.Add(NewNode("Service", s, "S" & s.ServiceId, "", s.ServiceId.ToString, "", If(sd Is Nothing, "", sd.ServiceName & " (" & sd.ServiceProviderName & ")")))
                Next
            End If
            EndUpdate()
        End Sub

        Protected Overrides Function Cells(ByVal element As Object) As String()
            ' Rates is indexed by PID, so each table row reads the slot of its fixed PID, such as
            ' r(16) for the NIT.
            Dim r As UInt32() = _InputStream.Rates
            If TypeOf element Is PMT Then
                Dim p As PMT = CType(element, PMT)
                Dim name As String = ""
                Dim s As SDT.ServiceDescriptionCls = _InputStream.SDT.Services.Find(Function(x) x.ServiceId = p.ProgramNumber)
                If s IsNot Nothing Then
                    Dim sd As ServiceDescriptor = CType(s.Descriptors.Find(Function(d) TypeOf d Is ServiceDescriptor), ServiceDescriptor)
                    If sd IsNot Nothing Then name = sd.ServiceName
                End If
                ' A program's Rate cell sums the PMT, PCR, stream and program-ECM rates in
                ' Decimal. For example, 10,000 + 0 + 3,000,000 + 2,000 gives 3,012,000.
                Dim total As Decimal = p.Rate + p.PCR.Rate + p.ProgramDefinitions.Sum(Function(d) CDec(d.Rate)) + p.ECMs.Sum(Function(e) CDec(e.Rate))
                ' The Details name comes from the SDT service whose id equals the program number,
                ' and " (scrambled)" is appended when the program contains crypted content.
                Return {p.PID.ToString, p.ProgramNumber.ToString, FormatRate(total), name & If(p.ContainsCrypted, " (scrambled)", "")}
            ElseIf TypeOf element Is PMT.ProgramDefinition Then
                Dim d As PMT.ProgramDefinition = CType(element, PMT.ProgramDefinition)
                ' Marks the stream whose PID is also the parent program's PCR PID.
                Return {d.ElementaryPID.ToString, "", FormatRate(d.Rate), LanguageOf(d) & If(d.ParentPMT IsNot Nothing AndAlso d.ParentPMT.PCR.PID = d.ElementaryPID, " PCR", "")}
            ElseIf TypeOf element Is PMT.ProgramClockReference Then
                Return {CType(element, PMT.ProgramClockReference).PID.ToString, "", FormatRate(CType(element, PMT.ProgramClockReference).Rate), ""}
            ElseIf TypeOf element Is PMT.ECM Then
                Dim e As PMT.ECM = CType(element, PMT.ECM)
                Return {e.PID.ToString, "", FormatRate(e.Rate), "CA System 0x" & e.CASystemId.ToString("X4")}
            ElseIf TypeOf element Is CAT.EMM Then
                Dim e As CAT.EMM = CType(element, CAT.EMM)
                Return {e.CA_PID.ToString, "", FormatRate(e.Rate), "CA System 0x" & e.CASystemId.ToString("X4")}
            ElseIf TypeOf element Is Ghost Then
                Return {CType(element, Ghost).PID.ToString, "", FormatRate(CType(element, Ghost).Rate), ""}
            ElseIf TypeOf element Is PAT Then
                Return {"0", "", FormatRate(r(0)), "TSID " & CType(element, PAT).TransportStreamId}
            ElseIf TypeOf element Is CAT Then
                Return {"1", "", FormatRate(r(1)), ""}
            ElseIf TypeOf element Is NIT Then
                Return {"16", "", FormatRate(r(16)), "Network " & CType(element, NIT).NetworkId}
            ElseIf TypeOf element Is SDT Then
                Return {"17", "", FormatRate(r(17)), "ONID " & CType(element, SDT).OriginalNetworkId}
            ElseIf TypeOf element Is TOT Then
                Return {"20", "", FormatRate(r(20)), ""}
            Else
                Return {"8187", "", FormatRate(r(8187)), ""}
            End If
        End Function
#End Region

#Region "Drag"
        Protected Overrides Sub OnItemDrag(ByVal e As ItemDragEventArgs)
            MyBase.OnItemDrag(e)
            ' Drag starts only when AllowDrop is True. Only programs, streams and ghosts are
            ' offered, as a copy carrying the element and this view's InputStream.
            If Not AllowDrop Then Exit Sub
            Dim element As Object = CType(e.Item, ListViewItem).Tag
            If TypeOf element Is PMT OrElse TypeOf element Is PMT.ProgramDefinition OrElse TypeOf element Is Ghost Then
                DoDragDrop(New DataObject(New DragData(element, _InputStream)), DragDropEffects.Copy)
            End If
        End Sub
#End Region

    End Class

End Namespace
