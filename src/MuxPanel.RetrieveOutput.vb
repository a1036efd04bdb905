' Retrieves the multiplexer's output configuration and turns it into the output stream shown in
' the panel. It first downloads the output table packets, then three remap tables for each input
' (PID, program number and LCN), asking Retry or Cancel after each failure. The table packets are
' parsed into an output stream. Each program, PCR, elementary stream, ECM and EMM is then tagged
' with the input it came from, its source PID and its rate, using the remap tables and the input
' stream views. Finally the method reads generic output info for EIT, adds ghosts for remapped
' PIDs that carry no tables, and refreshes the view.
Imports MyClasses
Imports MyClasses.DTVStream
Imports MyClasses.DTVStream.Descriptors
Imports MyControls
Imports MyControls.StreamView

Partial Public Class MuxPanel
    Inherits System.Windows.Forms.UserControl

#Region "Objects"

#End Region

    ' Mux specifics

#Region "Download Output"

    ''' <summary>
    ''' Cancelling any download returns at once, so the output stream, the tags, the ghosts and the
    ''' view refresh are all skipped. The downloads must run first because every later step reads
    ''' TableOut, Remap and PNRemap.
    ''' </summary>
    Private Sub RetrieveOutput(ByVal dlgStatus As dlgStatus, ByVal PidMeter()() As UInteger)
        dlgStatus.pct.Image = My.Resources.download
        dlgStatus.lbl.Text = "Retrieving output stream ..."
        dlgStatus.lbl2.Text = ""
        dlgStatus.pBar.Value = 0
        dlgStatus.pBar.Maximum = 100
        Application.DoEvents()

        ' One step covers TableOut and three cover each input's remaps, so steps = 1 + 3 ×
        ' InputCount. With two inputs that gives 7 steps, and after TableOut the bar shows CInt(1
        ' / 7 × 100) = 14.
        Dim steps As Integer = 1
        For i As Integer = 0 To InputCount - 1
            steps += 3
        Next

        Dim currentStep As Integer = 0

        ' Retry repeats only the TableOut download. Cancel leaves the dialog as it stands and
        ' returns.
        Do
            Try
                DownloadTableOut()
                Exit Do
            Catch ex As Exception
                If CMessageBox.Show("Error downloading TableOut file: " & ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then
                    Continue Do
                Else
                    Exit Sub
                End If
            End Try
        Loop
        currentStep += 1
        ' CInt rounds to the nearest integer, with halves going to the even value, so the bar only
        ' approximates the step fraction.
        dlgStatus.pBar.Value = CInt(currentStep / steps * 100)
        Application.DoEvents()

        ' Each GoTo retries only the download that failed, not the earlier steps for that input.
        ' currentStep advances only after a success, so retries never push the bar past its true
        ' position.
        For i As Integer = 0 To InputCount - 1
Step1:
            Try
                DownloadRemap(i)
            Catch ex As Exception
                If CMessageBox.Show("Error downloading Remap" & i + 1 & " file: " & ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then
                    GoTo Step1
                Else
                    Exit Sub
                End If
            End Try
            currentStep += 1
            dlgStatus.pBar.Value = CInt(currentStep / steps * 100)
            Application.DoEvents()
Step2:
            Try
                DownloadPNRemap(i)
            Catch ex As Exception
                If CMessageBox.Show("Error downloading PNRemap" & i + 1 & " file: " & ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then
                    GoTo Step2
                Else
                    Exit Sub
                End If
            End Try
            currentStep += 1
            dlgStatus.pBar.Value = CInt(currentStep / steps * 100)
            Application.DoEvents()
Step3:
            Try
                DownloadLCNRemap(i)
            Catch ex As Exception
                If CMessageBox.Show("Error downloading LCNRemap" & i + 1 & " file: " & ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then
                    GoTo Step3
                Else
                    Exit Sub
                End If
            End Try
            currentStep += 1
            dlgStatus.pBar.Value = CInt(currentStep / steps * 100)
            Application.DoEvents()
        Next
        ' Forced to 100 so rounding, or an input count of zero, still ends with a full bar.
        dlgStatus.pBar.Value = 100
        Application.DoEvents()

        ' Fill output stream
        If TableOut.Count Then

            Dim out As New MyClasses.DTVStream.OutputStream
            ' The output packets are parsed as an input stream of the output's standard, and its
            ' tables are then exported as an output stream.
            Dim inStream As New MyClasses.DTVStream.InputStream With {.Standard = OutputSW.Standard}
            inStream.Set(TableOut, True)
            out = inStream.ExportTablesToOutputDVBStream
            OutputSW.OutputStream = out
            ' Service name on Programs
            If OutputSW.OutputStream.PAT Is Nothing = False Then
                ' For each program, the first input whose PNRemap has this program as target
                ' supplies its source. If no input matches, the name stays Nothing, the original
                ' program number stays 0, SV stays Nothing and InputIndex stays 0.
                For Each asso As MyClasses.DTVStream.MPEGTables.PAT.ProgramAssociationCls In OutputSW.OutputStream.PAT.AssociationTable
                    Dim ProgramNumber As UShort = asso.ProgramNumber
                    Dim IniProgramNumber As UShort = 0
                    Dim InputIndex As Integer = 0
                    Dim OriginalStreamName As String = Nothing
                    Dim SV As MyControls.StreamView.InputStreamView = Nothing
                    For i As Integer = 0 To InputCount - 1
                        Dim item As PNRemapItem = PNRemap(i).GetItemByTarget(ProgramNumber)
                        If item IsNot Nothing Then
                            InputIndex = i
                            IniProgramNumber = item.SourceProgN
                            SV = GetInputSW(i)
                            OriginalStreamName = SV.InputStream.Tag
                            Exit For
                        End If
                    Next
                    ' The PAT entry records the source input and its original program number. Here
                    ' the tag is set even when no input matched.
                    Dim svcTag As New OutputStreamView.ServiceTag
                    svcTag.From = OriginalStreamName
                    svcTag.OriginalProgramNumber = IniProgramNumber
                    asso.Tag = svcTag
                    ' Only the first PMT carrying this program number is tagged; any others are
                    ' left as they are.
                    If OutputSW.OutputStream.PMTs.GetByProgramN(ProgramNumber).Count Then
                        Dim PMT As MyClasses.DTVStream.MPEGTables.PMT = OutputSW.OutputStream.PMTs.GetByProgramN(ProgramNumber)(0)
                        ' The PCR always gets a tag. Its source and rate are only filled when the
                        ' PCR PID is not one of the program's elementary PIDs, since those get
                        ' their own tags below. The first input whose remap enables that target
                        ' PID is used, and From is set only when that input differs from the
                        ' program's input.
                        PMT.PCR.Tag = New DTVStream.MPEGTables.PMT.DefinitonTag

                        If PMT.ProgramDefinitions.GetByPID(PMT.PCR.PID) Is Nothing Then
                            For i As Integer = 0 To InputCount - 1
                                If Remap(i).IsTargetPidEnable(PMT.PCR.PID) Then
                                    Dim PCRSourcePID As UShort = Remap(i).GetSourcePID(PMT.PCR.PID, True)
                                    PMT.PCR.Tag.SourcePID = PCRSourcePID
                                    PMT.PCR.Rate = GetInputSW(i).InputStream.Rates(PCRSourcePID)
                                    If OriginalStreamName <> GetInputSW(i).InputStream.Tag Then
                                        PMT.PCR.Tag.From = GetInputSW(i).InputStream.Tag
                                    End If
                                    Exit For
                                End If
                            Next
                        End If

                        ' These keep 0 or Nothing when the standard's tables hold no entry for the
                        ' program, and they go into the PmtTag that way.
                        Dim ServiceName As String = Nothing, ProviderName As String = Nothing
                        Dim LCN As UShort = 0
                        Dim SourceId As UShort = 0
                        Dim MajorChanNumber As UShort = 0
                        Dim MinorChanNumber As UShort = 0
                        Dim ProgramNumberName As String = Nothing
                        Select Case OutputSW.OutputStream.Standard
                            Case DTVStandard.DVB
                                If OutputSW.OutputStream.SDT Is Nothing = False Then
                                    For Each service As MyClasses.DTVStream.DVBTables.SDT.ServiceDescriptionCls In OutputSW.OutputStream.SDT.Services
                                        If service.ServiceId = ProgramNumber Then
                                            ' The names come from the service's service descriptor,
                                            ' wherever it stands among the other descriptors.
                                            If service.Descriptors.OfType(Of ServiceDescriptor).Any Then
                                                Dim descSer As ServiceDescriptor = service.Descriptors.OfType(Of ServiceDescriptor).First
                                                ServiceName = descSer.ServiceName
                                                ProviderName = descSer.ServiceProviderName
                                                service.Tag = PMT
                                            End If
                                            Exit For
                                        End If
                                    Next
                                End If

                                ' Every transport stream and descriptor is scanned. Exit For only
                                ' leaves the inner service loop, so a later logical channel
                                ' descriptor that lists the same service overwrites LCN. The NIT
                                ' service entries are linked back to this PMT.
                                If OutputSW.OutputStream.NIT Is Nothing = False Then
                                    For Each TS As MyClasses.DTVStream.DVBTables.NIT.TransportStream In OutputSW.OutputStream.NIT.TransportStreams
                                        For Each descr As MyClasses.DTVStream.Descriptors.Descriptor In TS.Descriptors
                                            If TypeOf descr Is LogicalChannelDescriptor Then
                                                Dim LCD As LogicalChannelDescriptor = descr
                                                For Each serviceID As LogicalChannelDescriptor.Service In LCD.Services
                                                    If serviceID.ServiceId = ProgramNumber Then
                                                        LCN = serviceID.LogicalChannelNumber
                                                        serviceID.Tag = PMT
                                                        Exit For
                                                    End If
                                                Next
                                            ElseIf TypeOf descr Is ServiceListDescriptor Then
                                                Dim SLD As ServiceListDescriptor = descr
                                                For Each serviceID As ServiceListDescriptor.Service In SLD.Services
                                                    If serviceID.ServiceId = ProgramNumber Then
                                                        serviceID.Tag = PMT
                                                        Exit For
                                                    End If
                                                Next
                                            End If
                                        Next
                                    Next
                                End If

                                ' The original service name is read from the source input's SDT
                                ' under the pre-remap program number. It stays Nothing when no
                                ' input matched.
                                If SV IsNot Nothing Then
                                    If SV.InputStream.SDT Is Nothing = False Then
                                        For Each service As DVBTables.SDT.ServiceDescriptionCls In SV.InputStream.SDT.Services
                                            If service.ServiceId = IniProgramNumber Then
                                                For Each desc In service.Descriptors
                                                    If TypeOf desc Is ServiceDescriptor Then
                                                        ProgramNumberName = DirectCast(desc, ServiceDescriptor).ServiceName
                                                        Exit For
                                                    End If
                                                Next
                                                Exit For
                                            End If
                                        Next
                                    End If
                                End If
                            ' For ATSC the TVCT takes precedence; the CVCT is only searched when
                            ' the output has no TVCT.
                            Case DTVStandard.ATSC
                                If OutputSW.OutputStream.TVCT IsNot Nothing Then
                                    For Each channel As MyClasses.DTVStream.ATSCTables.TVCT.TVCTChannel In OutputSW.OutputStream.TVCT.Channels
                                        If channel.ProgramNumber = ProgramNumber Then
                                            ServiceName = channel.ShortName

                                            SourceId = channel.SourceId
                                            MajorChanNumber = channel.MajorChannelNumber
                                            MinorChanNumber = channel.MinorChannelNumber
                                            channel.Tag = PMT
                                            Exit For
                                        End If
                                    Next
                                ElseIf OutputSW.OutputStream.CVCT IsNot Nothing Then
                                    For Each channel As MyClasses.DTVStream.ATSCTables.CVCT.CVCTChannel In OutputSW.OutputStream.CVCT.Channels
                                        If channel.ProgramNumber = ProgramNumber Then
                                            ServiceName = channel.ShortName
                                            SourceId = channel.SourceId
                                            MajorChanNumber = channel.MajorChannelNumber
                                            MinorChanNumber = channel.MinorChannelNumber
                                            channel.Tag = PMT
                                            Exit For
                                        End If
                                    Next
                                End If
                        End Select
                        ' The PMT tag gathers everything found above. From is the input named by
                        ' the program-number remap.
                        PMT.Tag = New DTVStream.MPEGTables.PMT.PmtTag With {
                            .From = OriginalStreamName,
                                .LCN = LCN,
                                .SourceId = SourceId,
                                .MajorChannelNumber = MajorChanNumber,
                                .MinorChannelNumber = MinorChanNumber,
                                .OriginalProgramNumber = IniProgramNumber,
                                .OriginalServiceName = ProgramNumberName,
                                .ProviderName = ProviderName,
                                .ServiceName = ServiceName
                                }
                        ' Program-level ECM PIDs are traced through the remap of the program's own
                        ' input. A result of 8191, the MPEG-TS null PID, means no source, and then
                        ' rate and source PID stay unset.
                        If PMT.ContainsCrypted Then
                            For Each ECM As MyClasses.DTVStream.MPEGTables.PMT.ECM In PMT.ECMs
                                ECM.Tag = New DTVStream.MPEGTables.PMT.DefinitonTag
                                Dim ecmSourcePID As UShort = Remap(InputIndex).GetSourcePID(ECM.PID, True)
                                If ecmSourcePID <> 8191 Then
                                    ECM.Rate = SV.InputStream.Rates(ecmSourcePID)
                                    ECM.Tag.SourcePID = ecmSourcePID
                                End If
                                ' EMMs are matched to ECMs by CA system id through the CAT. An EMM
                                ' is tagged only once, by the first ECM that reaches it, so its
                                ' From names the first input that referenced it.
                                Dim EMM As DTVStream.MPEGTables.CAT.EMM = If(OutputSW.OutputStream.CAT Is Nothing, Nothing, OutputSW.OutputStream.CAT.AccessTable.GetBySystemId(ECM.CASystemId))
                                If EMM IsNot Nothing Then
                                    If EMM.Tag Is Nothing Then
                                        EMM.Tag = New DTVStream.MPEGTables.PMT.DefinitonTag
                                        Dim emmSourcePid As UShort = Remap(InputIndex).GetSourcePID(EMM.CA_PID, True)
                                        If emmSourcePid <> 8191 Then
                                            EMM.Rate = SV.InputStream.Rates(emmSourcePid)
                                            EMM.Tag.SourcePID = emmSourcePid
                                        End If
                                        EMM.Tag.From = OriginalStreamName
                                    End If
                                End If

                            Next
                        End If

                        ' Each elementary stream looks up its own source input, which may differ
                        ' from the program's input. SV is reassigned here, so the rates that
                        ' follow come from that stream's input. If no remap matches, the index
                        ' stays 0 and the name stays Nothing.
                        For Each pd As MyClasses.DTVStream.MPEGTables.PMT.ProgramDefinition In PMT.ProgramDefinitions
                            Dim CurrentInputIndex As Integer = 0
                            Dim CurrentInputName As String = Nothing
                            Dim somSourcePid As UShort = 0
                            For i As Integer = 0 To InputCount - 1
                                If Remap(i).IsTargetPidEnable(pd.ElementaryPID) Then
                                    CurrentInputIndex = i
                                    somSourcePid = Remap(i).GetSourcePID(pd.ElementaryPID, True)
                                    SV = GetInputSW(i)
                                    CurrentInputName = SV.InputStream.Tag
                                    Exit For
                                End If
                            Next

                            pd.Tag = New DTVStream.MPEGTables.PMT.DefinitonTag

                            ' From is set only for streams that come from a different input than
                            ' the program, so the view can show the exceptions.
                            If CurrentInputName <> OriginalStreamName Then
                                pd.Tag.From = CurrentInputName
                            End If

                            ' A source PID of 0 converts to False and is treated as not found, so
                            ' the rate and source PID are left unset.
                            If somSourcePid Then
                                pd.Tag.SourcePID = somSourcePid
                                pd.Rate = SV.InputStream.Rates(somSourcePid)
                            End If

                            ' Stream-level ECMs and their EMMs use the stream's own input, not the
                            ' program's.
                            If PMT.ContainsCrypted Then
                                For Each ECM As MyClasses.DTVStream.MPEGTables.PMT.ECM In pd.ECMs
                                    ECM.Tag = New DTVStream.MPEGTables.PMT.DefinitonTag

                                    Dim ecmSourcePID As UShort = Remap(CurrentInputIndex).GetSourcePID(ECM.PID, True)
                                    If ecmSourcePID <> 8191 Then
                                        ECM.Rate = SV.InputStream.Rates(ecmSourcePID)
                                        ECM.Tag.SourcePID = ecmSourcePID
                                    End If

                                    Dim EMM As DTVStream.MPEGTables.CAT.EMM = If(OutputSW.OutputStream.CAT Is Nothing, Nothing, OutputSW.OutputStream.CAT.AccessTable.GetBySystemId(ECM.CASystemId))
                                    If EMM IsNot Nothing Then
                                        If EMM.Tag Is Nothing Then
                                            EMM.Tag = New DTVStream.MPEGTables.PMT.DefinitonTag

                                            Dim emmSourcePid As UShort = Remap(CurrentInputIndex).GetSourcePID(EMM.CA_PID, True)
                                            If emmSourcePid <> 8191 Then
                                                EMM.Rate = SV.InputStream.Rates(emmSourcePid)
                                                EMM.Tag.SourcePID = emmSourcePid
                                            End If

                                            EMM.Tag.From = CurrentInputName
                                        End If
                                    End If
                                Next
                            End If
                        Next

                    End If
                Next

                ' A second pass links each program to its AIT packet. Table packets on PIDs 0 to
                ' 31 are skipped. A packet whose byte at offset 5 is not 0x02 (the MPEG PMT table
                ' id when the pointer field is 0) is taken as an AIT packet. When it sits on a
                ' program's elementary PID it becomes that program's AITPacket with a fixed rate
                ' of 836. The GoTo stops at the first match.
                For Each pack As MyClasses.DTVStream.Packet In TableOut
                    If pack.PID > 31 Then
                        If pack.Byte(5) <> &H2 Then 'AIT
                            For Each PMT As MyClasses.DTVStream.MPEGTables.PMT In OutputSW.OutputStream.PMTs
                                For Each pd As MyClasses.DTVStream.MPEGTables.PMT.ProgramDefinition In PMT.ProgramDefinitions
                                    If pd.ElementaryPID = pack.PID Then
                                        PMT.AITPacket = pack
                                        pd.Rate = 836
                                        GoTo NextPacket
                                    End If
                                Next
                            Next
                        End If
                    End If
NextPacket:
                Next
            End If

            ' Identifiers are copied from the exported stream only into tables marked as
            ' completed.
            If OutputSW.OutputStream.PAT IsNot Nothing AndAlso OutputSW.OutputStream.PAT.IsCompleted Then
                OutputSW.OutputStream.PAT.TransportStreamId = out.PAT.TransportStreamId
            End If
            Select Case out.Standard
                Case DTVStandard.DVB
                    If out.NIT IsNot Nothing Then
                        If out.NIT.IsCompleted Then
                            OutputSW.OutputStream.NIT.NetworkId = out.NIT.NetworkId
                            ' A transport stream entry is created when none exists, so index 0 can
                            ' be written.
                            If OutputSW.OutputStream.NIT.TransportStreams.Count = 0 Then
                                OutputSW.OutputStream.NIT.TransportStreams.Add(New MyClasses.DTVStream.DVBTables.NIT.TransportStream)
                            End If
                            OutputSW.OutputStream.NIT.TransportStreams(0).OriginalNetworkId = out.NIT.TransportStreams(0).OriginalNetworkId
                            OutputSW.OutputStream.NIT.TransportStreams(0).TransportStreamId = out.NIT.TransportStreams(0).TransportStreamId
                        End If
                    End If
                    If OutputSW.OutputStream.SDT IsNot Nothing AndAlso OutputSW.OutputStream.SDT.IsCompleted Then
                        OutputSW.OutputStream.SDT.TransportStreamId = out.SDT.TransportStreamId
                        OutputSW.OutputStream.SDT.OriginalNetworkId = out.SDT.OriginalNetworkId
                    End If
                Case DTVStandard.ATSC
                    If OutputSW.OutputStream.TVCT IsNot Nothing AndAlso OutputSW.OutputStream.TVCT.IsCompleted Then
                        OutputSW.OutputStream.TVCT.TransportStreamId = out.TVCT.TransportStreamId
                    ElseIf OutputSW.OutputStream.CVCT IsNot Nothing AndAlso OutputSW.OutputStream.CVCT.IsCompleted Then
                        OutputSW.OutputStream.CVCT.TransportStreamId = out.CVCT.TransportStreamId
                    End If
            End Select

            ' If every tagged EMM came from the same input, the CAT is tagged with that input and
            ' the per-EMM names are cleared, so the name shows once. For example, EMMs from A and
            ' A give a CAT tag of A. EMMs from A and B jump to mux and keep their own names. With
            ' no tagged EMMs the CAT tag becomes an empty string.
            If OutputSW.OutputStream.CAT IsNot Nothing AndAlso OutputSW.OutputStream.CAT.IsCompleted Then
                Dim InputName As String = ""
                For Each EMM As DTVStream.MPEGTables.CAT.EMM In OutputSW.OutputStream.CAT.AccessTable
                    If EMM.Tag IsNot Nothing AndAlso EMM.Tag.From <> InputName Then
                        If InputName = "" Then
                            InputName = EMM.Tag.From
                        Else
                            GoTo mux
                        End If
                    End If
                Next

                OutputSW.OutputStream.CAT.Tag = InputName

                For Each EMM As DTVStream.MPEGTables.CAT.EMM In OutputSW.OutputStream.CAT.AccessTable
                    If EMM.Tag IsNot Nothing Then
                        EMM.Tag.From = Nothing
                    End If
                Next
            End If
' Reached after the CAT step, or directly when the EMMs come from several inputs. The dialog is
' reset for the generic info download.
mux:
            dlgStatus.pct.Image = My.Resources.download
            dlgStatus.pBar.Style = ProgressBarStyle.Blocks
            dlgStatus.pBar.Maximum = 100
            dlgStatus.pBar.Value = 0
            dlgStatus.lbl.Text = "Retrieving TS output info ..."
            Application.DoEvents()

            ' Only the item at this fixed address is read. Bit value 2 marks EIT as present, and
            ' the EIT rate is set to the program count × 3072, so 4 PMTs give 12288.
            Dim dic As TSGenericInfoOut = DownloadTSGenericInfoOut(dlgStatus, False)
            If dic.Count Then
                For Each info As TSGenericInfoOut.InfoItem In dic
                    '' EIT rate
                    If info.Address = 2181060648UI Then
                        If info.Value And CUInt(2) Then
                            OutputSW.OutputStream.EITPresent = True
                            OutputSW.OutputStream.EITRate = OutputSW.OutputStream.PMTs.Count * 3072
                            OutputSW.Refresh(Nothing)
                        End If
                    End If
                Next
            End If
        End If

        ' Runs even when no table packets were downloaded. For each input, every PID the remap
        ' sends to the output whose target PID is absent from the output gets the input's ghosts
        ' on that source PID copied under the target PID, tagged with the input name. The loop
        ' covers 32 to 8190, so it ends when the UShort reaches 8191 and never overflows.
        For i As Integer = 0 To InputCount - 1
            Dim pidct As UShort = 32 'start from 32 because first pid value = 31 contains SI tables 
            While pidct <= 8190
                If Remap(i)(pidct).EnablePacketOut Then
                    Dim targetPID As UShort = Remap(i)(pidct).PID
                    If OutputSW.OutputStream.IsPIDPresent(targetPID) = False Then
                        For Each g As DTVStream.Ghost In GetInputSW(i).InputStream.Ghosts
                            If g.PID = pidct Then
                                Dim newGhost As New DTVStream.Ghost(targetPID, g.Rate)
                                newGhost.Tag = GetInputSW(i).InputStream.Tag
                                OutputSW.OutputStream.Ghosts.Add(newGhost)
                            End If
                        Next
                    End If
                End If
                pidct += CUShort(1)
            End While
        Next

        ' The view and the rates show the labels, rates and ghosts set above.
        OutputSW.Refresh(Nothing)
        ' The rates are recomputed after all the rate assignments above.
        RefreshRates()
        ' The From column is sized only when the view has nodes to measure.
        If OutputSW.Nodes.Count Then
            OutputSW.PerformeAutoSizeOfColumn(OutputStreamView.FromColumnIndex)
        End If
    End Sub

#End Region

End Class
