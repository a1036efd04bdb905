' Tests for building and reading MPEG-2 transport streams with DVB and ATSC tables. SampleStream
' builds an OutputStream holding a PAT, PMTs, a CAT, a NIT and an SDT. The tests turn it into
' 188-byte packets with BuildPacketsStream, feed the packets to a new OutputStream with
' FillFromPackets and compare the tables read back. Other tests cover the CRC check, BCD-coded
' satellite values, table version numbers, ATSC channel and MGT tables, section splitting, and an
' OutputStreamView on a shown form that takes a dropped program, a program number edit and a
' removal.
Imports System.Windows.Forms
Imports MyClasses.DTVStream
Imports MyClasses.DTVStream.Collections
Imports MyClasses.DTVStream.MPEGTables
Imports MyClasses.DTVStream.DVBTables
Imports MyClasses.DTVStream.Descriptors
Imports MyControls.StreamView
Imports MyControls.TreeListView

Public Class DTVStreamTests

    ''' <summary>A DVB stream with two services, one of them scrambled, and its SI tables.</summary>
    Private Shared Function SampleStream() As OutputStream
        Dim s As New OutputStream
        s.PAT.TransportStreamId = 7
        ' Marks the PAT as carrying the NIT entry; the read-back checks this through
        ' PAT.NitReference.
        s.PAT.AddNitReference()
        ' Program numbers 101 and 102 give PMT PIDs 901 and 902, video and PCR on pn*10 (1010,
        ' 1020) and audio on pn*10+1 (1011, 1021). Stream types &H2 and &H4 are MPEG-2 video and
        ' MPEG-2 audio.
        For Each pn As UInt16 In New UInt16() {101, 102}
            Dim p As New PMT With {.PID = CUShort(800 + pn), .ProgramNumber = pn}
            p.PCR.PID = CUShort(pn * 10)
            Dim v As New PMT.ProgramDefinition With {.StreamType = &H2, .ElementaryPID = CUShort(pn * 10)}
            Dim a As New PMT.ProgramDefinition With {.StreamType = &H4, .ElementaryPID = CUShort(pn * 10 + 1)}
            Dim lang As New ISO639LanguageDescriptor
            lang.Languages.Add(New ISO639LanguageDescriptor.Language("ita", 0))
            a.Descriptors.Add(lang)
            p.ProgramDefinitions.Add(v)
            p.ProgramDefinitions.Add(a)
            ' Only program 102 gets an ECM descriptor, CA system &H500 on PID 1500, so it reads
            ' back as scrambled and 101 does not. The CAT's EMM uses the same CA system.
            If pn = 102 Then p.Descriptors.Add(New PMT.ECM With {.CASystemId = &H500, .PID = 1500})
            s.PMTs.Add(p)
            ' The PAT maps each program number to its PMT PID.
            s.PAT.AssociationTable.Add(pn, p.PID)
            Dim sv As New SDT.ServiceDescriptionCls With {.ServiceId = pn}
            sv.Descriptors.Add(New ServiceDescriptor(1, "Provider", "Service " & pn))
            s.SDT.Services.Add(sv)
        Next
        s.CAT.AccessTable.Add(New CAT.EMM With {.CASystemId = &H500, .CA_PID = 1600})
        s.NIT.NetworkId = 12
        s.NIT.NetworkDescriptors.Add(New NetworkNameDescriptor("Net"))
        Dim ts As New NIT.TransportStream With {.TransportStreamId = 7, .OriginalNetworkId = 318}
        ' 498.5 in the constructor reads back as CenterFrequency 498500000, so the argument is in
        ' MHz and the property is in Hz.
        ts.Descriptors.Add(New TerrestrialDeliverySystemDescriptor(498.5D, 0, 1, True, True, 2, 0, 2, 0, 3, 1, 0))
        Dim lcn As New LogicalChannelDescriptor
        ' Service 101 gets logical channel 5; service 102 has no LCN entry.
        lcn.Services.Add(New LogicalChannelDescriptor.Service(101, 1, 5))
        ts.Descriptors.Add(lcn)
        s.NIT.TransportStreams.Add(ts)
        s.SDT.TransportStreamId = 7
        s.SDT.OriginalNetworkId = 318
        Return s
    End Function

    <Fact>
    Public Sub StreamWrittenToPacketsReadsBackTheSame()
        Dim s As OutputStream = SampleStream()
        s.BuildPacketsStream()
        ' Every packet must be 188 bytes long and start with the sync byte &H47, and the NIT is
        ' expected on PID &H10.
        Assert.True(s.Packets.TrueForAll(Function(p) p.GetBytes.Length = 188 AndAlso p.Byte(0) = &H47))
        Assert.True(Packet.IsFirstPacketOfPAT(s.Packets(0)))
        Assert.True(Packet.IsFirstPacketOfNITActual(s.Packets.Find(Function(p) p.PID = &H10)))

        Dim back As New OutputStream
        ' The tables as a board file holds them, each one twice.
        Dim raw As New PacketCollection
        For Each p As Packet In s.Packets.Concat(s.Packets)
            raw.Add(New Packet(p.GetBytes))
        Next
        back.FillFromPackets(raw)

        Assert.True(back.PAT.IsCompleted)
        Assert.True(back.PAT.NitReference)
        Assert.Equal(7, CInt(back.PAT.TransportStreamId))
        ' PAT entries read as program:PMT PID, for example 101 at 800 + 101 = 901.
        Assert.Equal({"101:901", "102:902"}, back.PAT.AssociationTable.Select(Function(a) a.ProgramNumber & ":" & a.PID).ToArray)
        Dim p2 As PMT = back.PMTs.GetByProgramN(102)(0)
        Assert.Equal(902, CInt(p2.PID))
        Assert.Equal(1020, CInt(p2.PCR.PID))
        Assert.Equal({1020, 1021}, p2.ProgramDefinitions.Select(Function(d) CInt(d.ElementaryPID)).ToArray)
        Assert.Equal("ita", New String(CType(p2.ProgramDefinitions(1).Descriptors(0), ISO639LanguageDescriptor).Languages(0).ISO639LanguageCode))
        Assert.True(p2.ContainsCrypted)
        Assert.Equal(1500, CInt(back.GetAllECMs.GetBySystemId(&H500).PID))
        ' The ECM found through GetAllECMs keeps a link to the very PMT object it came from.
        Assert.Same(p2, back.GetAllECMs.GetBySystemId(&H500).ParentPMT)
        Assert.Equal(1600, CInt(back.CAT.AccessTable.GetBySystemId(&H500).CA_PID))
        Assert.False(back.PMTs.GetByProgramN(101)(0).ContainsCrypted)

        Assert.Equal(12, CInt(back.NIT.NetworkId))
        Assert.Equal("Net", CType(back.NIT.NetworkDescriptors(0), NetworkNameDescriptor).NetworkName)
        Dim td As TerrestrialDeliverySystemDescriptor = back.NIT.TransportStreams(0).Descriptors.OfType(Of TerrestrialDeliverySystemDescriptor).Single
        Assert.Equal(498500000D, td.CenterFrequency)
        Assert.Equal(TerrestrialDeliverySystemDescriptor.ConstellationEnum.QAM64, td.Constellation)
        Assert.Equal(TerrestrialDeliverySystemDescriptor.GuardIntervalEnum.GI1_4, td.GuardInterval)
        Assert.Equal(5, CInt(back.NIT.TransportStreams(0).Descriptors.OfType(Of LogicalChannelDescriptor).Single.Services(0).LogicalChannelNumber))
        Assert.Equal(318, CInt(back.SDT.OriginalNetworkId))
        Assert.Equal({"Service 101", "Service 102"}, back.SDT.Services.Select(Function(x) CType(x.Descriptors(0), ServiceDescriptor).ServiceName).ToArray)
    End Sub

    <Fact>
    Public Sub Crc32IsTheMpeg2OneAndAChangedByteFailsIt()
        ' CRC-32/MPEG-2 check value of "123456789".
        Assert.Equal(New Byte() {&H3, &H76, &HE6, &HE7}, PacketCollection.GetCRC32(Text.Encoding.ASCII.GetBytes("123456789")))

        Dim s As OutputStream = SampleStream()
        s.BuildPacketsStream()
        Dim bytes As Byte() = s.Packets(0).GetBytes
        ' Flipping one bit inside the PAT section makes its CRC fail, so the table must stay
        ' incomplete.
        bytes(12) = bytes(12) Xor CByte(&H1)                                 ' a PAT entry byte
        Dim back As New OutputStream
        back.FillFromPackets(New PacketCollection From {New Packet(bytes)})
        Assert.False(back.PAT.IsCompleted)
    End Sub

    <Fact>
    Public Sub SatelliteDeliveryValuesSurviveTheirBcdCoding()
        Dim nit As New NIT With {.NetworkId = 1}
        Dim ts As New NIT.TransportStream
        ' These descriptor values are carried as BCD digits, so the test checks that the decimals
        ' 11.75725, 13 and 27.5 read back exactly.
        ts.Descriptors.Add(New SatelliteDeliverySystemDescriptor(11.75725D, 13D, 1, SatelliteDeliverySystemDescriptor.Polarizations.LinearVertical, 1, SatelliteDeliverySystemDescriptor.ModulationSystems.DVB_S2, SatelliteDeliverySystemDescriptor.ModulationTypes.PSK8, 27.5D, 3))
        nit.TransportStreams.Add(ts)
        Dim s As New OutputStream With {.NIT = nit}
        s.BuildPacketsStream()
        Dim back As New OutputStream
        back.FillFromPackets(s.Packets)
        Dim sd As SatelliteDeliverySystemDescriptor = CType(back.NIT.TransportStreams(0).Descriptors(0), SatelliteDeliverySystemDescriptor)
        Assert.Equal(11.75725D, sd.Frequency)
        Assert.Equal(13D, sd.OrbitalPosition)
        Assert.Equal(27.5D, sd.SymbolRate)
        Assert.Equal(3, CInt(sd.FEC))
        Assert.Equal(1, CInt(sd.RollOff))
        Assert.Equal(SatelliteDeliverySystemDescriptor.ModulationTypes.PSK8, sd.ModulationType)
    End Sub

    <Fact>
    Public Sub ServiceDroppedAndEditedInOutputViewAsTheMuxPanelDoes()
        ' An input with the sample's tables and a measured rate per PID.
        Dim src As OutputStream = SampleStream()
        src.BuildPacketsStream()
        ' One rate per PID, indexed 0..8191 to cover the 13-bit PID range. Only the PMT, video and
        ' audio of program 101 get a rate.
        Dim rates(8191) As UInt32
        rates(901) = 15000 : rates(1010) = 4000000 : rates(1011) = 192000
        Dim inView As New InputStreamView
        inView.InputStream.Tag = "ASI 1"
        inView.InputStream.Set(src.Packets, True, rates)

        ' The view is shown on a form so it runs as it does on screen, and DoEvents below lets the
        ' messages queued by the drop run before the checks.
        Using f As New Form With {.Width = 700, .Height = 400}
            Dim outView As New OutputStreamView With {.Dock = DockStyle.Fill}
            f.Controls.Add(outView)
            f.Show()
            Dim added As New List(Of UInt16)
            Dim edits As New List(Of String)
            ' PMTAdding receives the PMT being added, and this handler changes it by moving the
            ' audio PID from 1011 to 2011.
            AddHandler outView.PMTAdding, Sub(from As String, pmt As PMT, emms As CAT.EMMCollection, ByRef cancel As Boolean)
                                              ' The mux panel renumbers a PID that is already output.
                                              pmt.ProgramDefinitions(1).ElementaryPID = 2011
                                          End Sub
            ' PMTAdded reports the program's PIDs. The test expects the input's 901, 1010 and 1011
            ' there, while the rebuilt PMT below carries 2011.
            AddHandler outView.PMTAdded, Sub(pmt As PMT, pids As List(Of UInt16)) added.AddRange(pids)
            AddHandler outView.AfterEdit, Sub(item As Object, t As OutputStreamView.EditedItemType, old As UInt16) edits.Add(t.ToString & ":" & old)

            Dim program As PMT = inView.InputStream.PMTs.GetByProgramN(101)(0)
            outView.DoDrop(New StreamView.DragData(program, inView.InputStream))
            Application.DoEvents()

            Dim outPmt As PMT = outView.OutputStream.PMTs.Single
            Assert.Equal("ASI 1", outPmt.Tag.From)
            Assert.Equal("Service 101", outPmt.Tag.ServiceName)
            Assert.Equal(5, CInt(outPmt.Tag.LCN))
            Assert.Equal({901, 1010, 1011}, added.Select(Function(x) CInt(x)).OrderBy(Function(x) x).ToArray)
            ' The payload is the sum of the program's PID rates: 15000 + 4000000 + 192000 =
            ' 4207000, which the test expects as 4.207, the sum divided by 1,000,000.
            Assert.Equal(4.207D, outView.GetProgramPayLoad(101, 901, "ASI 1"))
            Assert.NotNull(outView.Nodes("PAT"))

            ' Program number edit, typed into the cell editor.
            Dim node As TreeListNode = outView.Nodes("PAT").Nodes(0)
            outView.BeginEditProgramNumber(node)
            outView.Controls.OfType(Of TextBox).Single.Text = "201"
            outView.EditedObject.EndEdit(True)
            ' AfterEdit reports the kind of edit and the old number, 101.
            Assert.Equal({"ServiceProgramNumber:101"}, edits.ToArray)
            Assert.False(outView.ProgramNumberCollision)

            outView.BuildPackets(True)
            Dim back As New OutputStream
            back.FillFromPackets(outView.OutputStream.Packets)
            ' The new number 201 reaches the PAT, the SDT service id and the LCN entry, which
            ' keeps channel 5. The PMT PID 901 stays unchanged.
            Assert.Equal("201:901", back.PAT.AssociationTable.Select(Function(a) a.ProgramNumber & ":" & a.PID).Single)
            Assert.Equal({1010, 2011}, back.PMTs.Single.ProgramDefinitions.Select(Function(d) CInt(d.ElementaryPID)).ToArray)
            Assert.Equal(201, CInt(back.SDT.Services.Single.ServiceId))
            Dim lcn = back.NIT.TransportStreams(0).Descriptors.OfType(Of LogicalChannelDescriptor).Single.Services.Single
            Assert.Equal("201:5", lcn.ServiceId & ":" & lcn.LogicalChannelNumber)

            ' Removing the program also removes its PAT entry, its SDT service and the view's
            ' nodes.
            outView.RemovePMT(outPmt)
            Assert.Empty(outView.OutputStream.PAT.AssociationTable)
            Assert.Empty(outView.OutputStream.SDT.Services)
            Assert.Equal(0, outView.Nodes.Count)
        End Using
    End Sub

    <Fact>
    Public Sub TableVersionMovesOnlyWhenItsContentChanges()
        Dim s As OutputStream = SampleStream()
        s.BuildPacketsStream()
        ' version_number is the 5 bits above the current_next bit in byte 10 of a table's first
        ' packet, hence the shift right by 1 and the mask &H1F.
        Dim version = Function(pid As Integer) (s.Packets.Find(Function(p) p.PID = pid).Byte(10) >> 1) And &H1F
        ' PID &H11 carries the SDT and PID 0 the PAT. A rebuild with no change keeps version 0,
        ' and renaming a service moves only the SDT to 1.
        Assert.Equal(0, version(&H11))
        s.BuildPacketsStream()
        Assert.Equal(0, version(&H11))
        CType(s.SDT.Services(0).Descriptors(0), ServiceDescriptor).ServiceName = "Renamed"
        s.BuildPacketsStream()
        Assert.Equal(1, version(&H11))
        Assert.Equal(0, version(0))

        ' The stream read back and rebuilt keeps the version; a change moves it on from there.
        Dim back As New OutputStream
        ' The second stream reads version 1 from the packets and still holds 1 after Clear and a
        ' second read, so the next change moves it to 2.
        back.FillFromPackets(s.Packets)
        back.Clear()
        back.FillFromPackets(s.Packets)
        CType(back.SDT.Services(1).Descriptors(0), ServiceDescriptor).ServiceName = "Again"
        back.BuildPacketsStream()
        Assert.Equal(2, (back.Packets.Find(Function(p) p.PID = &H11).Byte(10) >> 1) And &H1F)
    End Sub

    <Fact>
    Public Sub AtscChannelsReadBackWithTheirMgtEntry()
        Dim s As New OutputStream With {.Standard = DTVStandard.ATSC}
        s.PAT.TransportStreamId = 9
        s.PAT.AssociationTable.Add(3, 48)
        s.TVCT = New ATSCTables.TVCT With {.TransportStreamId = 9}
        s.TVCT.Channels.Add(New ATSCTables.TVCT.TVCTChannel With {.ShortName = "KABC", .MajorChannelNumber = 7, .MinorChannelNumber = 2, .ProgramNumber = 3, .SourceId = 77, .ServiceType = 2, .ModulationMode = 4, .ChannelTSID = 9})
        s.BuildPacketsStream()
        ' ATSC base tables, the MGT among them, go on PID &H1FFB.
        Assert.True(Packet.IsFirstPacketOfMGT(s.Packets.Find(Function(p) p.PID = &H1FFB)))

        Dim back As New OutputStream With {.Standard = DTVStandard.ATSC}
        back.FillFromPackets(s.Packets)
        Dim c As ATSCTables.TVCT.TVCTChannel = back.TVCT.Channels.Single
        Assert.Equal("KABC 7.2 p3 s77", c.ShortName & " " & c.MajorChannelNumber & "." & c.MinorChannelNumber & " p" & c.ProgramNumber & " s" & c.SourceId)
        ' Table type 0 is the MGT entry describing the terrestrial VCT.
        Dim entry = back.MGT.MGTTables.GetByTableType(0)
        Assert.Equal(&H1FFB, CInt(entry.TableTypePID))
        Dim vct As Byte() = s.Packets.Find(Function(p) Packet.IsFirstPacketOfTVCT(p)).GetBytes
        ' NumberBytes is the whole section: the 12-bit section_length, from the low nibble of byte
        ' 6 and all of byte 7, plus the 3 bytes up to and including the length field.
        Assert.Equal(CUInt(((vct(6) And &HF) << 8) + vct(7) + 3), entry.NumberBytes)
    End Sub

    <Fact>
    Public Sub ServiceListLongerThanOneSectionIsSplitAndReadBackWhole()
        Dim s As New OutputStream
        ' 40 services with long names do not fit in one SDT section, so BuildPacketsStream must
        ' split them.
        For i As Integer = 1 To 40
            Dim sv As New SDT.ServiceDescriptionCls With {.ServiceId = CUShort(i)}
            sv.Descriptors.Add(New ServiceDescriptor(1, "A provider name", "A service name number " & i))
            s.SDT.Services.Add(sv)
        Next
        s.BuildPacketsStream()
        Dim starts As List(Of Packet) = s.Packets.FindAll(Function(p) Packet.IsFirstPacketOfSDTActual(p))
        Assert.Equal(2, starts.Count)
        ' Bytes 11 and 12 are section_number and last_section_number, giving two sections, 0 of 1
        ' and 1 of 1.
        Assert.Equal({"0/1", "1/1"}, starts.Select(Function(p) p.Byte(11) & "/" & p.Byte(12)).ToArray)
        Dim back As New OutputStream
        back.FillFromPackets(s.Packets)
        ' The read-back joins both sections and keeps all 40 service ids in order.
        Assert.Equal(Enumerable.Range(1, 40).ToArray, back.SDT.Services.Select(Function(x) CInt(x.ServiceId)).ToArray)
    End Sub

End Class
