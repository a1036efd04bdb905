' Builds the PSI tables and the binary command buffers that a multiplexer board's output stream is
' configured with, and reads a few board-side values. SetPSIFromOutTables copies the identifiers
' and delivery parameters from the DVB or ATSC output-table panel into the output stream's tables
' and then refreshes the view. CreateTableOutStream packs that stream's packets into 256-byte
' slots, with a repetition value per packet and a CRC-32 trailer. Its address header and slot
' layout depend on the board type and on the manager version. RateMargin is loaded from and stored
' to the per-user registry by GetSettings and SaveSettings, and CalculateFreeRate reads it.
Imports System.Runtime.InteropServices
Imports System.Math
Imports Microsoft.Win32
Imports System.Globalization
Imports MyClasses.MyMath


Partial Public Class MuxPanel
    Inherits System.Windows.Forms.UserControl

#Region "Controls"

#End Region

#Region "Constants"

    ''' <summary>
    ''' These are written as the first four bytes of the table stream header. ADDRESS_NEW is used
    ''' only for a Mux2AsiVb board whose manager version is at least 1.26, and ADDRESS_OLD in every
    ''' other case.
    ''' </summary>
    Private Const ADDRESS_OLD As UInteger = &H82000000UI
    Private Const ADDRESS_NEW As UInteger = &H83000000UI

#End Region

#Region "Variables"

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Brings SW's PSI tables in line with the output-table panel, creating any missing PAT, NIT,
    ''' SDT, MGT or virtual channel table. For DVB it also rebuilds the NIT name descriptor and the
    ''' delivery system descriptor of the first NIT transport stream.
    ''' </summary>
    Private Sub SetPSIFromOutTables(ByVal SW As MyControls.StreamView.OutputStreamView)
        ' The branch is chosen by OutputSW's standard, while every change is made to the stream
        ' passed in as SW.
        Select Case OutputSW.Standard
            Case MyClasses.DTVStream.DTVStandard.DVB

                If SW.OutputStream.PAT Is Nothing Then
                    SW.OutputStream.PAT = New MyClasses.DTVStream.MPEGTables.PAT
                End If
                SW.OutputStream.PAT.TransportStreamId = pnlDvbOutTables.TransportStreamId

                If SW.OutputStream.NIT Is Nothing Then
                    SW.OutputStream.NIT = New MyClasses.DTVStream.DVBTables.NIT
                End If
                SW.OutputStream.NIT.NetworkId = pnlDvbOutTables.NetworkId
                ' The IDs are copied only into a transport stream that already exists; a transport
                ' stream created further down gets them when it is created.
                If SW.OutputStream.NIT.TransportStreams.Count > 0 Then
                    SW.OutputStream.NIT.TransportStreams(0).OriginalNetworkId = pnlDvbOutTables.OriginalNetworkId
                    SW.OutputStream.NIT.TransportStreams(0).TransportStreamId = pnlDvbOutTables.TransportStreamId
                End If

                If SW.OutputStream.SDT Is Nothing Then
                    SW.OutputStream.SDT = New MyClasses.DTVStream.DVBTables.SDT
                End If
                SW.OutputStream.SDT.OriginalNetworkId = pnlDvbOutTables.OriginalNetworkId
                SW.OutputStream.SDT.TransportStreamId = pnlDvbOutTables.TransportStreamId

                ' A name descriptor is added here when the list holds none. Otherwise the first
                ' existing name descriptor is removed and, if the name is not blank, re-added at
                ' the end of the list.
                If SW.OutputStream.NIT.NetworkDescriptors.Count = 0 AndAlso pnlDvbOutTables.NetworkName.Length > 0 Then
                    Dim nnDesc As New MyClasses.DTVStream.Descriptors.NetworkNameDescriptor(pnlDvbOutTables.NetworkName)
                    SW.OutputStream.NIT.NetworkDescriptors.Add(nnDesc)
                Else
                    ' Only the first name descriptor is replaced. Exit For leaves the loop right
                    ' after Remove, so the enumeration never continues over the changed list.
                    Dim nnFound As Boolean = False
                    For Each Desc As MyClasses.DTVStream.Descriptors.Descriptor In SW.OutputStream.NIT.NetworkDescriptors
                        If TypeOf Desc Is MyClasses.DTVStream.Descriptors.NetworkNameDescriptor Then
                            nnFound = True
                            SW.OutputStream.NIT.NetworkDescriptors.Remove(Desc)
                            If pnlDvbOutTables.NetworkName.Length > 0 Then
                                Dim nnDesc As New MyClasses.DTVStream.Descriptors.NetworkNameDescriptor(pnlDvbOutTables.NetworkName)
                                SW.OutputStream.NIT.NetworkDescriptors.Add(nnDesc)
                            End If
                            Exit For
                        End If
                    Next Desc
                    If Not nnFound AndAlso pnlDvbOutTables.NetworkName.Length > 0 Then
                        Dim nnDesc As New MyClasses.DTVStream.Descriptors.NetworkNameDescriptor(pnlDvbOutTables.NetworkName)
                        SW.OutputStream.NIT.NetworkDescriptors.Add(nnDesc)
                    End If
                End If

                Dim TS As MyClasses.DTVStream.DVBTables.NIT.TransportStream
                ' Guarantees that the NIT holds at least one transport stream, so that
                ' TransportStreams(0) below always exists.
                If SW.OutputStream.NIT.TransportStreams.Count = 0 Then
                    TS = New MyClasses.DTVStream.DVBTables.NIT.TransportStream
                    TS.OriginalNetworkId = pnlDvbOutTables.OriginalNetworkId
                    TS.TransportStreamId = pnlDvbOutTables.TransportStreamId
                    SW.OutputStream.NIT.TransportStreams.Add(TS)
                End If
                TS = SW.OutputStream.NIT.TransportStreams(0)

' After each removal the scan restarts from the first descriptor, so the enumerator never advances
' over a modified list. The loop ends only when no terrestrial or satellite delivery descriptor is
' left.
REStartDeliverySystemDesc:
                For Each DelSysDesc As MyClasses.DTVStream.Descriptors.Descriptor In TS.Descriptors
                    If TypeOf DelSysDesc Is MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor Then
                        TS.Descriptors.Remove(DelSysDesc)
                        GoTo REStartDeliverySystemDesc
                    ElseIf TypeOf DelSysDesc Is MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor Then
                        TS.Descriptors.Remove(DelSysDesc)
                        GoTo REStartDeliverySystemDesc
                    End If
                Next DelSysDesc

                ' Any system type other than Terrestrial builds a satellite descriptor, so exactly
                ' one delivery descriptor is added each time.
                If pnlDvbOutTables.SystemType = DvbOutputTables.SystemTypes.Terrestrial Then
                    Dim TerDelSysDesc As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor
                    ' If reading TerFrequency throws, the frequency stays at the Decimal default
                    ' of 0 and the descriptor is still built.
                    Dim freq As Decimal = Nothing
                    Try
                        freq = pnlDvbOutTables.TerFrequency
                    Catch ex As Exception

                    End Try
                    Dim bw As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.BandWidthEnum = pnlDvbOutTables.TerBW
                    Dim priority As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.PriorityEnum = pnlDvbOutTables.TerPriority
                    Dim constel As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.ConstellationEnum = pnlDvbOutTables.TerConstellation
                    Dim hierarchyInfo As Byte = pnlDvbOutTables.TerHierarchyInfo
                    Dim fechp As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.CodeRate = pnlDvbOutTables.TerFecHp
                    ' If reading TerFecLp throws, the low-priority code rate falls back to the
                    ' enum's default value.
                    Dim feclp As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.CodeRate = Nothing
                    Try
                        feclp = pnlDvbOutTables.TerFecLp
                    Catch ex As Exception

                    End Try
                    Dim GI As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.GuardIntervalEnum = pnlDvbOutTables.TerGuardInterval
                    Dim tm As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.TransmissionModeEnum = pnlDvbOutTables.TerTxMode
                    TerDelSysDesc = New MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor(freq, bw, priority, True, True, constel, hierarchyInfo, fechp, feclp, GI, tm, pnlDvbOutTables.TerOtherFrequency)
                    TS.Descriptors.Add(TerDelSysDesc)
                Else
                    Dim SatDelSysDesc As MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor
                    ' If reading SatRollOff throws, a roll-off byte of 0 is passed.
                    Dim SatRollOff As Byte = 0
                    Try
                        SatRollOff = pnlDvbOutTables.SatRollOff
                    Catch ex As Exception

                    End Try
                    SatDelSysDesc = New MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor(pnlDvbOutTables.SatFrequency, pnlDvbOutTables.SatOrbitalPosition, pnlDvbOutTables.SatWestEast, pnlDvbOutTables.SatPolarization, SatRollOff, pnlDvbOutTables.SatModulationSystem, pnlDvbOutTables.SatModulation, pnlDvbOutTables.SatSymbolRate, pnlDvbOutTables.SatFEC)
                    TS.Descriptors.Add(SatDelSysDesc)
                End If
            Case MyClasses.DTVStream.DTVStandard.ATSC
                ' Unlike the DVB branch, this branch does not create a PAT.
                SW.OutputStream.PAT.TransportStreamId = pnlAtscOutTables.TransportStreamId
                If SW.OutputStream.MGT Is Nothing Then SW.OutputStream.MGT = New MyClasses.DTVStream.ATSCTables.MGT
                If pnlAtscOutTables.SystemType = AtscOutputTables.SystemTypes.Terrestrial Then
                    If SW.OutputStream.TVCT Is Nothing Then SW.OutputStream.TVCT = New MyClasses.DTVStream.ATSCTables.TVCT
                    ' Converted channels are appended to the channels the TVCT already holds. Each
                    ' descriptor's Clone result is added, and the CVCT is then dropped, so only
                    ' one kind of virtual channel table remains.
                    If SW.OutputStream.CVCT IsNot Nothing Then
                        'Convert CVCT => TVCT.
                        For Each Ch As MyClasses.DTVStream.ATSCTables.CVCT.CVCTChannel In SW.OutputStream.CVCT.Channels
                            Dim col As New MyClasses.DTVStream.ATSCTables.TVCT.TVCTChannel
                            With col
                                .ShortName = Ch.ShortName
                                .MajorChannelNumber = Ch.MajorChannelNumber
                                .MinorChannelNumber = Ch.MinorChannelNumber
                                .ModulationMode = Ch.ModulationMode
                                .CarrierFrequency = Ch.CarrierFrequency
                                .ChannelTSID = pnlAtscOutTables.TransportStreamId
                                .ProgramNumber = Ch.ProgramNumber
                                .ETMLocation = Ch.ETMLocation
                                .AccessControlled = Ch.AccessControlled
                                .Hidden = Ch.Hidden
                                .HideGuide = Ch.HideGuide
                                .ServiceType = Ch.ServiceType
                                .SourceId = Ch.SourceId
                                For Each desc As MyClasses.DTVStream.Descriptors.Descriptor In Ch.Descriptors
                                    .Descriptors.Add(desc.Clone)
                                Next desc
                            End With
                            SW.OutputStream.TVCT.Channels.Add(col)
                        Next Ch
                        SW.OutputStream.CVCT = Nothing
                    End If
                    ' In terrestrial mode the MGT entry with table type 2 is removed, if present.
                    ' The cable branch mirrors this with table type 0.
                    If SW.OutputStream.MGT.MGTTables.GetByTableType(2) IsNot Nothing Then SW.OutputStream.MGT.MGTTables.Remove(SW.OutputStream.MGT.MGTTables.GetByTableType(2))
                    SW.OutputStream.TVCT.TransportStreamId = pnlAtscOutTables.TransportStreamId
                    ' This also covers channels that were already in the TVCT before the
                    ' conversion, so every channel ends up carrying the panel's transport stream
                    ' ID.
                    For Each ch As MyClasses.DTVStream.ATSCTables.TVCT.TVCTChannel In SW.OutputStream.TVCT.Channels
                        ch.ChannelTSID = pnlAtscOutTables.TransportStreamId
                    Next
                ElseIf pnlAtscOutTables.SystemType = AtscOutputTables.SystemTypes.Cable Then
                    If SW.OutputStream.CVCT Is Nothing Then SW.OutputStream.CVCT = New MyClasses.DTVStream.ATSCTables.CVCT
                    If SW.OutputStream.TVCT IsNot Nothing Then
                        'Convert TVCT => CVCT.
                        For Each Ch As MyClasses.DTVStream.ATSCTables.TVCT.TVCTChannel In SW.OutputStream.TVCT.Channels
                            Dim col As New MyClasses.DTVStream.ATSCTables.CVCT.CVCTChannel
                            With col
                                .ShortName = Ch.ShortName
                                .MajorChannelNumber = Ch.MajorChannelNumber
                                .MinorChannelNumber = Ch.MinorChannelNumber
                                .ModulationMode = Ch.ModulationMode
                                .CarrierFrequency = Ch.CarrierFrequency
                                .ChannelTSID = pnlAtscOutTables.TransportStreamId
                                .ProgramNumber = Ch.ProgramNumber
                                .ETMLocation = Ch.ETMLocation
                                .AccessControlled = Ch.AccessControlled
                                .Hidden = Ch.Hidden
                                .HideGuide = Ch.HideGuide
                                .ServiceType = Ch.ServiceType
                                .SourceId = Ch.SourceId
                                For Each desc As MyClasses.DTVStream.Descriptors.Descriptor In Ch.Descriptors
                                    .Descriptors.Add(desc.Clone)
                                Next desc
                            End With
                            SW.OutputStream.CVCT.Channels.Add(col)
                        Next Ch
                        SW.OutputStream.TVCT = Nothing
                    End If
                    ' This mirrors the terrestrial branch, with the TVCT and CVCT roles swapped.
                    If SW.OutputStream.MGT.MGTTables.GetByTableType(0) IsNot Nothing Then SW.OutputStream.MGT.MGTTables.Remove(SW.OutputStream.MGT.MGTTables.GetByTableType(0))
                    SW.OutputStream.CVCT.TransportStreamId = pnlAtscOutTables.TransportStreamId
                    For Each ch As MyClasses.DTVStream.ATSCTables.CVCT.CVCTChannel In SW.OutputStream.CVCT.Channels
                        ch.ChannelTSID = pnlAtscOutTables.TransportStreamId
                    Next
                End If
        End Select
        ' The refresh runs once after either standard's updates, and also when the standard
        ' matches neither case.
        SW.Refresh(Nothing)
    End Sub

    ''' <summary>
    ''' Takes the used rate inflated by RateMargin away from the output rate, scales the rest back
    ''' down by the margin, subtracts a fixed 0.016544 and rounds to three decimals. Example:
    ''' OutRate 38, used 20, margin 0.03 gives (38 - 20.6) / 1.03 = 16.8932, minus 0.016544, which
    ''' rounds to 16.877.
    ''' </summary>
    Private Function CalculateFreeRate(ByVal OutRate As Decimal) As Decimal
        Dim UsedRate As Decimal = OutRatesCtrl1.TotRateItem.Rate
        Return Decimal.Round(CDec((OutRate - UsedRate * (1 + RateMargin)) / (1 + RateMargin) - 0.016544), 3)
    End Function

    ''' <summary>
    ''' The button is disabled on any PID, program number, source ID or LCN collision, or when any
    ''' PMT has no program definitions. Otherwise it is enabled, which includes the case where there
    ''' are no PMTs at all.
    ''' </summary>
    Private Sub VerifyApplyButton()
        If OutputSW.PidCollision OrElse OutputSW.ProgramNumberCollision OrElse OutputSW.SourceIdCollision OrElse OutputSW.LcnCollision Then
            btnApply.Enabled = False
            Exit Sub
        End If
        For Each pmt As MyClasses.DTVStream.MPEGTables.PMT In OutputSW.OutputStream.PMTs
            If pmt.ProgramDefinitions.Count = 0 Then
                btnApply.Enabled = False
                Exit Sub
            End If
        Next pmt
        btnApply.Enabled = True
    End Sub

    ''' <summary>
    ''' The buffer holds an 8-byte header (address, then length), followed by one 256-byte slot per
    ''' packet. Each slot has the 188 packet bytes at offset 0, a 2-byte repetition value at 188,
    ''' TOT offsets at 192-195 for a TOT packet, and 0xFF elsewhere. A 4-byte CRC-32 is appended at
    ''' the end.
    ''' </summary>
    Private Function CreateTableOutStream() As Byte()
        Dim InStream As MyClasses.DTVStream.Collections.PacketCollection = OutputSW.OutputStream.Packets

        Dim UseNewAddressing As Boolean = _ParentBoardType = BoardType.Mux2AsiVb AndAlso MuxManagerVersion.IsGreaterOrEqualsTo("1.26")

        ' The first packet is dropped when it starts a TOT under the old addressing, or when it is
        ' the only packet in the stream.
        If (MyClasses.DTVStream.Packet.IsFirstPacketOfTOT(InStream(0)) AndAlso Not UseNewAddressing) Or InStream.Count = 1 Then InStream.RemoveAt(0) 'The stream command does not support TOTs.
        Dim DataTableErr() As Byte = CType(Array.CreateInstance(GetType(Byte), 0), Byte())

        ' An empty stream gets 0x8008 bytes, which is 128 slots after the header. Otherwise the
        ' size is count * 256 + 8; for example, 3 packets give 776 bytes.
        If InStream.Count = 0 Then
            Array.Resize(DataTableErr, &H8008)
        Else
            Array.Resize(DataTableErr, InStream.Count * &H100 + 8)
        End If
        ' The new addressing adds one extra 256-byte slot ahead of the packets. With 3 packets the
        ' buffer grows to 1032 bytes.
        If _ParentBoardType = BoardType.Mux2AsiVb AndAlso MuxManagerVersion.IsGreaterOrEqualsTo("1.26") Then
            Array.Resize(DataTableErr, DataTableErr.Length + &H100)
            DataTableErr(0) = MyClasses.MyMath.GetBytesFromUInt32(ADDRESS_NEW, 0)
            DataTableErr(1) = MyClasses.MyMath.GetBytesFromUInt32(ADDRESS_NEW, 1)
            DataTableErr(2) = MyClasses.MyMath.GetBytesFromUInt32(ADDRESS_NEW, 2)
            DataTableErr(3) = MyClasses.MyMath.GetBytesFromUInt32(ADDRESS_NEW, 3)
        Else
            DataTableErr(0) = MyClasses.MyMath.GetBytesFromUInt32(ADDRESS_OLD, 0)
            DataTableErr(1) = MyClasses.MyMath.GetBytesFromUInt32(ADDRESS_OLD, 1)
            DataTableErr(2) = MyClasses.MyMath.GetBytesFromUInt32(ADDRESS_OLD, 2)
            DataTableErr(3) = MyClasses.MyMath.GetBytesFromUInt32(ADDRESS_OLD, 3)
        End If

        ' The length field counts everything after the 8-byte header and excludes the CRC appended
        ' later. For 1032 bytes it holds 1024.
        DataTableErr(4) = MyClasses.MyMath.GetBytesFromUInt32(CUInt(DataTableErr.Length - 8), 0)
        DataTableErr(5) = MyClasses.MyMath.GetBytesFromUInt32(CUInt(DataTableErr.Length - 8), 1)
        DataTableErr(6) = MyClasses.MyMath.GetBytesFromUInt32(CUInt(DataTableErr.Length - 8), 2)
        DataTableErr(7) = MyClasses.MyMath.GetBytesFromUInt32(CUInt(DataTableErr.Length - 8), 3)

        ' Pre-filling with 0xFF leaves every byte that is not written below at 0xFF, including the
        ' unused tail of each slot.
        For i As Integer = 8 To DataTableErr.Length - 1
            DataTableErr(i) = &HFF
        Next i

        ' With no packets, each slot starts with the 4-byte header 47 1F FF, 10, which is an
        ' MPEG-TS null packet (PID 0x1FFF).
        If InStream.Count = 0 Then
            For i As Integer = 8 To DataTableErr.Length - 1 Step &H100
                DataTableErr(i) = &H47
                DataTableErr(i + 1) = &H1F
                DataTableErr(i + 2) = &HFF
                DataTableErr(i + 3) = &H10
            Next
        Else

            'Add error correction of the spec EN 300 472 V1.3.1
            Dim ErrCorr_us As Single = 0.05

            'Shift errors position in order to have errors compatible to spec. (Restamp throws errors at the end of every packet.)
            Dim i32 As UInteger
            ' The spare first slot gets no packet, only the 2-byte value at 196, which is that
            ' slot's offset 188. For 20 this gives (20 - 0.05) * 27e6 / 32768 = 16438.3, so 16438
            ' is stored. The packets then start at 264.
            If _ParentBoardType = BoardType.Mux2AsiVb AndAlso MuxManagerVersion.IsGreaterOrEqualsTo("1.26") Then
                'New addressing
                Array.Copy(BitConverter.GetBytes(CUShort((20.0! - ErrCorr_us) * 27 * 1000000.0 / 32768)), 0, DataTableErr, 196, 2)

                i32 = 256 + 8
            Else
                i32 = 8
            End If
            ' Err_us is not reset for each packet, so a packet that matches none of the table
            ' tests reuses the value of the previous matching packet.
            Dim Err_us As Single
            For Each pkt As MyClasses.DTVStream.Packet In InStream
                ' Only the 188 packet bytes (0xBC) are copied, so the rest of the 256-byte slot
                ' stays free for the per-packet fields.
                Array.Copy(pkt.GetBytes(), 0, DataTableErr, i32, &HBC)
                If MyClasses.DTVStream.Packet.IsFirstPacketOfPAT(pkt) Then
                    Err_us = RepetitionRates.PAT
                ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfPMT(pkt) Then
                    Err_us = RepetitionRates.PMT
                ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfCAT(pkt) Then
                    Err_us = RepetitionRates.CAT
                ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfNITActual(pkt) Then
                    Err_us = RepetitionRates.NIT
                ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfSDTActual(pkt) Then
                    Err_us = RepetitionRates.SDT
                ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfEITActualPF(pkt) Then
                    Err_us = RepetitionRates.EIT_PF
                ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfEITActualSchedule(pkt) Then
                    Err_us = RepetitionRates.EIT_SCHEDULE
                ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfTOT(pkt) Then
                    ' Absolute hour and minute values of the winter offset, then of the summer
                    ' offset, go to slot offsets 192-195. Each is stored as the first byte of a
                    ' 2-digit BCD conversion, so a -5:30 offset is written as 5 and 30.
                    Err_us = RepetitionRates.TOT
                    Dim HOffset As Integer = WinterOffset.Hours
                    Dim MOffset As Integer = WinterOffset.Minutes
                    If HOffset < 0 Then HOffset = -HOffset
                    If MOffset < 0 Then MOffset = -MOffset
                    DataTableErr(CInt(i32 + 192)) = MyClasses.MyMath.ToBCDbytes(HOffset, 2)(0)
                    DataTableErr(CInt(i32 + 193)) = MyClasses.MyMath.ToBCDbytes(MOffset, 2)(0)
                    HOffset = SummerOffset.Hours
                    MOffset = SummerOffset.Minutes
                    If HOffset < 0 Then HOffset = -HOffset
                    If MOffset < 0 Then MOffset = -MOffset
                    DataTableErr(CInt(i32 + 194)) = MyClasses.MyMath.ToBCDbytes(HOffset, 2)(0)
                    DataTableErr(CInt(i32 + 195)) = MyClasses.MyMath.ToBCDbytes(MOffset, 2)(0)
                ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfMGT(pkt) Then
                    Err_us = RepetitionRates.MGT
                ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfTVCT(pkt) Then
                    Err_us = RepetitionRates.VCT
                ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfCVCT(pkt) Then
                    Err_us = RepetitionRates.VCT
                End If
                ' The value is (Err_us - 0.05) * 27e6 / 32768, converted with CUShort and stored
                ' in BitConverter's machine byte order at slot offset 188.
                Array.Copy(BitConverter.GetBytes(CUShort((Err_us - ErrCorr_us) * 27 * 1000000.0 / 32768)), 0, DataTableErr, i32 + 188, 2)

                ' Slots are 0x100 bytes apart even though a packet takes only 0xBC, which keeps
                ' every slot field at a fixed offset.
                i32 += &H100
            Next pkt
        End If

        '-----Add CRC32 at the end of the stream-----
        'Creazione Array di 4 Byte da aggiungere al Table Stream per fare compilare il CRC-32 alla scheda.
        Dim Crc32ErrBytes As Byte() = MyClasses.DTVStream.Collections.PacketCollection.GetCRC32(DataTableErr)
        ' The CRC is computed over the whole buffer, header included, before its own 4 bytes are
        ' appended.
        Array.Resize(DataTableErr, DataTableErr.Length + 4)
        Array.Copy(Crc32ErrBytes, 0, DataTableErr, DataTableErr.Length - &H4, &H4)

        Return DataTableErr
    End Function

    ''' <summary>
    ''' Returns 5 bytes. Byte 0 is 1 for a terrestrial system type and is otherwise left at 0. The
    ''' original network ID goes in bytes 1-2 and the country code in bytes 3-4.
    ''' </summary>
    Private Function CreateDeliveryStream() As Byte()
        'RATE (1 dword):.
        'BYTES:.
        '  1: 0x02 DVB-C - 0x01 DVB-T - 0x00 DVB-S
        '  3-2: Original Network ID
        '  5-4: Country Code.
        Dim b(4) As Byte
        If pnlDvbOutTables.SystemType = DvbOutputTables.SystemTypes.Terrestrial Then b(0) = CByte(1)
        ' Each 16-bit value is split by GetBytesFromUInt16, called with True for the first byte
        ' and False for the second.
        b(1) = GetBytesFromUInt16(pnlDvbOutTables.OriginalNetworkId, True)
        b(2) = GetBytesFromUInt16(pnlDvbOutTables.OriginalNetworkId, False)
        b(3) = GetBytesFromUInt16(pnlDvbOutTables.CountryInfo.code, True)
        b(4) = GetBytesFromUInt16(pnlDvbOutTables.CountryInfo.code, False)
        Return b
    End Function

    ''' <summary>
    ''' Returns 16 bytes: fixed constants at 0-3 and 8-11, the transport stream ID at 4-5, and, for
    ''' DVB only, the original network ID at 12-13. The remaining bytes are zero.
    ''' </summary>
    Private Function CreateTSGenericInfoInStream() As Byte()
        'RATE (2 dword):
        'BYTES:.
        '  3-0: Base address PID values
        '  7-4: Transport Stream ID 
        ' 11-8: Original Network ID
        '15-12: Last Transport Stream.
        Dim b(15) As Byte
        ' Both constants are laid out by BitConverter in machine byte order.
        Array.Copy(BitConverter.GetBytes(&H82005A5D), b, 4)
        Array.Copy(BitConverter.GetBytes(&H82005A5E), 0, b, 8, 4)
        Select Case OutputSW.Standard
            Case MyClasses.DTVStream.DTVStandard.DVB
                ' Only the first two bytes from BitConverter are kept, and bytes 6-7 are forced to
                ' zero.
                Dim a As Byte() = BitConverter.GetBytes(pnlDvbOutTables.TransportStreamId)
                b(4) = a(0)
                b(5) = a(1)
                b(6) = 0
                b(7) = 0
                Dim c As Byte() = BitConverter.GetBytes(pnlDvbOutTables.OriginalNetworkId)
                b(12) = c(0)
                b(13) = c(1)
                b(14) = 0
                b(15) = 0
            ' ATSC sets only the transport stream ID, so bytes 12-15 stay zero.
            Case MyClasses.DTVStream.DTVStandard.ATSC
                Dim a As Byte() = BitConverter.GetBytes(pnlAtscOutTables.TransportStreamId)
                b(4) = a(0)
                b(5) = a(1)
                b(6) = 0
                b(7) = 0
        End Select
        Return b
    End Function

    ''' <summary>
    ''' Maps indexes 0-3 to the four ASI input views and 4-5 to the two internal ones. Any other
    ''' index returns Nothing.
    ''' </summary>
    Private Function GetInputSW(ByVal InputIndex As Integer) As MyControls.StreamView.InputStreamView
        Dim ReturnValue As MyControls.StreamView.InputStreamView = Nothing
        Select Case InputIndex
            Case 0
                ReturnValue = ASI1InputSW
            Case 1
                ReturnValue = ASI2InputSW
            Case 2
                ReturnValue = ASI3InputSW
            Case 3
                ReturnValue = ASI4InputSW
            Case 4
                ReturnValue = Int1InputSW
            Case 5
                ReturnValue = Int2InputSW
        End Select
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Looks up the tab whose key is "tsb" plus the name with its spaces removed, so "ASI 1" maps
    ''' to "tsbASI1". IndexOfKey returns -1 when no tab has that key.
    ''' </summary>
    Private Function GetIndexOfInput(ByVal Name As String) As Integer
        Return TabStrip1.Items.IndexOfKey("tsb" & Name.Replace(" ", ""))
    End Function

    ''' <summary>
    ''' Nothing is loaded when the panel has no parent slot panel, and RateMargin then keeps its
    ''' current value.
    ''' </summary>
    Private Sub GetSettings()
        If _ParentSlotPanel IsNot Nothing Then
            Dim IpAddress As String = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.IpAddress
            Dim BoardName As String = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_ParentSlotPanel.BoardLocation).BoardName
            ' The key is per user and built from the frame IP, the slot number and the board name,
            ' so each board position keeps its own margin. "0.03" is returned when the value is
            ' missing, and Nothing when the key does not exist.
            Dim temp As String = CType(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\eNMS\" & IpAddress & "\Slot" & CStr(_ParentSlotPanel.BoardLocation) & "\" & BoardName, "Rate Margin", "0.03"), String)
            If temp IsNot Nothing Then
                ' Parsing with en-US matches SaveSettings, so the stored text always uses a dot as
                ' the decimal separator, whatever the user's locale.
                RateMargin = Decimal.Parse(temp, New CultureInfo("En-US"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes RateMargin under the same key that GetSettings reads, using the same en-US format, so
    ''' the value round-trips.
    ''' </summary>
    Private Sub SaveSettings()
        Dim IpAddress As String = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.IpAddress
        Dim BoardName As String = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_ParentSlotPanel.BoardLocation).BoardName
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\eNMS\" & IpAddress & "\Slot" & CStr(_ParentSlotPanel.BoardLocation) & "\" & BoardName, "Rate Margin", RateMargin.ToString(New CultureInfo("En-US")))
    End Sub

    ''' <summary>
    ''' Reads the frame's /proc/meminfo and returns the MemFree figure in the file's unit, kB. It
    ''' returns 0 if no MemFree line is found.
    ''' </summary>
    Private Function GetMemFree() As Integer
        Dim MemFree As Integer
        Dim MemInfo() As Byte = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.DownloadFile("/proc/meminfo") 'Readed as Byte

        'Casting Byte To String
        Dim MemInfoStr As String = ""
        ' Each byte becomes one character through Chr, so the text is rebuilt byte by byte before
        ' being split into lines on LF.
        For Each var As Byte In MemInfo
            MemInfoStr &= Chr(var)
        Next

        'Splitting File Lines
        Dim arrStr() As String = MemInfoStr.Split(ControlChars.Lf)

        'Read Free Memory Value
        For Each str As String In arrStr
            If str.StartsWith("MemFree:") Then
                ' Skips the 9 characters of "MemFree: ", then drops "kB" and trims. For example,
                ' "MemFree:     123456 kB" yields 123456.
                MemFree = CInt(str.Substring(9).Replace("kB", "").Trim)
                ' Only the first MemFree line is used.
                Exit For
            End If
        Next

        Return MemFree
    End Function

#End Region

End Class
