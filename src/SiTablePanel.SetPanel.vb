' Rebuilds the control's program tabs and network settings from the tables parsed out of `stream`,
' and runs during initialisation and after each update. On boards other than PST it first creates
' one program page for each PMT and one for each PAT entry not already shown. It then fills each
' enabled page from its PMT, from the service list and logical channel descriptors of the NIT, and
' from the service names in the SDT. Next it fills the general info tab from the NIT's delivery
' system descriptors, or takes its identifiers from the SDT or the PAT when no complete NIT
' exists. It maps those identifiers onto the country, network and region controls and checks them.
' On an invalid value it shows a message and the general info tab; otherwise it selects the first
' enabled program page.
Imports MyClasses.DTVStream
Imports MyClasses.DTVStream.MPEGTables.PAT
Imports MyClasses.DTVStream.DVBTables.NIT
Imports MyClasses.DTVStream.DVBTables.SDT
Imports MyClasses.MyDateType
Imports MyClasses.DTVStream.Descriptors
Imports MyClasses.DTVStream.MPEGTables
Imports MyClasses.DTVStream.Collections
Imports EGIS.ShapeFileLib

Partial Public Class SiTablePanel
    Inherits UserControl

    '#######################################################################################################################
    '      COMMON SUBROUTINES AND FUNCTIONS 
    '#######################################################################################################################

    '######################### REFRESH STEPS #########################

    ''' <summary>
    ''' Set up the panel in order to show informations about SI tables
    ''' </summary>
    ''' <remarks>It's called during the initialization procedure and after an update event.</remarks>
    Private Sub SetPanel()

        ' These three identifiers come from the NIT, or else from the SDT, or else from the PAT.
        ' They pick the country and region, and they fill the values shown in the error messages
        ' at the end.
        Dim nitTSorigNetId As Integer
        Dim nitTSnetId As Integer
        Dim nitTStsId As Integer
        ' ProgPanels is emptied here because every program page is rebuilt below.
        ProgPanels.Clear()

        ' Remove existing TabPages (except general info panel)
        For TabPageId As Integer = TabControl1.TabPages.Count - 2 To 0 Step -1
            ' The loop counts down so that each removal leaves the indices still to visit
            ' unchanged. It starts at Count - 2, so the last page, the general info page, is
            ' always kept.
            TabControl1.TabPages.RemoveAt(TabPageId)
        Next TabPageId

        'Flags in order to choose the correct tabPage to show
        ' if after a refresh some errors are detected
        Dim invalidOrigNetIdFlag As Boolean = False
        Dim invalidTsIdFlag As Boolean = False
        Dim invalidNetIdFlag As Boolean = False

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Set Program Panels for FLEX board ONLY
        If _Type <> SlotPanel.BoardType.PST Then
            'Get number of programs as specified in PAT
            For PmtId As Integer = 0 To stream.PMTs.Count - 1

                'TabControl, I add the program only if I'm in FLEX 
                If Not TabControl1.IsHandleCreated Then Dim tmp As IntPtr = TabControl1.Handle

                ' One page is created for each PMT found in the stream, in the order the PMTs were
                ' collected.
                AddProgram()
                ' The new page is read at index Count - 2 because the general info page stays
                ' last. The code therefore relies on AddProgram placing its page just before that
                ' page.
                With CType(TabControl1.TabPages(TabControl1.TabPages.Count - 2).Controls(0), ProgPanel)
                    .chkEnable.Checked = True
                    .nudProgN.Value = stream.PMTs(PmtId).ProgramNumber
                    .nudPmtPID.Value = stream.PMTs(PmtId).PID

                    ' Only the first nine pages (indices 0–8) keep the "only referenced in PAT"
                    ' option enabled. With PmtId = 9, the tenth page has the checkbox disabled.
                    If PmtId > 8 Then .chkOnlyRefInPAT.Enabled = False
                End With
            Next

            'Get PAT version
            If stream.PAT.IsCompleted Then
                ' Each PAT entry is matched against the pages already built. The matching page's
                ' index is stored in the entry's Tag, so later code can find the page for a PAT
                ' program.
                For Each programDefinition As MyClasses.DTVStream.MPEGTables.PAT.ProgramAssociationCls In stream.PAT.AssociationTable

                    'Does the program already exist in the TabControl (I don't sure that the PMTs are right in the stream in all cases).
                    For i As Integer = 0 To TabControl1.TabCount - 2
                        Dim tp As ProgPanel = CType(TabControl1.TabPages(i).Controls.Item(0), ProgPanel)
                        ' Both the program number and the PMT PID must match. A PAT entry with a
                        ' known program number but a different PMT PID therefore gets a page of
                        ' its own.
                        If tp.nudProgN.Value = programDefinition.ProgramNumber AndAlso tp.nudPmtPID.Value = programDefinition.PID Then
                            programDefinition.Tag = i

                            ' The jump works as a "continue" for the outer PAT loop, so the
                            ' AddProgram below is skipped once a match is found.
                            GoTo NextPatProgram
                        End If
                    Next

                    ' This is reached only when no existing page matched the PAT entry, which
                    ' means the PAT declares a program that no collected PMT supplied.
                    AddProgram()

                    With CType(TabControl1.TabPages(TabControl1.TabPages.Count - 2).Controls(0), ProgPanel)
                        ' This is the same nine-page limit as for PMT pages. If nine pages exist
                        ' before this one, the new page has index 9, which is greater than 8, so
                        ' its option is disabled.
                        If TabControl1.TabPages.Count - 2 > 8 Then .chkOnlyRefInPAT.Enabled = False
                        .chkEnable.Checked = True
                        ' This page is marked as known only from the PAT. The pass below clears
                        ' the mark on the first nine pages and sets it again only if the PMT
                        ' cannot be found.
                        .chkOnlyRefInPAT.Checked = True
                        .nudProgN.Value = programDefinition.ProgramNumber
                        .nudPmtPID.Value = programDefinition.PID
                        ' Tag takes the index of the page just created, which is also the last
                        ' program page index.
                        programDefinition.Tag = TabControl1.TabPages.Count - 2
                    End With
NextPatProgram:
                Next
            End If

            ' The three checkboxes show whether each table was read completely. A missing SDT or
            ' NIT counts as not complete.
            chkPAT.Checked = stream.PAT.IsCompleted
            chkSDT.Checked = If(stream.SDT IsNot Nothing AndAlso stream.SDT.IsCompleted, True, False)
            chkNIT.Checked = If(stream.NIT IsNot Nothing AndAlso stream.NIT.IsCompleted, True, False)

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'If at least a program is present, set up the Program Panels
            ' in the Tab Control
            If TabControl1.TabPages.Count <> 1 Then

                ' This pass covers every program page, including those just added from PAT
                ' entries. For each enabled page it fills the PMT, NIT and SDT details keyed by
                ' the page's PMT PID and program number.
                For progId As Integer = 0 To TabControl1.TabPages.Count - 2
                    'User Control which represent the TabPage
                    Dim tmpTabPage As ProgPanel = CType(TabControl1.TabPages(progId).Controls(0), ProgPanel)

                    ' Disabled pages are left untouched. Every page built above is enabled, so
                    ' this matters only for pages whose checkbox has been changed.
                    If tmpTabPage.chkEnable.Checked Then

                        If progId < 9 Then
                            ' The mark is cleared only on the first nine pages, which are the ones
                            ' whose checkbox is enabled. On later pages the mark set at creation
                            ' stays.
                            tmpTabPage.chkOnlyRefInPAT.Checked = False
                        End If

                        ' The PMT is looked up by the PID shown on the page rather than by the
                        ' page's position, so the pages built from PAT entries find their PMT as
                        ' well.
                        Dim PID As UInt16 = Convert.ToUInt16(tmpTabPage.nudPmtPID.Value)

                        'I Search for that PMT
                        Dim index As Integer = stream.PMTs.GetFirstIndexByPID(PID)

                        ' GetFirstIndexByPID returns -1 when no PMT has this PID. In that case the
                        ' page is marked as referenced only in the PAT (see the Else branch).
                        If index <> -1 Then
                            Dim pmtTable As PMT = stream.PMTs.Item(index)

                            ' The PCR PID comes straight from the PMT's PCR entry.
                            tmpTabPage.nudPcrPID.Value = pmtTable.PCR.PID

                            'Reset control to set by elementary streams
                            tmpTabPage.chkAIT.Checked = False
                            ' These checkboxes are cleared before the stream loop. Each one is set
                            ' again only by a matching elementary stream, and the carousel slot
                            ' choice below depends on them starting unchecked.
                            tmpTabPage.chkTtxEnable.Checked = False
                            tmpTabPage.chkCarousel1.Checked = False
                            tmpTabPage.chkCarousel2.Checked = False
                            tmpTabPage.chkCarousel3.Checked = False

                            'I set the elementary streams in the tabPage 
                            For Each elementaryStream As PMT.ProgramDefinition In pmtTable.ProgramDefinitions

                                ' These are the PMT stream_type values the code treats as video
                                ' and as audio. For video, the exact value also chooses the coding
                                ' standard.
                                Const VIDEO_ST_TYPE1 As Byte = &H2
                                Const VIDEO_ST_TYPE2 As Byte = &H1B
                                Const AUDIO_ST_TYPE1 As Byte = &H3
                                Const AUDIO_ST_TYPE2 As Byte = &H4


                                ' Each elementary stream overwrites the page's fields for its
                                ' type. If a PMT lists two video or two audio streams, the PID of
                                ' the last one listed is shown.
                                Select Case elementaryStream.StreamType
                                    Case VIDEO_ST_TYPE1, VIDEO_ST_TYPE2

                                        tmpTabPage.nudVideoPID.Value = elementaryStream.ElementaryPID

                                        'Valorizzo il Coding Standard
                                        If elementaryStream.StreamType = VIDEO_ST_TYPE1 Then
                                            ' Video stream type &H2 selects the first coding
                                            ' standard entry, and &H1B selects the second.
                                            tmpTabPage.cmbVideoCodingStandard.SelectedIndex = 0
                                        Else
                                            tmpTabPage.cmbVideoCodingStandard.SelectedIndex = 1
                                        End If

                                    Case AUDIO_ST_TYPE1, AUDIO_ST_TYPE2

                                        'Get the PID
                                        tmpTabPage.nudAudioPID.Value = elementaryStream.ElementaryPID

                                        'Search the language descriptor if present
                                        If elementaryStream.Descriptors.Count > 0 Then

                                            ' Only the first ISO 639 language descriptor is used,
                                            ' and only its first language entry. The language code
                                            ' characters become the text shown.
                                            For Each desc As Descriptors.Descriptor In elementaryStream.Descriptors

                                                If TypeOf desc Is ISO639LanguageDescriptor Then
                                                    Dim l_Desc As Descriptors.ISO639LanguageDescriptor = CType(desc, Descriptors.ISO639LanguageDescriptor)
                                                    tmpTabPage.txtAudioDescriptor.Text = New String(l_Desc.Languages(0).ISO639LanguageCode)
                                                    Exit For
                                                End If
                                            Next
                                        Else
                                            ' The text is cleared only when the stream has no
                                            ' descriptors at all. If descriptors exist but none is
                                            ' a language descriptor, the text is left as it was.
                                            tmpTabPage.txtAudioDescriptor.Text = ""
                                        End If

                                    Case 5
                                        'Ait
                                        tmpTabPage.chkAIT.Checked = True

                                        tmpTabPage.nudAitPID.Value = elementaryStream.ElementaryPID

                                        'I set the Application type and the version
                                        For Each desc As Descriptors.Descriptor In elementaryStream.Descriptors
                                            If TypeOf desc Is ApplicationSignallingDescriptor Then
                                                ' Only the first application in the descriptor is
                                                ' read. If several signalling descriptors are
                                                ' present, the last one sets the values.
                                                Dim appInfo As ApplicationSignallingDescriptor.ApplicationInformation = (CType(desc, ApplicationSignallingDescriptor)).Applications(0)
                                                ' The application type is shifted down by one to
                                                ' form the combo index, so type 1 selects index 0.
                                                tmpTabPage.cmbApplicationType.SelectedIndex = appInfo.ApplicationType - 1
                                                tmpTabPage.nudAitVersion.Value = appInfo.AITVersionNumber
                                            End If
                                        Next

                                    Case 6
                                        'Teletext
                                        tmpTabPage.chkTtxEnable.Checked = True
                                        tmpTabPage.nudTeletextPID.value = elementaryStream.ElementaryPID

                                        If elementaryStream.Descriptors.Count > 0 Then

                                            For Each desc As Descriptors.Descriptor In elementaryStream.Descriptors
                                                If TypeOf desc Is TeletextDescriptor Then
                                                    Dim tt_Desc As Descriptors.TeletextDescriptor = CType(desc, Descriptors.TeletextDescriptor)

                                                    ' The language code comes from the first teletext
                                                    ' descriptor found. As with audio, the text is
                                                    ' cleared only when the stream has no descriptors.
                                                    tmpTabPage.txtTTxDescriptor.Text = New String(tt_Desc.ISO639LanguageCode)
                                                    Exit For
                                                End If
                                            Next
                                        Else
                                            tmpTabPage.txtTTxDescriptor.Clear()
                                        End If

                                    ' Carousel streams fill up to three slots, each taking the
                                    ' first slot whose checkbox is still clear. The chosen slot's
                                    ' identifier and tag controls are kept so the descriptors
                                    ' below are written into that slot.
                                    Case 11
                                        'Carousel
                                        Dim nudId, nudTag As NumericUpDown

                                        If Not tmpTabPage.chkCarousel1.Checked Then
                                            tmpTabPage.chkCarousel1.Checked = True
                                            tmpTabPage.nudCarousel1PID.Value = elementaryStream.ElementaryPID
                                            nudId = tmpTabPage.nudCarousel1Id
                                            nudTag = tmpTabPage.nudCarousel1AssociationTag
                                        ElseIf Not tmpTabPage.chkCarousel2.Checked Then
                                            tmpTabPage.chkCarousel2.Checked = True
                                            tmpTabPage.nudCarousel2PID.Value = elementaryStream.ElementaryPID
                                            nudId = tmpTabPage.nudCarousel2Id
                                            nudTag = tmpTabPage.nudCarousel2AssociationTag
                                        Else
                                            ' Once the first two slots are taken, every further
                                            ' carousel stream is written into slot 3, replacing
                                            ' what was there.
                                            tmpTabPage.chkCarousel3.Checked = True
                                            tmpTabPage.nudCarousel3PID.Value = elementaryStream.ElementaryPID
                                            nudId = tmpTabPage.nudCarousel3Id
                                            nudTag = tmpTabPage.nudCarousel3AssociationTag
                                        End If

                                        Dim descs As DescriptorCollection = elementaryStream.Descriptors

                                        ' A carousel identifier descriptor sets the slot's id, and
                                        ' an association tag descriptor sets its tag. A value the
                                        ' stream does not carry keeps whatever the control already
                                        ' held.
                                        For Each desc As Descriptors.Descriptor In descs
                                            If TypeOf desc Is CarouselIdentifierDescriptor Then
                                                Dim car_id_desc As CarouselIdentifierDescriptor = CType(desc, CarouselIdentifierDescriptor)
                                                nudId.Value = car_id_desc.CarouselId
                                            ElseIf TypeOf desc Is AssociationTagDescriptor Then
                                                Dim ass_tag_desc As AssociationTagDescriptor = CType(desc, AssociationTagDescriptor)
                                                nudTag.Value = ass_tag_desc.AssociationTag
                                            End If
                                        Next
                                    Case 12
                                        'Stream Event
                                        Dim nudAssociationTag As NumericUpDown

                                        ' As for carousels, a fourth or later stream event is
                                        ' written again into slot 3, replacing its values.
                                        If Not tmpTabPage.chkStreamEvent1.Checked Then
                                            tmpTabPage.chkStreamEvent1.Checked = True
                                            tmpTabPage.nudStreamEvent1PID.Value = elementaryStream.ElementaryPID
                                            nudAssociationTag = tmpTabPage.nudStreamEvent1AssociationTag
                                        ElseIf Not tmpTabPage.chkStreamEvent2.Checked Then
                                            tmpTabPage.chkStreamEvent2.Checked = True
                                            tmpTabPage.nudstreamEvent2PID.Value = elementaryStream.ElementaryPID
                                            nudAssociationTag = tmpTabPage.nudStreamEvent2AssociationTag
                                        Else
                                            tmpTabPage.chkStreamEvent3.Checked = True
                                            tmpTabPage.nudStreamEvent3PID.Value = elementaryStream.ElementaryPID
                                            nudAssociationTag = tmpTabPage.nudStreamEvent3AssociationTag
                                        End If

                                        Dim descs As DescriptorCollection = elementaryStream.Descriptors

                                        ' Only the association tag is read for stream events. If
                                        ' several tag descriptors are present, the last one wins.
                                        For Each desc As Descriptors.Descriptor In descs
                                            If TypeOf desc Is AssociationTagDescriptor Then
                                                Dim ass_tag_desc As AssociationTagDescriptor = CType(desc, AssociationTagDescriptor)
                                                nudAssociationTag.Value = ass_tag_desc.AssociationTag
                                            End If
                                        Next

                                    ' Case 7 to 10 deliberately do nothing, because a VB Select
                                    ' Case never falls through. Stream types not listed anywhere
                                    ' are ignored as well.
                                    Case 7
                                    Case 8
                                    Case 9
                                    Case 10
                                        'Empty case
                                End Select
                            Next elementaryStream

                        Else
                            ' No PMT carries this page's PID, so the page is marked as referenced
                            ' only in the PAT.
                            tmpTabPage.chkOnlyRefInPAT.Checked = True
                        End If

                        ' The LCN flag defaults to index 2 and is replaced only when the NIT lists
                        ' this service in a logical channel descriptor.
                        tmpTabPage.cmbLcnFlag.SelectedIndex = 2

                        'I get the informations relative to Service Type and LCN and Provider from the SDT/NIT
                        If stream.NIT IsNot Nothing AndAlso stream.NIT.IsCompleted Then

                            ' Only the first transport stream of the NIT is searched for this
                            ' page's service, and services are matched by program number.
                            For Each d As Descriptors.Descriptor In stream.NIT.TransportStreams(0).Descriptors
                                If TypeOf d Is MyClasses.DTVStream.Descriptors.ServiceListDescriptor Then
                                    Dim s_l As MyClasses.DTVStream.Descriptors.ServiceListDescriptor = CType(d, MyClasses.DTVStream.Descriptors.ServiceListDescriptor)

                                    For Each srv As MyClasses.DTVStream.Descriptors.ServiceListDescriptor.Service In s_l.Services
                                        If srv.ServiceId = tmpTabPage.nudProgN.Value Then
                                            ' The service type is shifted down by one to form the
                                            ' combo index. For example, service type 1 selects
                                            ' index 0.
                                            tmpTabPage.cmbServiceType.SelectedIndex = srv.ServiceType - 1
                                            Exit For
                                        End If
                                    Next
                                ElseIf TypeOf d Is MyClasses.DTVStream.Descriptors.LogicalChannelDescriptor Then
                                    Dim l_c_d As MyClasses.DTVStream.Descriptors.LogicalChannelDescriptor = CType(d, MyClasses.DTVStream.Descriptors.LogicalChannelDescriptor)

                                    For Each srv As MyClasses.DTVStream.Descriptors.LogicalChannelDescriptor.Service In l_c_d.Services
                                        If srv.ServiceId = tmpTabPage.nudProgN.Value Then
                                            ' The visible service flag is used directly as the
                                            ' combo index, replacing the default of 2.
                                            tmpTabPage.cmbLcnFlag.SelectedIndex = srv.VisibleServiceFlag
                                            tmpTabPage.nudLcnNumber.Value = srv.LogicalChannelNumber
                                            Exit For
                                        End If
                                    Next
                                End If
                            Next
                        End If

                        If stream.SDT IsNot Nothing AndAlso stream.SDT.IsCompleted Then
                            For Each ServiceDesc As ServiceDescriptionCls In stream.SDT.Services
                                If tmpTabPage.nudProgN.Value = ServiceDesc.ServiceId Then
                                    ' If the SDT lists the service but gives it no service
                                    ' descriptor, both names are cleared rather than left from
                                    ' before.
                                    If Not ServiceDesc.Descriptors.OfType(Of Descriptors.ServiceDescriptor).Any Then
                                        tmpTabPage.txtServiceName.Text = ""
                                        tmpTabPage.txtProviderName.Text = ""
                                    Else
                                        ' The names come from the service's service descriptor,
                                        ' wherever it stands among the other descriptors.
                                        Dim tmpDesc As Descriptors.ServiceDescriptor = ServiceDesc.Descriptors.OfType(Of Descriptors.ServiceDescriptor).First
                                        tmpTabPage.txtServiceName.Text = tmpDesc.ServiceName
                                        tmpTabPage.txtProviderName.Text = tmpDesc.ServiceProviderName
                                    End If

                                    ' Only the first SDT entry with a matching service id is used.
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                Next

                ' -1 marks an identifier as not read, and the checks further down skip fields and
                ' messages for it. On every other path the three values start at 0; a network id
                ' that no NIT gives is marked -1 below.
                nitTSorigNetId = -1
                nitTSnetId = -1
                nitTStsId = -1

            End If

        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Set items for network information panel
        'Set General Info panel values
        If stream.NIT IsNot Nothing AndAlso stream.NIT.IsCompleted Then

            ''''''''''''''''''''''''''''''
            ' NETWORK NAME - Take the network name from NIT descriptors
            '              - MUX Supports only one transport stream in NIT TS loop
            If stream.NIT.NetworkDescriptorsLength > 0 Then
                ' Every network name descriptor is visited, so the last one sets the name. The
                ' same name is written to both the terrestrial and the satellite fields.
                For Each d As Descriptors.Descriptor In stream.NIT.NetworkDescriptors
                    If TypeOf d Is MyClasses.DTVStream.Descriptors.NetworkNameDescriptor Then

                        Dim tmpDesc As MyClasses.DTVStream.Descriptors.NetworkNameDescriptor = CType(d, MyClasses.DTVStream.Descriptors.NetworkNameDescriptor)

                        txtNetworkNameT.Text = tmpDesc.NetworkName
                        txtNetworkNameS.Text = tmpDesc.NetworkName
                    End If
                Next
            End If

            ' The NIT path sets all three identifiers, and the network id comes from the NIT
            ' itself. As a result, the checks below that skip -1 values handle all three of them.
            Dim TS As MyClasses.DTVStream.DVBTables.NIT.TransportStream = stream.NIT.TransportStreams(0)
            nitTSorigNetId = TS.OriginalNetworkId
            nitTSnetId = stream.NIT.NetworkId
            nitTStsId = TS.TransportStreamId

            For Each d As MyClasses.DTVStream.Descriptors.Descriptor In TS.Descriptors

                If TypeOf d Is MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor Then
                    'Terrestrial Delivery System Descriptor
                    rdbTerrestrial.Checked = True

                    Dim descr As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor = CType(d, MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor)

                    ' The centre frequency is divided by one million before display, so a field of
                    ' 506000000 shows as 506.
                    nudFrequencyT.Value = descr.CenterFrequency / 1000000
                    ' Here and below, descriptor fields are used directly as combo indices. The
                    ' order of each combo's items must therefore follow the field's encoding.
                    cmbBW.SelectedIndex = descr.BandWidth
                    ' Priority is set only when at least one program page exists.
                    If TabControl1.TabPages.Count <> 1 Then cmbPriority.SelectedIndex = descr.Priority
                    cmbModulationT.SelectedIndex = descr.Constellation
                    cmbTxMode.SelectedIndex = descr.TransmissionMode
                    cmbHierarchyInfo.SelectedIndex = descr.HierarchyInformation
                    cmbFecHP.SelectedIndex = descr.CodeRateHPstream
                    cmbFecLP.SelectedIndex = descr.CodeRateLPstream
                    cmbGuardInterval.SelectedIndex = descr.GuardInterval
                    cmbOtherFrequency.SelectedIndex = descr.OtherFrequencyFlag

                ElseIf TypeOf d Is MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor Then
                    ' Satellite Delivery System Descriptor
                    rdbSatellite.Checked = True

                    Dim descr As MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor = CType(d, MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor)

                    nudSymbolRate.Value = descr.SymbolRate
                    nudFrequencyS.Value = descr.Frequency
                    nudOrbitalPosition.Value = descr.OrbitalPosition
                    cmbWestEast.SelectedIndex = descr.WestEastFlag
                    cmbModulationS.SelectedIndex = descr.ModulationType
                    ' The FEC field is shifted down by one, so FEC 1 selects index 0.
                    cmbFEC.SelectedIndex = descr.FEC - 1
                    cmbPolarization.SelectedIndex = descr.Polarization
                    cmbRollOff.SelectedIndex = descr.RollOff

                ElseIf TypeOf d Is MyClasses.DTVStream.Descriptors.ServiceListDescriptor Then
                    ' Service List Descriptor
                    Dim sd As MyClasses.DTVStream.Descriptors.ServiceListDescriptor = CType(d, MyClasses.DTVStream.Descriptors.ServiceListDescriptor)

                    ' Each listed service updates the page with the same program number. On PST
                    ' boards, which have no pages built from the PMT or PAT, a service with no
                    ' page gets a new one.
                    For Each srv As MyClasses.DTVStream.Descriptors.ServiceListDescriptor.Service In sd.Services

                        Dim serviceId As UInt16 = srv.ServiceId

                        For ProgId As Integer = 0 To TabControl1.TabCount - 2

                            Dim progTab As ProgPanel = CType(TabControl1.TabPages(ProgId).Controls(0), ProgPanel)

                            If progTab.nudProgN.Value = serviceId Then
                                'First check the Service Type if it's right
                                progTab.cmbServiceType.SelectedIndex = srv.ServiceType - 1

                                ' Once a page matches, the jump skips the page creation below and
                                ' moves on to the next service.
                                GoTo NextListedService
                            End If
                        Next

                        'Add a program if the ServiceId is not declared in the PAT program
                        If _Type = SlotPanel.BoardType.PST Then
                            ' As above, the native tab control is created before a page is added,
                            ' so the new page can be read back at Count - 2.
                            If Not TabControl1.IsHandleCreated Then Dim temp As IntPtr = TabControl1.Handle

                            ' Only PST boards add pages here. On other boards a service found only
                            ' in the NIT is ignored.
                            AddProgram()
                            With CType(TabControl1.TabPages(TabControl1.TabPages.Count - 2).Controls(0), ProgPanel)
                                .chkEnable.Checked = True
                                .nudProgN.Value = serviceId
                                .cmbServiceType.SelectedIndex = srv.ServiceType - 1
                            End With

                        End If
NextListedService:
                    Next
                ElseIf TypeOf d Is MyClasses.DTVStream.Descriptors.LogicalChannelDescriptor Then
                    ' Logical Channel Descriptor
                    Dim lcd As MyClasses.DTVStream.Descriptors.LogicalChannelDescriptor = CType(d, MyClasses.DTVStream.Descriptors.LogicalChannelDescriptor)

                    ' This loop mirrors the service list handling: it sets the LCN on the matching
                    ' page, or adds a page for it on PST boards.
                    For Each srv As MyClasses.DTVStream.Descriptors.LogicalChannelDescriptor.Service In lcd.Services

                        For ProgId As Integer = 0 To TabControl1.TabCount - 2
                            Dim progTab As ProgPanel = CType(TabControl1.TabPages(ProgId).Controls(0), ProgPanel)

                            If progTab.nudProgN.Value = srv.ServiceId Then

                                'LCN
                                progTab.cmbLcnFlag.SelectedIndex = srv.VisibleServiceFlag
                                progTab.nudLcnNumber.value = srv.LogicalChannelNumber
                                GoTo NextLcnService
                            End If
                        Next

                        'Add a program if the ServiceId is not declared in the PAT program
                        If _Type = SlotPanel.BoardType.PST Then
                            AddProgram()
                            With CType(TabControl1.TabPages(TabControl1.TabPages.Count - 2).Controls(0), ProgPanel)
                                .chkEnable.Checked = True
                                .nudProgN.Value = srv.ServiceId
                                .cmbLcnFlag.SelectedIndex = srv.VisibleServiceFlag
                                .nudLcnNumber.Value = srv.LogicalChannelNumber
                            End With

                        End If

' This label ends the current service, whether it matched a page or a page was added.
NextLcnService:
                    Next
                End If
            Next d

        ElseIf stream.SDT IsNot Nothing AndAlso stream.SDT.IsCompleted Then

            ' Without a complete NIT, the SDT supplies the original network id and the transport
            ' stream id. The network id is marked as not read.
            nitTSorigNetId = stream.SDT.OriginalNetworkId
            nitTSnetId = -1
            nitTStsId = stream.SDT.TransportStreamId

        ElseIf stream.PAT IsNot Nothing AndAlso stream.PAT.IsCompleted Then

            ' With only a PAT, the original network id comes from the OnlyPatOrigNetworkId field,
            ' and the transport stream id comes from the PAT.
            nitTSorigNetId = OnlyPatOrigNetworkId
            nitTSnetId = -1
            nitTStsId = stream.PAT.TransportStreamId

        Else
            ' If no table is complete, the identifier handling is skipped. All error flags are
            ' still false, so only the final tab selection runs.
            GoTo Siset
        End If


        'Set up the value on map based on OrigNetworkId inside NIT TS
        ' or SDT TS (or PAT TransportStreamId)
        If rdbTerrestrial.Checked Then
            ' The terrestrial branch derives the country from the original network id, then checks
            ' the network id and the transport stream id against the selected country's ranges.
            Dim i As Integer

            For i = 0 To CountryCodes.Count - 1
                ' A country matches when its code equals the original network id minus &H2000. For
                ' example, &H217C minus &H2000 gives &H17C, which is 380.
                If CountryCodes(i).code = nitTSorigNetId - &H2000 Then
                    cmbCountries.SelectedIndex = i
                    ' The selection handler is called directly so that its updates run even when
                    ' the selected index did not change and so raised no event.
                    cmbCountries_SelectedIndexChanged(Me, Nothing)
                    Exit For
                End If
            Next

            If CountryCode <> Nothing Then
                ' A VB For loop that ends without Exit For leaves i equal to Count. The check
                ' after the loop relies on this to detect that no country matched.
                For i = 0 To CountryCodes.Count - 1
                    If CountryCodes(i).code = CountryCode Then
                        cmbCountries.SelectedIndex = i
                        txtOriginalNetworkIdT.Text = nitTSorigNetId
                        Exit For
                    End If
                Next

                ' When no country matches, the range fields are cleared and the network id range
                ' is opened to the full 1 to &HFFFF. The error handling then asks the user to
                ' choose a country.
                If i = CountryCodes.Count Then
                    cmbCountries.SelectedIndex = -1
                    cmbCountries.Text = "Choose a Country"

                    txtNetIdRange.Text = ""
                    nudNetworkIdT.Minimum = 1
                    nudNetworkIdT.Maximum = &HFFFF

                    txtTsIdRange.Text = ""

                    invalidOrigNetIdFlag = True
                End If

            Else
                ' With no country code set, ITALY is selected by item instead of by code.
                cmbCountries.SelectedItem = "ITALY"
            End If


            'Set Networkid
            If nitTSnetId <> -1 Then

                ' A network id outside the control's current range is flagged only when it came
                ' from a complete NIT. Otherwise the control takes the NIT's value.
                If nitTSnetId > nudNetworkIdT.Maximum OrElse nitTSnetId < nudNetworkIdT.Minimum Then
                    If stream.NIT IsNot Nothing AndAlso stream.NIT.IsCompleted Then
                        invalidNetIdFlag = True
                    End If

                Else
                    nudNetworkIdT.Value = stream.NIT.NetworkId
                End If
            End If


            If cmbCountries.Text = "ITALY" Then
                'Set TsId
                If nitTSorigNetId = &H217C Then

                    Dim flagNwDescr As Boolean = False
                    ' For Italy with original network id &H217C, a transport stream id from 1 to
                    ' 1023 selects the first network type. An id from 1024 to 47103 selects the
                    ' second and needs a region. Anything else, for example 0 or 50000, is
                    ' invalid.
                    If nitTStsId > 0 AndAlso nitTStsId <= 1023 Then

                        cmbNetworkType.SelectedIndex = 0

                    ElseIf nitTStsId > 1023 AndAlso nitTStsId <= 47103 Then

                        cmbNetworkType.SelectedIndex = 1
                        flagNwDescr = True

                    Else
                        invalidTsIdFlag = True
                        ' An invalid id jumps straight to the error handling and skips the region
                        ' lookup.
                        GoTo Siset
                    End If

                    If flagNwDescr Then
                        ' The first region whose range holds the id is selected, and the id is
                        ' shown. If the last region is checked without a match, the id is flagged
                        ' as invalid.
                        For id As Integer = 0 To (RegionCodes.Length) - 1

                            If nitTStsId >= RegionCodes(id).Minimum AndAlso nitTStsId <= RegionCodes(id).Maximum Then

                                cmbRegions.SelectedIndex = id
                                nudTransportStreamIdT.Value = nitTStsId
                                Exit For

                            ElseIf id = (RegionCodes.Length) - 1 Then
                                'Invalid TS ID and open
                                invalidTsIdFlag = True
                            End If
                        Next
                    Else
                        nudTransportStreamIdT.Value = nitTStsId
                    End If
                Else
                    ' For Italy with any other original network id, the network type and region
                    ' choices are disabled, and the transport stream id is shown unchanged.
                    cmbNetworkType.Enabled = False
                    cmbNetworkType.SelectedIndex = -1
                    cmbRegions.Enabled = False
                    cmbRegions.SelectedIndex = -1

                    nudTransportStreamIdT.Value = nitTStsId

                    txtTsIdRange.Text = ""
                End If
            End If
        Else

            ' Outside the terrestrial case, AMX boards that meet the version check choose the
            ' country from CountryCode, using the same for-loop end test as above.
            If _Type = SlotPanel.BoardType.AMX AndAlso MuxManagerVersion.IsGreaterOrEqualsTo("1.26") Then
                Dim i As Integer

                For i = 0 To CountryCodes.Count - 1
                    If CountryCodes(i).code = CountryCode Then
                        cmbCountries.SelectedIndex = i
                        cmbCountries_SelectedIndexChanged(Me, Nothing)
                        Exit For
                    End If
                Next

                If i = CountryCodes.Count Then
                    cmbCountries.SelectedIndex = -1
                    cmbCountries.Text = "Choose a Country"

                    txtNetIdRange.Text = ""
                    nudNetworkIdT.Minimum = 1
                    nudNetworkIdT.Maximum = &HFFFF

                    txtTsIdRange.Text = ""

                    invalidOrigNetIdFlag = True
                End If
            Else
                ' Other boards hide the country choice and fill the satellite identifier fields.
                ' Only identifiers that were actually read are filled; -1 means not read.
                Label19.Visible = False
                cmbCountries.Visible = False

                'For Nordig only
                If nitTSorigNetId <> -1 Then
                    nudOriginalNetworkIdS.Value = nitTSorigNetId
                End If

                'Set Networkid
                If nitTSnetId <> -1 Then
                    nudNetworkIdS.Value = nitTSnetId
                End If

                'Set TsId
                If nitTStsId <> -1 Then
                    nudTransportStreamIdS.Value = nitTStsId
                End If

            End If

        End If
        'after the control on the onId in the NIT/SDT

Siset:  'GoTo used when there is an error in the typing of the TsId

        'Errors handling
        ' Check if Original Network Id has a correct value
        If invalidOrigNetIdFlag Then
            ' An invalid original network id takes priority over the other errors. The dependent
            ' controls are disabled, the last tab, the general info page, is shown, and the method
            ' ends before a program page is selected.
            txtOriginalNetworkIdT.Text = ""
            cmbRegions.Enabled = False
            txtTsIdRange.Enabled = False
            lblRegion.Enabled = False
            lblRange.Enabled = False
            cmbCountries.Focus()
            TabControl1.SelectedIndex = TabControl1.TabCount - 1

            lblNetworkType.Enabled = False
            cmbNetworkType.Enabled = False

            MsgBox("The Original Network Id value (" & nitTSorigNetId & ") is not valid." & vbNewLine & _
                   "Please choose a Country from the list.", MsgBoxStyle.Information)

            Exit Sub

        ElseIf invalidNetIdFlag AndAlso nitTSnetId <> -1 Then
            ' This message is shown only when the network id was read. Like the others, it ends
            ' the method, so no program page is selected.
            MsgBox("The Network Id value (" & nitTSnetId & ") is not on valid range.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' An invalid transport stream id shows the general info page and points the user to the
        ' region choice before returning.
        If invalidTsIdFlag AndAlso nitTStsId <> -1 Then
            TabControl1.SelectedIndex = TabControl1.TabCount - 1
            cmbRegions.Text = "Choose a Region"
            cmbCountries.SelectionLength = 0
            cmbRegions.Focus()
            MsgBox("The Transport Stream Id value (" & nitTStsId & ") is not valid." & vbNewLine & _
                   "In order to signal a correct value:" & vbNewLine & _
                   "1. Choose the type of your network (national or regional)" & vbNewLine & _
                   "2. If regional network, choose a Region from the list" & vbNewLine & _
                   "3. Choose a value in the valid range", MsgBoxStyle.Information)
            Exit Sub
        End If

        'Choose tabpage
        If TabControl1.TabPages.Count > 1 Then
            ' With no error found, the first enabled program page among indices 0 to 11 is
            ' selected.
            For i As Integer = 0 To 11 'I must avoid to refresh just inserted programs
                If CType(TabControl1.TabPages(i).Controls(0), ProgPanel).chkEnable.Checked Then
                    TabControl1.SelectedIndex = i
                    Exit For
                End If
            Next
        End If


    End Sub

End Class
