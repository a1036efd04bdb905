' Models the MPEG-2 PAT, PMT and CAT as objects that are filled from one complete section and
' turned back into section bytes through the shared Section helpers. Each Parse reads
' version_number from byte 5 and walks the body that Section.Body returns. The build methods
' assemble the body and pass it to Section.Build or Section.BuildAll with the table_id, the
' extension and the version. Streams, the PCR and ECMs point back to their PMT through ParentPMT,
' which is set by the collection's Add, by the PMT constructor and by each read of an ECMs
' property. Rates and tags are kept alongside the parsed fields, and the Clone methods copy them.
Imports MyClasses.DTVStream.Collections
Imports MyClasses.DTVStream.Descriptors

Namespace Global.MyClasses.DTVStream.MPEGTables

#Region "PAT"
    ''' <summary>Program association table (table_id 0x00 on PID 0x0000).</summary>
    <Serializable()>
    Public Class PAT
        ''' <summary>
        ''' GetSections writes this PID in the program-0 entry, but Parse does not store the PID of
        ''' an incoming program-0 entry, so a NIT read on another PID is written back as 0x10.
        ''' </summary>
        Public Const NIT_PID As UInt16 = &H10

        <Serializable()>
        Public Class ProgramAssociationCls
            Public Property ProgramNumber As UInt16
            Public Property PID As UInt16
            Public Property Tag As Object
            Public Sub New(ByVal programNumber As UInt16, ByVal pid As UInt16)
                Me.ProgramNumber = programNumber
                Me.PID = pid
            End Sub
        End Class

        <Serializable()>
        Public Class ProgramAssociationCollection
            Inherits List(Of ProgramAssociationCls)

            Public Overloads Sub Add(ByVal item As ProgramAssociationCls)
                MyBase.Add(item)
            End Sub

            ''' <summary>
            ''' Duplicates are not checked, so adding a program number twice gives two entries, and
            ''' the lookups below return collections for that reason.
            ''' </summary>
            Public Overloads Sub Add(ByVal programNumber As UInt16, ByVal pid As UInt16)
                MyBase.Add(New ProgramAssociationCls(programNumber, pid))
            End Sub

            ''' <summary>
            ''' Returns a new collection holding every entry with that number, empty when none
            ''' match; changing this collection leaves the table as it was, though the entry objects
            ''' are shared.
            ''' </summary>
            Public Function GetByProgramNumber(ByVal programNumber As UInt16) As ProgramAssociationCollection
                Dim ret As New ProgramAssociationCollection
                ret.AddRange(FindAll(Function(a) a.ProgramNumber = programNumber))
                Return ret
            End Function

            Public Function GetByPID(ByVal pid As UInt16) As ProgramAssociationCollection
                Dim ret As New ProgramAssociationCollection
                ret.AddRange(FindAll(Function(a) a.PID = pid))
                Return ret
            End Function
        End Class

        Public Property TransportStreamId As UInt16
        Public Property Version As Byte
        ''' <summary>
        ''' Read-only reference: entries change through this collection, which is never replaced.
        ''' </summary>
        Public ReadOnly Property AssociationTable As New ProgramAssociationCollection
        ''' <summary>True when the table carries the program 0 entry that points at the NIT.</summary>
        Public Property NitReference As Boolean
        ''' <summary>True once the table was read from a stream or built into one.</summary>
        Public Property IsCompleted As Boolean

        Public Sub AddNitReference()
            NitReference = True
        End Sub

        Public Sub RemoveNitReference()
            NitReference = False
        End Sub

        Friend Function GetSections() As List(Of Byte())
            Dim entries As New List(Of Byte())
            ' The program-0 entry goes first; NIT_PID >> 8 is 0, so the entry is the bytes 00 00
            ' E0 10.
            If NitReference Then entries.Add(New Byte() {0, 0, CByte(&HE0 Or (NIT_PID >> 8)), CByte(NIT_PID And &HFF)})
            For Each a As ProgramAssociationCls In AssociationTable
                ' Each entry is four bytes: the program number big-endian, then the 13-bit PID
                ' with its three reserved top bits set, so program 5 on PID 0x0101 gives 00 05 E1
                ' 01.
                entries.Add(New Byte() {CByte(a.ProgramNumber >> 8), CByte(a.ProgramNumber And &HFF), CByte(&HE0 Or ((a.PID >> 8) And &H1F)), CByte(a.PID And &HFF)})
            Next
            ' table_id 0x00 with the transport stream id as extension; the lambda joins a group of
            ' entries into one body by plain concatenation and ignores its second argument.
            Return Section.BuildAll(&H0, TransportStreamId, Version, entries, Function(l, first) l.SelectMany(Function(x) x).ToArray)
        End Function

        Friend Sub Parse(ByVal sec As Byte())
            TransportStreamId = Section.Extension(sec)
            ' version_number is bits 1–5 of byte 5, so a byte 5 of 0xC3 gives version 1.
            Version = CByte((sec(5) >> 1) And &H1F)
            Dim b As Byte() = Section.Body(sec)
            ' Steps over whole 4-byte entries; a body under 4 bytes gives no iterations, and bytes
            ' past the last full entry are ignored.
            For i As Integer = 0 To b.Length - 4 Step 4
                Dim pn As UInt16 = Section.U16(b, i), pid As UInt16 = CUShort(Section.U16(b, i + 2) And &H1FFF)
                ' Program 0 only sets the flag; its PID is dropped.
                If pn = 0 Then
                    NitReference = True
                Else
                    ' Entries are appended without clearing the table first, so parsing several
                    ' sections, or the same section twice, adds them all.
                    AssociationTable.Add(pn, pid)
                End If
            Next
            ' Set only after the whole body is read; an exception partway leaves it False with
            ' some entries already added.
            IsCompleted = True
        End Sub
    End Class
#End Region

#Region "PMT"
    ''' <summary>Program map table (table_id 0x02) of one program.</summary>
    <Serializable()>
    Public Class PMT

#Region "Nested types"
        ''' <summary>Where an output element came from: the input name and its PID there.</summary>
        <Serializable()>
        Public Class DefinitonTag
            Public Property From As String
            Public Property SourcePID As UInt16
        End Class

        ''' <summary>Service data the output keeps with a PMT.</summary>
        <Serializable()>
        Public Class PmtTag
            Public Property From As String
            Public Property LCN As UInt16
            Public Property SourceId As UInt16
            Public Property MajorChannelNumber As UInt16
            Public Property MinorChannelNumber As UInt16
            Public Property OriginalProgramNumber As UInt16
            Public Property OriginalServiceName As String
            Public Property ServiceName As String
            Public Property ProviderName As String

            ''' <summary>
            ''' MemberwiseClone is enough here because every member is a UInt16 or an immutable
            ''' String.
            ''' </summary>
            Friend Function Clone() As PmtTag
                Return CType(MemberwiseClone(), PmtTag)
            End Function
        End Class

        <Serializable()>
        Public Class ProgramClockReference
            Public Property PID As UInt16
            Public Property Rate As UInt32
            Public Property Tag As DefinitonTag = New DefinitonTag
            Public Property ParentPMT As PMT
        End Class

        ''' <summary>An ECM stream: a CA descriptor in a PMT.</summary>
        <Serializable()>
        Public Class ECM
            Inherits ConditionalAccessDescriptor
            Public Property Rate As UInt32
            Public Property Tag As DefinitonTag = New DefinitonTag
            Public Property ParentPMT As PMT
            ''' <summary>
            ''' Alias of the descriptor's CA_PID, so setting either one changes the other.
            ''' </summary>
            Public Property PID As UInt16
                Get
                    Return CA_PID
                End Get
                Set(ByVal value As UInt16)
                    CA_PID = value
                End Set
            End Property
        End Class

        <Serializable()>
        Public Class ECMCollection
            Inherits List(Of ECM)
            ''' <summary>
            ''' Returns the first ECM with that CA system id, or Nothing when none matches.
            ''' </summary>
            Public Function GetBySystemId(ByVal caSystemId As UInt16) As ECM
                Return Find(Function(e) e.CASystemId = caSystemId)
            End Function
        End Class

        ''' <summary>One elementary stream of the program.</summary>
        <Serializable()>
        Public Class ProgramDefinition
            Public Property StreamType As Byte
            Public Property ElementaryPID As UInt16
            Public ReadOnly Property Descriptors As New DescriptorCollection
            Public Property Rate As UInt32
            Public Property Tag As DefinitonTag = New DefinitonTag
            Public Property ParentPMT As PMT

            ''' <summary>
            ''' Rebuilt from the descriptor loop on every read, so adding to or removing from the
            ''' result doesn't change the stream; each read also sets every found ECM's ParentPMT.
            ''' </summary>
            Public ReadOnly Property ECMs As ECMCollection
                Get
                    Return CollectECMs(Descriptors, ParentPMT)
                End Get
            End Property

            Public ReadOnly Property IsVideo As Boolean
                Get
                    ' Video only when StreamType is one of these six values; any other type, 0x06
                    ' included, is not video.
                    Return Array.IndexOf(New Byte() {&H1, &H2, &H10, &H1B, &H24, &H42}, StreamType) >= 0
                End Get
            End Property

            Public ReadOnly Property IsAudio As Boolean
                Get
                    If Array.IndexOf(New Byte() {&H3, &H4, &HF, &H11, &H81, &H87}, StreamType) >= 0 Then Return True
                    ' Stream type 0x06 counts as audio only with one of the three listed
                    ' descriptor tags in its loop; type 6 with a 0x6A descriptor is audio, and
                    ' type 6 with no descriptors is not.
                    Return StreamType = 6 AndAlso Descriptors.Exists(Function(d) d.DescriptorTag = &H6A OrElse d.DescriptorTag = &H7A OrElse d.DescriptorTag = &H7C)
                End Get
            End Property

            Friend Function Clone() As ProgramDefinition
                ' ParentPMT is left unset here; the copy gets it when added through
                ' ProgramDefinitionCollection.Add.
                Dim ret As New ProgramDefinition With {.StreamType = StreamType, .ElementaryPID = ElementaryPID, .Rate = Rate}
                If Tag IsNot Nothing Then ret.Tag = New DefinitonTag With {.From = Tag.From, .SourcePID = Tag.SourcePID}
                CloneDescriptors(Descriptors, ret.Descriptors)
                Return ret
            End Function
        End Class

        <Serializable()>
        Public Class ProgramDefinitionCollection
            Inherits List(Of ProgramDefinition)
            Private _Parent As PMT

            Friend Sub New(ByVal parent As PMT)
                _Parent = parent
            End Sub

            ''' <summary>
            ''' Only this overload sets ParentPMT; items added through AddRange, Insert or a List(Of
            ''' ProgramDefinition) reference keep whatever parent they had.
            ''' </summary>
            Public Overloads Sub Add(ByVal item As ProgramDefinition)
                item.ParentPMT = _Parent
                MyBase.Add(item)
            End Sub

            ''' <summary>
            ''' Removes every stream on the PID, not only the first.
            ''' </summary>
            Public Sub RemoveByPID(ByVal pid As UInt16)
                RemoveAll(Function(p) p.ElementaryPID = pid)
            End Sub

            Public Function GetByPID(ByVal pid As UInt16) As ProgramDefinition
                Return Find(Function(p) p.ElementaryPID = pid)
            End Function

            ''' <summary>The first video stream, or Nothing.</summary>
            Public Function GetVideo() As ProgramDefinition
                Return Find(Function(p) p.IsVideo)
            End Function

            Public Function GetAudio() As ProgramDefinition()
                Return FindAll(Function(p) p.IsAudio).ToArray
            End Function

            ''' <summary>True when a stream on the same PID is in this program.</summary>
            Public Function ElementaryExists(ByVal item As ProgramDefinition) As Boolean
                ' Compares PIDs only, so a stream of another type on the same PID still counts as
                ' present.
                Return Exists(Function(p) p.ElementaryPID = item.ElementaryPID)
            End Function
        End Class
#End Region

        Public Property PID As UInt16
        Public Property ProgramNumber As UInt16
        Public Property Version As Byte
        ''' <summary>
        ''' A PID of 0 stands for no PCR in both GetSection and Parse.
        ''' </summary>
        Public Property PCR As New ProgramClockReference
        ''' <summary>Program info loop.</summary>
        Public ReadOnly Property Descriptors As New DescriptorCollection
        Public ReadOnly Property ProgramDefinitions As ProgramDefinitionCollection
        ''' <summary>Rate of the PMT's own PID, bit/s.</summary>
        Public Property Rate As UInt32
        Public Property AITPacket As Packet
        Public Property Tag As PmtTag = New PmtTag

        Public Sub New()
            ' The stream collection and the PCR both point back to this instance; assigning a new
            ' PCR object later skips this link.
            ProgramDefinitions = New ProgramDefinitionCollection(Me)
            PCR.ParentPMT = Me
        End Sub

        ''' <summary>Program-level ECMs.</summary>
        Public ReadOnly Property ECMs As ECMCollection
            Get
                ' Program-level only; stream-level ECMs are read through each ProgramDefinition.
                Return CollectECMs(Descriptors, Me)
            End Get
        End Property

        Public ReadOnly Property ContainsCrypted As Boolean
            Get
                ' True when the program level or any stream carries an ECM; every check rebuilds
                ' these ECM lists.
                Return ECMs.Count > 0 OrElse ProgramDefinitions.Exists(Function(p) p.ECMs.Count > 0)
            End Get
        End Property

        Private Shared Function CollectECMs(ByVal descs As DescriptorCollection, ByVal parent As PMT) As ECMCollection
            Dim ret As New ECMCollection
            For Each d As Descriptor In descs
                If TypeOf d Is ECM Then
                    ' Every ECM found is re-linked to the given PMT, which is how cloned
                    ' descriptors get their new parent.
                    CType(d, ECM).ParentPMT = parent
                    ret.Add(CType(d, ECM))
                End If
            Next
            Return ret
        End Function

        Private Shared Sub CloneDescriptors(ByVal source As DescriptorCollection, ByVal target As DescriptorCollection)
            For Each d As Descriptor In source
                Dim n As Descriptor = d.Clone
                If TypeOf d Is ECM Then
                    ' The clone of an ECM is cast back to ECM, so Descriptor.Clone must return an
                    ' ECM for an ECM; Rate and a new DefinitonTag are assigned so the copies don't
                    ' share a tag.
                    CType(n, ECM).Rate = CType(d, ECM).Rate
                    If CType(d, ECM).Tag IsNot Nothing Then CType(n, ECM).Tag = New DefinitonTag With {.From = CType(d, ECM).Tag.From, .SourcePID = CType(d, ECM).Tag.SourcePID}
                End If
                target.Add(n)
            Next
        End Sub

        ''' <summary>True when both programs carry the same set of elementary PIDs.</summary>
        Public Shared Function HaveSameElementaryStreams(ByVal a As PMT, ByVal b As PMT) As Boolean
            ' Counts must match and every PID of b must be in a; with duplicate PIDs this can
            ' still pass, e.g. a {0x100, 0x101} against b {0x100, 0x100} gives True.
            Return a.ProgramDefinitions.Count = b.ProgramDefinitions.Count AndAlso a.ContainsSameElementaryStreams(b)
        End Function

        ''' <summary>True when every elementary PID of the other program is also in this one.</summary>
        Public Function ContainsSameElementaryStreams(ByVal other As PMT) As Boolean
            ' TrueForAll returns True on an empty list, so without this guard an empty program
            ' would match; with it, two programs without streams never match.
            If other.ProgramDefinitions.Count = 0 Then Return False
            Return other.ProgramDefinitions.TrueForAll(Function(p) ProgramDefinitions.GetByPID(p.ElementaryPID) IsNot Nothing)
        End Function

        ''' <summary>A deep copy, with rates and tags.</summary>
        Public Function Clone() As PMT
            ' The copy's constructor links its own PCR and stream collection to the new PMT, and
            ' the streams added below get it through Add.
            Dim ret As New PMT With {.PID = PID, .ProgramNumber = ProgramNumber, .Version = Version, .Rate = Rate, .AITPacket = AITPacket}
            ret.PCR.PID = PCR.PID
            ret.PCR.Rate = PCR.Rate
            If PCR.Tag IsNot Nothing Then ret.PCR.Tag = New DefinitonTag With {.From = PCR.Tag.From, .SourcePID = PCR.Tag.SourcePID}
            ' PmtTag.Clone is memberwise, so strings are shared, which is harmless because they
            ' are immutable.
            If Tag IsNot Nothing Then ret.Tag = Tag.Clone
            CloneDescriptors(Descriptors, ret.Descriptors)
            For Each p As ProgramDefinition In ProgramDefinitions
                ret.ProgramDefinitions.Add(p.Clone)
            Next
            Return ret
        End Function

        Friend Function GetSection() As Byte()
            Dim l As New List(Of Byte)
            ' A PCR PID of 0 is written as 0x1FFF; any other PID gets the reserved top bits, so
            ' PID 0x100 gives 0xE100.
            Section.AddU16(l, &HE000 Or If(PCR.PID = 0, &H1FFF, PCR.PID And &H1FFF))
            Section.AddLoop(l, Descriptors.GetBytes)
            For Each p As ProgramDefinition In ProgramDefinitions
                l.Add(p.StreamType)
                Section.AddU16(l, &HE000 Or (p.ElementaryPID And &H1FFF))
                Section.AddLoop(l, p.Descriptors.GetBytes)
            Next
            ' The program number is the table id extension of a PMT section.
            Return Section.Build(&H2, ProgramNumber, Version, l.ToArray)
        End Function

        Friend Shared Function Parse(ByVal pid As UInt16, ByVal sec As Byte()) As PMT
            ' The PID comes from the caller because the section itself doesn't carry it.
            Dim ret As New PMT With {.PID = pid, .ProgramNumber = Section.Extension(sec), .Version = CByte((sec(5) >> 1) And &H1F)}
            Dim b As Byte() = Section.Body(sec)
            Dim pcr As UInt16 = CUShort(Section.U16(b, 0) And &H1FFF)
            ' Maps 0x1FFF back to 0, matching GetSection, so after parsing, no PCR and a PCR on
            ' PID 0 look the same.
            ret.PCR.PID = If(pcr = &H1FFF, 0US, pcr)
            ' program_info_length is the low 12 bits; the stream loop starts right after the
            ' program descriptors, at index 10 when this length is 6.
            Dim len As Integer = Section.U16(b, 2) And &HFFF
            ret.Descriptors.AddRange(DescriptorCollection.Parse(b, 4, len, "PMT"))
            Dim i As Integer = 4 + len
            ' Continues while a full 5-byte stream header fits in the body; a shorter remainder is
            ' ignored.
            Do While i + 5 <= b.Length
                Dim p As New ProgramDefinition With {.StreamType = b(i), .ElementaryPID = CUShort(Section.U16(b, i + 1) And &H1FFF)}
                len = Section.U16(b, i + 3) And &HFFF
                p.Descriptors.AddRange(DescriptorCollection.Parse(b, i + 5, len, "PMT"))
                ret.ProgramDefinitions.Add(p)
                ' Skips the header and the ES_info loop, so a stream at index 10 with
                ' ES_info_length 3 puts the next one at 18.
                i += 5 + len
            Loop
            Return ret
        End Function
    End Class
#End Region

#Region "CAT"
    ''' <summary>Conditional access table (table_id 0x01 on PID 0x0001).</summary>
    <Serializable()>
    Public Class CAT

        ''' <summary>An EMM stream: a CA descriptor in the CAT.</summary>
        <Serializable()>
        Public Class EMM
            Inherits ConditionalAccessDescriptor
            Public Property Rate As UInt32
            ''' <summary>
            ''' Unlike ECM, no tag object is created by default, so Tag is Nothing until it is set.
            ''' </summary>
            Public Property Tag As PMT.DefinitonTag
        End Class

        <Serializable()>
        Public Class EMMCollection
            Inherits List(Of EMM)
            Public Function GetBySystemId(ByVal caSystemId As UInt16) As EMM
                Return Find(Function(e) e.CASystemId = caSystemId)
            End Function
        End Class

        Public Property Version As Byte
        Public ReadOnly Property AccessTable As New EMMCollection
        ''' <summary>Name of the input the EMMs come from, when they all come from one.</summary>
        Public Property Tag As Object
        Public Property IsCompleted As Boolean

        Friend Function GetSection() As Byte()
            Dim l As New List(Of Byte)
            For Each e As EMM In AccessTable
                l.AddRange(e.GetBytes)
            Next
            ' The CAT uses 0xFFFF as extension; the body is the EMM descriptors back to back, so
            ' an empty table gives an empty body.
            Return Section.Build(&H1, &HFFFF, Version, l.ToArray)
        End Function

        Friend Sub Parse(ByVal sec As Byte())
            Version = CByte((sec(5) >> 1) And &H1F)
            Dim b As Byte() = Section.Body(sec)
            For Each d As Descriptor In DescriptorCollection.Parse(b, 0, b.Length, "CAT")
                ' Only descriptors parsed as EMM are kept and other CAT descriptors are dropped;
                ' they are appended to any EMMs already in the table.
                If TypeOf d Is EMM Then AccessTable.Add(CType(d, EMM))
            Next
            IsCompleted = True
        End Sub
    End Class
#End Region

End Namespace
