Imports MyClasses.DTVStream.Collections
Imports MyClasses.DTVStream.MPEGTables
Imports MyClasses.DTVStream.DVBTables
Imports MyClasses.DTVStream.ATSCTables

Namespace Global.MyClasses.DTVStream

    ''' <summary>The PSI/SI tables of a transport stream, and their decoding from packets.</summary>
    <Serializable()>
    Public MustInherit Class StreamTables
        Public Property Standard As DTVStandard = DTVStandard.DVB
        Public Property PAT As PAT
        Public Property PMTs As PMTCollection
        Public Property CAT As CAT
        Public Property NIT As NIT
        Public Property SDT As SDT
        Public Property TOT As TOT
        Public Property MGT As MGT
        Public Property TVCT As TVCT
        Public Property CVCT As CVCT
        Public Property Ghosts As New List(Of Ghost)
        Public Property Packets As New PacketCollection
        ''' <summary>The last section of each sub-table read or written, by table and id.</summary>
        <NonSerialized()> Friend LastSections As New Dictionary(Of String, Byte())

        Public Sub New()
            Clear()
        End Sub

        ''' <summary>Empties every table.</summary>
        Public Overridable Sub Clear()
            PAT = New PAT
            PMTs = New PMTCollection
            CAT = New CAT
            NIT = New NIT
            SDT = New SDT
            TOT = New TOT
            MGT = Nothing
            TVCT = Nothing
            CVCT = Nothing
            Ghosts.Clear()
            Packets = New PacketCollection
        End Sub

        ''' <summary>Every ECM of every program, program level and stream level.</summary>
        Public Function GetAllECMs() As PMT.ECMCollection
            Dim ret As New PMT.ECMCollection
            For Each p As PMT In PMTs
                ret.AddRange(p.ECMs)
                For Each d As PMT.ProgramDefinition In p.ProgramDefinitions
                    ret.AddRange(d.ECMs)
                Next
            Next
            Return ret
        End Function

        ''' <summary>True when a program, stream, PCR, ECM, EMM or ghost uses the PID.</summary>
        Public Function IsPIDPresent(ByVal pid As UInt16) As Boolean
            Return UsedPIDs.Contains(pid)
        End Function

        Friend Function UsedPIDs() As HashSet(Of UInt16)
            Dim h As New HashSet(Of UInt16)
            For Each p As PMT In PMTs
                h.Add(p.PID)
                If p.PCR.PID <> 0 Then h.Add(p.PCR.PID)
                For Each d As PMT.ProgramDefinition In p.ProgramDefinitions
                    h.Add(d.ElementaryPID)
                Next
            Next
            For Each e As PMT.ECM In GetAllECMs()
                h.Add(e.PID)
            Next
            If CAT IsNot Nothing Then
                For Each e As CAT.EMM In CAT.AccessTable
                    h.Add(e.CA_PID)
                Next
            End If
            For Each g As Ghost In Ghosts
                h.Add(g.PID)
            Next
            Return h
        End Function

        ''' <summary>Reads every table the packets carry.</summary>
        Protected Sub Decode(ByVal packets As PacketCollection)
            Clear()
            If LastSections Is Nothing Then LastSections = New Dictionary(Of String, Byte())
            Packets = packets
            Dim seen As New HashSet(Of String)
            For Each pid As UInt16 In packets.Select(Function(p) p.PID).Distinct.ToList
                For Each sec As Byte() In Section.Collect(packets, pid)
                    ' A section repeated in the packets is read once (table, PID, id, section number).
                    If sec.Length > 8 AndAlso Not seen.Add(sec(0) & ":" & pid & ":" & Section.Extension(sec) & ":" & sec(6)) Then Continue For
                    Try
                        DecodeSection(pid, sec)
                    Catch ex As Exception                                    ' a section too short for its table is skipped
                    End Try
                Next
            Next
        End Sub


        Private Sub DecodeSection(ByVal pid As UInt16, ByVal sec As Byte())
            If sec.Length > 8 AndAlso (sec(1) And &H80) <> 0 Then LastSections(sec(0) & ":" & pid & ":" & Section.Extension(sec) & ":" & sec(6)) = sec
            Select Case sec(0)
                Case &H0 : If pid = 0 Then PAT.Parse(sec)
                Case &H1 : If pid = 1 Then CAT.Parse(sec)
                Case &H2
                    Dim p As PMT = PMT.Parse(pid, sec)
                    If PMTs.Find(Function(x) x.PID = p.PID AndAlso x.ProgramNumber = p.ProgramNumber) Is Nothing Then PMTs.Add(p)
                Case &H40 : NIT.Parse(sec)
                Case &H42 : SDT.Parse(sec)
                Case &H73 : TOT.Parse(sec)
                Case &HC7
                    If MGT Is Nothing Then MGT = New MGT
                    MGT.Parse(sec)
                Case &HC8
                    If TVCT Is Nothing Then TVCT = New TVCT
                    TVCT.Parse(sec)
                Case &HC9
                    If CVCT Is Nothing Then CVCT = New CVCT
                    CVCT.Parse(sec)
            End Select
        End Sub
    End Class

    ''' <summary>A stream received on an input: its tables and the measured rate of every PID.</summary>
    Public Class InputStream
        Inherits StreamTables

        Private _Rates(8191) As UInt32

        ''' <summary>Name of the input (e.g. "ASI 1").</summary>
        Public Property Tag As Object

        ''' <summary>Rate of each PID 0..8191 in bit/s.</summary>
        Public ReadOnly Property Rates As UInt32()
            Get
                Return _Rates
            End Get
        End Property

        ''' <summary>Every ECM of the stream.</summary>
        Public ReadOnly Property ECMs As PMT.ECMCollection
            Get
                Return GetAllECMs()
            End Get
        End Property

        ''' <summary>
        ''' Loads the table packets; with decode False the tables are left empty. Rates, when given,
        ''' are applied to the programs, and every PID with a rate that no table names becomes a ghost.
        ''' </summary>
        Public Sub [Set](ByVal tablePackets As PacketCollection, ByVal decode As Boolean, Optional ByVal pidRates As UInt32() = Nothing)
            If decode Then
                Me.Decode(tablePackets)
            Else
                Clear()
                Packets = tablePackets
            End If
            If pidRates IsNot Nothing Then
                _Rates = New UInt32(8191) {}
                Array.Copy(pidRates, _Rates, Math.Min(8192, pidRates.Length))
            End If
            For Each p As PMT In PMTs
                p.Rate = _Rates(p.PID)
                p.PCR.Rate = If(p.ProgramDefinitions.GetByPID(p.PCR.PID) Is Nothing AndAlso p.PCR.PID <> 0, _Rates(p.PCR.PID), 0UI)
                For Each d As PMT.ProgramDefinition In p.ProgramDefinitions
                    d.Rate = _Rates(d.ElementaryPID)
                Next
            Next
            For Each e As PMT.ECM In GetAllECMs()
                e.Rate = _Rates(e.PID)
            Next
            For Each e As CAT.EMM In CAT.AccessTable
                e.Rate = _Rates(e.CA_PID)
            Next
            Dim used As HashSet(Of UInt16) = UsedPIDs()
            For pid As Integer = &H20 To &H1FFE
                If _Rates(pid) > 0 AndAlso Not used.Contains(CUShort(pid)) AndAlso (MGT Is Nothing OrElse pid <> &H1FFB) Then
                    Ghosts.Add(New Ghost(CUShort(pid), _Rates(pid)) With {.Tag = Tag})
                End If
            Next
        End Sub

        ''' <summary>An output stream that carries this input's tables.</summary>
        Public Function ExportTablesToOutputDVBStream() As OutputStream
            Dim ret As New OutputStream With {.Standard = Standard, .PAT = PAT, .PMTs = PMTs, .CAT = CAT, .NIT = NIT, .SDT = SDT, .TOT = TOT, .MGT = MGT, .TVCT = TVCT, .CVCT = CVCT}
            ret.Packets = Packets
            ret.LastSections = New Dictionary(Of String, Byte())(LastSections)
            Return ret
        End Function
    End Class

    ''' <summary>The stream the multiplexer sends: tables built here and written to packets.</summary>
    <Serializable()>
    Public Class OutputStream
        Inherits StreamTables

        ''' <summary>True when the board adds an EIT to the output.</summary>
        Public Property EITPresent As Boolean
        ''' <summary>Rate the EIT takes, bit/s.</summary>
        Public Property EITRate As UInt32

        Public Overrides Sub Clear()
            MyBase.Clear()
            EITPresent = False
            EITRate = 0
        End Sub

        ''' <summary>
        ''' Packets of a sub-table. Its version_number is that of the section last read or written
        ''' for it, plus one (modulo 32) when the content changed.
        ''' </summary>
        Private Function Versioned(ByVal pid As UInt16, ByVal build As Func(Of Byte()), ByVal setVersion As Action(Of Byte)) As List(Of Packet)
            Return Versioned(pid, Function() New List(Of Byte()) From {build()}, setVersion)
        End Function

        Private Function Versioned(ByVal pid As UInt16, ByVal build As Func(Of List(Of Byte())), ByVal setVersion As Action(Of Byte)) As List(Of Packet)
            If LastSections Is Nothing Then LastSections = New Dictionary(Of String, Byte())
            Dim secs As List(Of Byte()) = build()
            Dim key As String = secs(0)(0) & ":" & pid & ":" & Section.Extension(secs(0)) & ":"
            Dim old As Byte() = Nothing
            If LastSections.TryGetValue(key & "0", old) Then
                Dim same As Boolean = old(7) = secs.Count - 1
                For n As Integer = 0 To secs.Count - 1
                    Dim o As Byte() = Nothing
                    same = same AndAlso LastSections.TryGetValue(key & n, o) AndAlso o.Length = secs(n).Length
                    For i As Integer = 0 To secs(n).Length - 5
                        If Not same Then Exit For
                        same = i = 5 OrElse o(i) = secs(n)(i)
                    Next
                Next
                Dim v As Byte = CByte((old(5) >> 1) And &H1F)
                If Not same Then v = CByte((v + 1) Mod 32)
                If v <> ((secs(0)(5) >> 1) And &H1F) Then
                    setVersion(v)
                    secs = build()
                End If
            End If
            Dim ret As New List(Of Packet)
            For n As Integer = 0 To secs.Count - 1
                LastSections(key & n) = secs(n)
                ret.AddRange(Section.Packetize(pid, secs(n)))
            Next
            Return ret
        End Function

        ''' <summary>Replaces the tables with those the packets carry.</summary>
        Public Sub FillFromPackets(ByVal tablePackets As PacketCollection)
            Decode(tablePackets)
        End Sub

        ''' <summary>
        ''' Writes the tables to Packets: the TOT first (when it has a local time offset), then the
        ''' PAT, each PMT with its AIT packet, the CAT, and the NIT and SDT (DVB) or MGT and VCT (ATSC).
        ''' </summary>
        Public Sub BuildPacketsStream()
            Dim dvb As Boolean = Standard <> DTVStandard.ATSC
            Dim atsc As Boolean = Standard <> DTVStandard.DVB
            Dim p As New PacketCollection
            If dvb AndAlso TOT IsNot Nothing AndAlso TOT.LocalOffsetTimeDescriptor IsNot Nothing Then
                TOT.UTCTime = Date.UtcNow
                p.AddRange(Section.Packetize(&H14, TOT.GetSection))
            End If
            If PAT IsNot Nothing AndAlso (PAT.NitReference OrElse PAT.AssociationTable.Count > 0) Then p.AddRange(Versioned(0, AddressOf PAT.GetSections, Sub(v) PAT.Version = v))
            For Each pmt As PMT In PMTs
                p.AddRange(Versioned(pmt.PID, AddressOf pmt.GetSection, Sub(v) pmt.Version = v))
                If pmt.AITPacket IsNot Nothing Then p.Add(pmt.AITPacket)
            Next
            If CAT IsNot Nothing AndAlso CAT.AccessTable.Count > 0 Then p.AddRange(Versioned(1, AddressOf CAT.GetSection, Sub(v) CAT.Version = v))
            If dvb Then
                If NIT IsNot Nothing AndAlso Not NIT.IsEmpty Then p.AddRange(Versioned(&H10, AddressOf NIT.GetSections, Sub(v) NIT.Version = v))
                If SDT IsNot Nothing AndAlso SDT.Services.Count > 0 Then
                    For Each s As SDT.ServiceDescriptionCls In SDT.Services
                        s.EITPresentFollowingFlag = EITPresent
                    Next
                    p.AddRange(Versioned(&H11, AddressOf SDT.GetSections, Sub(v) SDT.Version = v))
                End If
            End If
            If atsc Then
                ' The VCT is written first so that its MGT entry carries its size and version.
                Dim vct As List(Of Packet) = Nothing, vctType As UInt16, vctVersion As Byte
                If TVCT IsNot Nothing Then
                    vct = Versioned(&H1FFB, AddressOf TVCT.GetSection, Sub(v) TVCT.Version = v) : vctType = 0 : vctVersion = TVCT.Version
                ElseIf CVCT IsNot Nothing Then
                    vct = Versioned(&H1FFB, AddressOf CVCT.GetSection, Sub(v) CVCT.Version = v) : vctType = 2 : vctVersion = CVCT.Version
                End If
                If vct IsNot Nothing Then
                    If MGT Is Nothing Then MGT = New MGT
                    Dim t As MGT.MGTTable = MGT.MGTTables.GetByTableType(vctType)
                    If t Is Nothing Then
                        t = New MGT.MGTTable With {.TableType = vctType, .TableTypePID = &H1FFB}
                        MGT.MGTTables.Add(t)
                    End If
                    Dim b As Byte() = vct(0).GetBytes
                    t.NumberBytes = CUInt(((b(6) And &HF) << 8) + b(7) + 3)
                    t.TableTypeVersionNumber = vctVersion
                End If
                If MGT IsNot Nothing Then p.AddRange(Versioned(&H1FFB, AddressOf MGT.GetSection, Sub(v) MGT.Version = v))
                If vct IsNot Nothing Then p.AddRange(vct)
            End If
            Packets = p
        End Sub
    End Class

End Namespace
