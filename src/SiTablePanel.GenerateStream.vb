' Builds the service information tables of a digital TV transport stream from the settings on this
' panel and its program tabs, then asks the class-level stream object to turn them into packets.
' GenerateStream fills the network-level NIT, PAT and SDT fields first, from either the
' terrestrial or the satellite controls as the radio button selects. It then walks every program
' tab except the last, creating or updating that program's PAT entry and PMT and appending its NIT
' service list and SDT entries. All tables live on the shared stream object: PAT entries are tied
' to tabs through their Tag, and PMTs through their program number. An AMX board also gets a local
' time offset, and its result is rejected when the packet count passes a fixed limit.
Imports MyClasses

Partial Public Class SiTablePanel
    Inherits System.Windows.Forms.UserControl

#Region "SI Generation routine"
    ''' <summary>
    ''' Returns False only for an AMX board whose packet count is over the limit, after showing a
    ''' message box; every other run returns True. The NIT, PAT and SDT check boxes decide which
    ''' tables this call fills.
    ''' </summary>
    Public Function GenerateStream() As Boolean
        ' Called before any table is filled, so whatever Clear resets starts out empty for this
        ' run.
        stream.Clear()
        If chkNIT.Checked Then
            ' Both NIT lists are emptied so that exactly one transport stream entry, at index 0,
            ' exists after this block; the per-tab NIT code below reads TransportStreams(0)
            ' directly.
            stream.NIT.NetworkDescriptors.Clear()
            stream.NIT.TransportStreams.Clear()
            Dim tsChn = New MyClasses.DTVStream.DVBTables.NIT.TransportStream
            ' The terrestrial and satellite branches read parallel sets of controls, with names
            ' ending in T or S; the main difference is the kind of delivery system descriptor.
            If rdbTerrestrial.Checked Then
                Dim countryStr = cmbCountries.SelectedItem.ToString
                tsChn.OriginalNetworkId = txtOriginalNetworkIdT.Text
                stream.NIT.NetworkId = nudNetworkIdT.Value
                ' The network name descriptor is added only for a non-empty name, so an empty box
                ' leaves the NIT without network-level descriptors.
                If txtNetworkNameT.Text.Length > 0 Then
                    Dim nnd = New MyClasses.DTVStream.Descriptors.NetworkNameDescriptor(txtNetworkNameT.Text)
                    stream.NIT.NetworkDescriptors.Add(nnd)
                End If
                ' Convert.ToUInt16 rounds the Decimal from the up-down control and throws
                ' OverflowException for values outside 0 to 65535.
                tsChn.TransportStreamId = Convert.ToUInt16(nudTransportStreamIdT.Value)

                ' SelectedIndex is -1 when nothing is chosen, and priority then falls back to 1;
                ' every other combo index below is passed as it is, -1 included.
                Dim priority As Integer = cmbPriority.SelectedIndex
                If priority = -1 Then priority = 1
                ' Combo indexes go in directly as field codes, so the item order of each combo box
                ' must match the coding the descriptor expects.
                Dim td = New MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor(nudFrequencyT.Value, cmbBW.SelectedIndex, priority, True, True, cmbModulationT.SelectedIndex, cmbHierarchyInfo.SelectedIndex, cmbFecHP.SelectedIndex, cmbFecLP.SelectedIndex, cmbGuardInterval.SelectedIndex, cmbTxMode.SelectedIndex, cmbOtherFrequency.SelectedIndex)
                tsChn.Descriptors.Add(td)
            Else
                stream.NIT.NetworkId = nudNetworkIdS.Value
                tsChn.OriginalNetworkId = nudOriginalNetworkIdS.Value
                If txtNetworkNameS.Text.Length > 0 Then
                    Dim nnd = New MyClasses.DTVStream.Descriptors.NetworkNameDescriptor(txtNetworkNameS.Text)
                    stream.NIT.NetworkDescriptors.Add(nnd)
                End If
                tsChn.TransportStreamId = Convert.ToUInt16(nudTransportStreamIdS.Value)

                ' Only the FEC index is shifted by one, so the first list item is sent as 1; for
                ' example, index 2 is sent as 3.
                Dim sd = New MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor(nudFrequencyS.Value, nudOrbitalPosition.Value, cmbWestEast.SelectedIndex, cmbPolarization.SelectedIndex, cmbRollOff.SelectedIndex, cmbModulationSystem.SelectedIndex, cmbModulationS.SelectedIndex, nudSymbolRate.Value, cmbFEC.SelectedIndex + 1)
                tsChn.Descriptors.Add(sd)

            End If
            stream.NIT.TransportStreams.Add(tsChn)
            ' The PAT reference follows the NIT box on every call: it is added when the box is
            ' checked and removed when it is not.
            stream.PAT.AddNitReference()
        Else
            stream.PAT.RemoveNitReference()
        End If

        ' Only the transport stream id of the PAT is set here; its program entries are filled per
        ' tab below.
        If chkPAT.Checked Then
            If rdbTerrestrial.Checked Then
                stream.PAT.TransportStreamId = Convert.ToUInt16(nudTransportStreamIdT.Value)
            Else
                stream.PAT.TransportStreamId = Convert.ToUInt16(nudTransportStreamIdS.Value)
            End If
        End If

        If chkSDT.Checked Then
            If rdbTerrestrial.Checked Then
                Dim countryStr = cmbCountries.SelectedItem.ToString
                stream.SDT.OriginalNetworkId = txtOriginalNetworkIdT.Text
                stream.SDT.TransportStreamId = Convert.ToUInt16(nudTransportStreamIdT.Value)
            Else
                stream.SDT.OriginalNetworkId = Convert.ToUInt16(nudOriginalNetworkIdS.Value)
                stream.SDT.TransportStreamId = Convert.ToUInt16(nudTransportStreamIdS.Value)
            End If
        End If
        ' With a single tab there are no program tabs, because the loop below skips the last tab,
        ' so the jump goes straight to packet building.
        If TabControl1.TabPages.Count = 1 Then GoTo finishCreation

        ' For example, with 4 tabs i runs 0, 1 and 2. The index i is also the Tag that links a tab
        ' to its PAT entry.
        For i As Integer = 0 To TabControl1.TabPages.Count - 2
            ' CType throws InvalidCastException if the first control on a tab is not a ProgPanel.
            Dim pnl = CType(TabControl1.TabPages.Item(i).Controls(0), ProgPanel)


            ' ####### PMT
            '##########################
            If _Type <> SlotPanel.BoardType.PST Then
                ' Reached only for boards other than PST; a PST board gets no PAT or PMT work for
                ' any tab, only NIT and SDT entries.
                Dim pmtPID As UInt16 = pnl.nudPmtPID.Value
                If pnl.chkEnable.Checked Then
                    'Add reference to PAT
                    If chkPAT.Checked Then
                        Dim found As Boolean = False
                        ' The entry whose Tag equals the tab index is updated in place, so a
                        ' changed program number or PMT PID still leaves one entry per tab.
                        For Each pa As MyClasses.DTVStream.MPEGTables.PAT.ProgramAssociationCls In stream.PAT.AssociationTable
                            If pa.Tag = i Then
                                pa.PID = pmtPID
                                pa.ProgramNumber = Convert.ToUInt16(pnl.nudProgN.Value)
                                found = True
                                Exit For
                            End If
                        Next
                        If Not found Then
                            stream.PAT.AssociationTable.Add(Convert.ToUInt16(pnl.nudProgN.Value), pmtPID)
                            ' The new entry is tagged at once with the tab index, because the Tag
                            ' is what later calls use to find or remove it.
                            stream.PAT.AssociationTable(stream.PAT.AssociationTable.Count - 1).Tag = i
                        End If
                    End If


                Else
                    'Remove reference to PAT
                    For Each pa As MyClasses.DTVStream.MPEGTables.PAT.ProgramAssociationCls In stream.PAT.AssociationTable
                        ' A disabled tab loses its PAT entry, matched by Tag. This runs whether or
                        ' not the PAT box is checked.
                        If pa.Tag = i Then
                            stream.PAT.AssociationTable.Remove(pa)
                            Exit For
                        End If
                    Next


                    'Delete corresponding PMT if any
                    For Each oldPmt As MyClasses.DTVStream.MPEGTables.PMT In stream.Pmts
                        ' The PMT is matched by program number rather than by Tag, so it is found
                        ' only while the tab still shows the same number.
                        If oldPmt.ProgramNumber = pnl.nudProgN.Value Then
                            stream.Pmts.Remove(oldPmt)
                            Exit For
                        End If
                    Next
                    ' Continue For also skips the NIT and SDT steps, so a disabled tab gets no
                    ' service list or SDT entry either.
                    Continue For
                End If

                ' With only-reference-in-PAT checked, the tab keeps its PAT entry but no PMT is
                ' built or updated.
                If Not pnl.chkOnlyRefInPAT.Checked Then
                    'Look for existing PMT
                    Dim newPmt As Boolean = False
                    Dim pmt As MyClasses.DTVStream.MPEGTables.PMT
                    For Each p As MyClasses.DTVStream.MPEGTables.PMT In stream.Pmts
                        ' An existing PMT with this program number is reused so it is not added
                        ' twice; the jump skips creating a new one, and newPmt stays False.
                        If p.ProgramNumber = pnl.nudProgN.Value Then
                            pmt = p
                            GoTo LOOK
                        End If
                    Next
                    'It was not found so it is a new entry
                    pmt = New MyClasses.DTVStream.MPEGTables.PMT
                    newPmt = True

LOOK:
                    ' The stream list is rebuilt from scratch each time, so streams switched off
                    ' in the tab do not remain.
                    pmt.ProgramDefinitions.Clear()

                    pmt.PCR.PID = pnl.nudPcrPID.Value
                    pmt.PID = pnl.nudPmtPID.Value
                    pmt.ProgramNumber = pnl.nudProgN.Value

                    ' Index 0 of the service type list is the only case that gets a video stream;
                    ' other service types get audio and optional streams only.
                    If pnl.cmbServiceType.SelectedIndex = 0 Then
                        Dim pdef = New MyClasses.DTVStream.MPEGTables.PMT.ProgramDefinition
                        Dim videoPid As UInt16 = pnl.nudVideoPID.Value
                        pdef.ElementaryPID = videoPid
                        ' A coding standard index other than 0 or 1 leaves StreamType unset by
                        ' this code.
                        If pnl.cmbVideoCodingStandard.SelectedIndex = 0 Then
                            pdef.StreamType = &H2
                        ElseIf pnl.cmbVideoCodingStandard.SelectedIndex = 1 Then
                            pdef.StreamType = &H1B
                        End If

                        pmt.ProgramDefinitions.Add(pdef)

                    End If

                    ' An audio stream is added to every PMT built here, whatever the service type.
                    Dim pdefa = New MyClasses.DTVStream.MPEGTables.PMT.ProgramDefinition
                    Dim audioPid As UInt16 = pnl.nudAudioPID.Value
                    pdefa.ElementaryPID = audioPid
                    pdefa.StreamType = &H4 'ISO/IEC 13818-3 Audio 
                    ' The language descriptor is added only for non-empty text; the whole text
                    ' goes in as a char array, with 0 as the second argument.
                    If pnl.txtAudioDescriptor.Text.Length > 0 Then
                        Dim isd = New MyClasses.DTVStream.Descriptors.ISO639LanguageDescriptor
                        Dim language As MyClasses.DTVStream.Descriptors.ISO639LanguageDescriptor.Language
                        language = New MyClasses.DTVStream.Descriptors.ISO639LanguageDescriptor.Language(pnl.txtAudioDescriptor.Text.ToCharArray, 0)
                        isd.Languages.Add(language)
                        pdefa.Descriptors.Add(isd)
                    End If
                    pmt.ProgramDefinitions.Add(pdefa)


                    Dim pdef1 = New MyClasses.DTVStream.MPEGTables.PMT.ProgramDefinition

                    ' Teletext
                    If pnl.chkTtxEnable.Checked Then
                        Dim teletextPid As UInt16 = pnl.nudTeletextPID.Value

                        pdef1 = New MyClasses.DTVStream.MPEGTables.PMT.ProgramDefinition
                        pdef1.ElementaryPID = teletextPid
                        pdef1.StreamType = &H6
                        Dim td = New MyClasses.DTVStream.Descriptors.TeletextDescriptor(pnl.txtTTxDescriptor.Text.ToCharArray, 1, 1, 0)
                        pdef1.Descriptors.Add(td)
                        pmt.ProgramDefinitions.Add(pdef1)
                    End If

                    'AIT
                    If pnl.chkAIT.Checked Then
                        Dim aitPid As UInt16 = pnl.nudAitPID.Value

                        pdef1 = New MyClasses.DTVStream.MPEGTables.PMT.ProgramDefinition
                        pdef1.ElementaryPID = aitPid
                        pdef1.StreamType = &H5
                        pdef1.Descriptors.Clear()

                        Dim asd = New MyClasses.DTVStream.Descriptors.ApplicationSignallingDescriptor
                        ' The application type index is shifted by one, so the first list item is
                        ' sent as 1; Convert.ToByte throws OverflowException for an AIT version
                        ' above 255.
                        asd.Applications.Add(New MyClasses.DTVStream.Descriptors.ApplicationSignallingDescriptor.ApplicationInformation(pnl.cmbApplicationType.SelectedIndex + 1, Convert.ToByte(pnl.nudAitVersion.Value)))
                        pdef1.Descriptors.Add(asd)
                        pmt.ProgramDefinitions.Add(pdef1)

                        ' These holders are shared by both three-pass loops below; each pass
                        ' overwrites every value it later reads.
                        Dim _enabled As Boolean
                        Dim _pid, _id As UInt16
                        Dim _assoc As Byte
                        ' Carousel
                        For j As Integer = 0 To 2
                            ' The three slots are read through this Select Case on j, so adding a
                            ' slot means adding a case and widening the loop bound.
                            Select Case j
                                Case 0
                                    _enabled = pnl.chkCarousel1.Checked
                                    _pid = pnl.nudCarousel1PID.Value
                                    _id = pnl.nudCarousel1ID.Value
                                    _assoc = pnl.nudCarousel1AssociationTag.Value
                                Case 1
                                    _enabled = pnl.chkCarousel2.Checked
                                    _pid = pnl.nudCarousel2PID.Value
                                    _id = pnl.nudCarousel2ID.Value
                                    _assoc = pnl.nudCarousel2AssociationTag.Value
                                Case 2
                                    _enabled = pnl.chkCarousel3.Checked
                                    _pid = pnl.nudCarousel3PID.Value
                                    _id = pnl.nudCarousel3ID.Value
                                    _assoc = pnl.nudCarousel3AssociationTag.Value
                            End Select
                            ' Each enabled carousel becomes its own elementary stream after the
                            ' AIT stream. Its descriptors are added in a fixed order: carousel id,
                            ' association tag, stream identifier and data broadcast id.
                            If _enabled Then
                                pdef1 = New MyClasses.DTVStream.MPEGTables.PMT.ProgramDefinition
                                pdef1.ElementaryPID = _pid
                                pdef1.StreamType = &HB
                                pdef1.Descriptors.Clear()

                                Dim sid = New MyClasses.DTVStream.Descriptors.CarouselIdentifierDescriptor(_id, 0)
                                pdef1.Descriptors.Add(sid)

                                Dim astd = New MyClasses.DTVStream.Descriptors.AssociationTagDescriptor(_assoc, 2147483648UI, 4294967295UI)
                                pdef1.Descriptors.Add(astd)

                                ' The stream identifier reuses the association tag value, so both
                                ' descriptors carry the same tag.
                                Dim ssid = New MyClasses.DTVStream.Descriptors.StreamIdentifierDescriptor(_assoc)
                                pdef1.Descriptors.Add(ssid)

                                Dim did = New MyClasses.DTVStream.Descriptors.MHPDataBroadcastIdDescriptor
                                did.DataBroadcastId = &HF0
                                did.ApplicationTypes.Add(1)
                                pdef1.Descriptors.Add(did)

                                pmt.ProgramDefinitions.Add(pdef1)

                            End If
                        Next
                        ' StramEvent
                        For j As Integer = 0 To 2
                            Select Case j
                                Case 0
                                    _enabled = pnl.chkStreamEvent1.Checked
                                    _pid = pnl.nudStreamEvent1PID.Value
                                    _assoc = pnl.nudStreamEvent1AssociationTag.Value
                                Case 1
                                    _enabled = pnl.chkStreamEvent2.Checked
                                    _pid = pnl.nudstreamEvent2PID.Value
                                    _assoc = pnl.nudStreamEvent2AssociationTag.Value
                                Case 2
                                    _enabled = pnl.chkStreamEvent3.Checked
                                    _pid = pnl.nudStreamEvent3PID.Value
                                    _assoc = pnl.nudStreamEvent3AssociationTag.Value
                            End Select

                            ' A stream event gets only association tag and stream identifier
                            ' descriptors, which again share one tag value.
                            If _enabled Then
                                pdef1 = New MyClasses.DTVStream.MPEGTables.PMT.ProgramDefinition
                                pdef1.ElementaryPID = _pid
                                pdef1.StreamType = &HC
                                pdef1.Descriptors.Clear()

                                Dim astd = New MyClasses.DTVStream.Descriptors.AssociationTagDescriptor(_assoc, &H100, New Byte() {})

                                pdef1.Descriptors.Add(astd)

                                Dim ssid = New MyClasses.DTVStream.Descriptors.StreamIdentifierDescriptor(_assoc)
                                pdef1.Descriptors.Add(ssid)
                                pmt.ProgramDefinitions.Add(pdef1)

                            End If
                        Next
                    End If
                    ' Only a newly created PMT is added; a reused one is already in stream.Pmts
                    ' and was updated in place.
                    If newPmt Then stream.Pmts.Add(pmt)
                End If
            End If


            ' ###### NIT
            '###########################
            If chkNIT.Checked Then
                Dim servDesc As MyClasses.DTVStream.Descriptors.ServiceListDescriptor
                Dim lcnDesc As MyClasses.DTVStream.Descriptors.LogicalChannelDescriptor
                ' The single transport stream entry holds one service list descriptor and,
                ' optionally, one logical channel descriptor shared by all tabs; this scan finds
                ' them once an earlier tab has added them.
                For Each d As MyClasses.DTVStream.Descriptors.Descriptor In stream.NIT.TransportStreams(0).Descriptors
                    If TypeOf d Is MyClasses.DTVStream.Descriptors.ServiceListDescriptor Then
                        servDesc = d
                    ElseIf TypeOf d Is MyClasses.DTVStream.Descriptors.LogicalChannelDescriptor Then
                        lcnDesc = d
                    End If
                Next
                If servDesc Is Nothing Then
                    servDesc = New MyClasses.DTVStream.Descriptors.ServiceListDescriptor
                    stream.NIT.TransportStreams(0).Descriptors.Add(servDesc)
                End If
                ' Each tab adds its program number with the service type index plus one; for
                ' example, index 0 is listed as type 1.
                servDesc.Services.Add(New MyClasses.DTVStream.Descriptors.ServiceListDescriptor.Service(Convert.ToUInt16(pnl.nudProgN.Value), pnl.cmbServiceType.SelectedIndex + 1))
                ' LCN flag indexes 0 and 1 add an entry that uses the index as its flag, and -1,
                ' when nothing is selected, also passes this test. Index 2 or above leaves the
                ' program out. The descriptor is created only when it is first needed.
                If pnl.cmbLcnFlag.SelectedIndex < 2 Then
                    If lcnDesc Is Nothing Then
                        lcnDesc = New MyClasses.DTVStream.Descriptors.LogicalChannelDescriptor
                        stream.NIT.TransportStreams(0).Descriptors.Add(lcnDesc)
                    End If
                    lcnDesc.Services.Add(New MyClasses.DTVStream.Descriptors.LogicalChannelDescriptor.Service(Convert.ToUInt16(pnl.nudProgN.Value), pnl.cmbLcnFlag.SelectedIndex, Convert.ToUInt16(pnl.nudLcnNumber.Value)))
                End If
            End If
            ' ######################

            ' #### SDT
            '######################
            If chkSDT.Checked Then
                ' Each enabled tab adds a new SDT entry keyed by its program number, with a
                ' service descriptor that carries the shifted service type, provider name and
                ' service name.
                Dim servD As New MyClasses.DTVStream.DVBTables.SDT.ServiceDescriptionCls
                servD.ServiceId = Convert.ToUInt16(pnl.nudProgN.Value)

                Dim sd = New MyClasses.DTVStream.Descriptors.ServiceDescriptor(pnl.cmbServiceType.SelectedIndex + 1, pnl.txtProviderName.Text, pnl.txtServiceName.Text)
                servD.Descriptors.Add(sd)
                stream.SDT.Services.Add(servD)
            End If
        Next
finishCreation:
        ' The time offset descriptor is attached only for AMX boards whose mux manager passes the
        ' IsGreaterOrEqualsTo check.
        If _Type = SlotPanel.BoardType.AMX AndAlso MuxManagerVersion.IsGreaterOrEqualsTo("1.26") Then
            Dim lt As New MyClasses.DTVStream.Descriptors.LocalTimeOffsetDescriptor
            Dim ci = GetCountryInfo()
            ' The country code comes from the A3 field of GetCountryInfo.
            lt.CountryCode = ci.A3.ToCharArray
            ' Polarity is set True only for a negative winter offset, such as minus one hour;
            ' otherwise the descriptor keeps its existing value.
            If ci.WinterOffset < New TimeSpan(0, 0, 0) Then lt.LocalTimeOffsetPolarity = True
            stream.TOT.LocalOffsetTimeDescriptor = lt
        End If
        ' Packets are built only after every table is filled, so the count check below sees the
        ' full result.
        stream.BuildPacketsStream()
        mdlWait.Wait(800)
        If _Type = SlotPanel.BoardType.AMX Then
            ' The limit is twelve packets: 12 packets gives 0 and passes, while 13 gives 1 and
            ' returns False after the message. The built packets stay on the stream either way.
            If stream.Packets.Count - 12 > 0 Then
                MsgBox("The number of the generated tables exceed the limit." & vbCrLf &
                       "Please reduce the number of the PMTs.", MsgBoxStyle.Information)
                Return False
            End If
        End If
        Return True
    End Function
#End Region

End Class
