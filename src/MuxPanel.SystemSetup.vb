' Prepares the mux panel from what the frame reports. SetSystem pauses remote menu acquisition and
' marks every input tab for re-reading. On the first pass only, it also reads the mux manager
' version and output rate, picks ATSC or DVB, and retrieves the current output. It then seeds the
' output-table panels from that output, and acquisition is restarted at the end.
' RemoveEnableFromRemapTableForUnusedPids prunes one input's remap table against the output
' stream's PMTs, CAT and ghosts.
Imports MyClasses

Partial Public Class MuxPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' For one input's remap table, turns off packet output for each PID that no output PMT, EMM
    ''' or ghost uses, or whose tag points at another input.
    ''' </summary>
    Private Sub RemoveEnableFromRemapTableForUnusedPids(ByVal InputIndex As Integer)
        ' All 8192 entries (0 through &H1FFF) are visited, but only those with packet output on
        ' are searched; the entry's PID field, not the index, is what gets looked up.
        For i As Integer = 0 To &H1FFF
            Dim PidFound As Boolean = False
            Dim CustomTag As String = Nothing

            If Remap(InputIndex)(i).EnablePacketOut Then
                Dim PID As UInt16 = Remap(InputIndex)(i).PID
                ' Search order per PMT is PCR, elementary PIDs, their CA descriptors, then ECMs;
                ' after all PMTs come CAT EMMs, then ghosts. An element's own Tag.From is used,
                ' falling back to the PMT's when empty.
                For Each PMT As DTVStream.MPEGTables.PMT In OutputSW.OutputStream.PMTs
                    If PMT.PCR.PID = PID Then
                        PidFound = True
                        If String.IsNullOrEmpty(PMT.PCR.Tag.From) Then
                            CustomTag = PMT.Tag.From
                        Else
                            CustomTag = PMT.PCR.Tag.From
                        End If
                        ' GoTo leaves every nested loop at the first match, so a PID shared by two
                        ' PMTs takes its tag from the first PMT listed.
                        GoTo PidSearchDone
                    End If

                    For Each PD As DTVStream.MPEGTables.PMT.ProgramDefinition In PMT.ProgramDefinitions
                        If PD.ElementaryPID = PID Then
                            PidFound = True
                            If String.IsNullOrEmpty(PD.Tag.From) Then
                                CustomTag = PMT.Tag.From
                            Else
                                CustomTag = PD.Tag.From
                            End If
                            GoTo PidSearchDone
                        End If

                        ' A CA descriptor match always takes the owning PMT's tag, never the
                        ' descriptor's.
                        Dim cad As DTVStream.Descriptors.ConditionalAccessDescriptor
                        For Each Descriptor As DTVStream.Descriptors.Descriptor In PD.Descriptors
                            If TypeOf Descriptor Is DTVStream.Descriptors.ConditionalAccessDescriptor Then
                                cad = Descriptor
                                If cad.CA_PID = PID Then
                                    PidFound = True
                                    CustomTag = PMT.Tag.From
                                    GoTo PidSearchDone
                                End If
                            End If
                        Next
                    Next

                    For Each ECM As DTVStream.MPEGTables.PMT.ECM In PMT.ECMs
                        If ECM.PID = PID Then
                            PidFound = True
                            If String.IsNullOrEmpty(ECM.Tag.From) Then
                                CustomTag = PMT.Tag.From
                            Else
                                CustomTag = ECM.Tag.From
                            End If
                            GoTo PidSearchDone
                        End If
                    Next
                Next

                If OutputSW.OutputStream.CAT IsNot Nothing Then
                For Each EMM As DTVStream.MPEGTables.CAT.EMM In OutputSW.OutputStream.CAT.AccessTable
                    If EMM.CA_PID = PID Then
                        PidFound = True
                        ' An EMM without a tag leaves CustomTag Nothing, so the input check below
                        ' is skipped for it.
                        If EMM.Tag IsNot Nothing Then CustomTag = EMM.Tag.From
                        GoTo PidSearchDone
                    End If
                Next
                End If

                For Each Ghost As DTVStream.Ghost In OutputSW.OutputStream.Ghosts
                    If Ghost.PID = PID Then
                        PidFound = True
                        CustomTag = Ghost.Tag
                        GoTo PidSearchDone
                    End If
                Next

PidSearchDone:
                ' A PID that nothing in the output uses loses its packet output.
                If Not PidFound Then
                    Remap(InputIndex)(i).EnablePacketOut = False
                End If

                ' A used PID is still disabled when its tag resolves to another input, e.g. a tag
                ' whose GetIndexOfInput gives 3 while input 1 is being pruned.
                If Not String.IsNullOrEmpty(CustomTag) Then
                    If GetIndexOfInput(CustomTag) <> InputIndex Then
                        Remap(InputIndex)(i).EnablePacketOut = False
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub SetStandard(ByVal Standard As DTVStream.DTVStandard)
        ' Six input switches (0 through 5) are set regardless of InputCount.
        For i As Integer = 0 To 5
            GetInputSW(i).Standard = Standard
        Next
        OutputSW.Standard = Standard

        ' LCN and provider editing exist only for DVB; source id and major/minor channel editing
        ' only for ATSC.
        tsbEditLCN.Visible = Standard = DTVStream.DTVStandard.DVB
        tsbEditSourceId.Visible = Standard = DTVStream.DTVStandard.ATSC
        tsbEditMjrChannel.Visible = Standard = DTVStream.DTVStandard.ATSC
        tsbEditMnrChannel.Visible = Standard = DTVStream.DTVStandard.ATSC

        ' Any other standard leaves the tooltip as it was.
        Select Case Standard
            Case DTVStream.DTVStandard.DVB
                tsbEditService.ToolTipText = "Edit Service Name value"
            Case DTVStream.DTVStandard.ATSC ' ATSC
                tsbEditService.ToolTipText = "Edit Short Name value"
        End Select
        tsbEditProvider.Visible = Standard = DTVStream.DTVStandard.DVB
    End Sub

    Private Sub GetMuxManagerVersion()
        Dim VersionFileContents() As Byte
        Dim VersionNumbers As String
        Dim VersionByLine As String()
        Dim MainVersion As String
        Dim counter As Integer

        ' Each downloaded byte becomes one character through Chr.
        VersionFileContents = MFR.DownloadFile("/mnt/slot" & _ParentSlotPanel.BoardLocation & "/version")
        VersionNumbers = ""
        For Each Letter As Byte In VersionFileContents
            VersionNumbers += Chr(Letter)
        Next

        ' Trailing empty lines are skipped from the end, so the last non-empty line is used; a
        ' file with no such line ends in an exception, which SetSystem turns into version 0.0.
        VersionByLine = VersionNumbers.Split(vbLf)
        counter = VersionByLine.Length - 1
        Do While VersionByLine(counter).Length = 0
            counter -= 1
        Loop
        ' The line's first space-separated word loses its first four characters and has
        ' underscores turned into dots, e.g. "xxxx1_2_3" gives "1.2.3".
        MainVersion = VersionByLine(counter).Split(" ")(0)
        MainVersion = MainVersion.Substring(4).Replace("_", ".")
        MuxManagerVersion = New FirmwareRevision(MainVersion)
    End Sub


    ''' <summary>
    ''' Called when the slot's menu is refreshed. Every input is read again from the frame; the first
    ''' call also reads the mux manager version, the output rate and the current output.
    ''' </summary>
    Public Sub SetSystem()
        ' The panel has the frame's sessions while it reads: the remote menu acquisition waits.
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
        For i As Integer = 0 To InputCount - 1
            ' Both flags are set on each tab before RefreshInputs runs for this pass.
            CType(TabStrip1.Items(i).Tag, InputTag).GoodInput = True
            CType(TabStrip1.Items(i).Tag, InputTag).RefreshInput = True
        Next
        If Not _FirstLoopCompleted Then
            Try
                GetMuxManagerVersion()
            Catch ex As Exception
                ' Any failure while reading the version leaves a 0.0 revision, so later version
                ' checks still have a value.
                MuxManagerVersion = New FirmwareRevision("0.0")
            End Try
            lblMuxManagerVersion.Text = "Mux Manager " & MuxManagerVersion.ToString()
            Dim rate = MFR.GetBoard(_ParentSlotPanel.BoardLocation).Variables.Find(Function(v) v.Name = "Output Rate")
            ' A missing "Output Rate" variable shows "0"; leading '!' characters are trimmed, so
            ' "!20" shows "20 Mb/s".
            txtOutputRate.Text = If(rate Is Nothing, "0", rate.CurrentValue.TrimStart("!"c)) & " Mb/s"
        End If
        ' RefreshOutputRates is raised before RefreshInputs.
        RefreshOutputRates = True
        RefreshInputs()
        ' Encoder boards: the encoder's service follows its menu (PIDs, rates) once the first settings are kept.
        If _FirstLoopCompleted AndAlso FirstConnectionEncModes.Count > 0 Then
            ' Runs only on later passes and only once encoder modes from the first connection were
            ' kept.
            VerifyIfPIdsOfEncodersAreChanged(GetEncodersSetting())
            RefreshRatesOfEncodersPMTs(GetEncodersSetting())
        End If
        ' The standard is chosen only after RefreshInputs has run for this pass.
        If Not _FirstLoopCompleted Then
            _FirstLoopCompleted = True
            ' ATSC when an input carries ATSC tables, DVB otherwise.
            Dim Atsc As Boolean = Enumerable.Range(0, InputCount).Any(Function(i) GetInputSW(i).InputStream.MGT IsNot Nothing)
            SetStandard(If(Atsc, DTVStream.DTVStandard.ATSC, DTVStream.DTVStandard.DVB))
            ' The status dialog stays shown, owned by this control, while RetrieveOutput runs.
            ' SetOutTablesFromOutput comes after it because it reads OutputSW.OutputStream.
            dlgStatus = New dlgStatus
            dlgStatus.Show(Me)
            RetrieveOutput(dlgStatus, Nothing)
            dlgStatus.Close()
            SetOutTablesFromOutput()
            ' The toolbars work on the inputs and the output read back.
            tstInputs.Enabled = True
            ' The output toolbar stays disabled in read-only mode.
            tstOutput.Enabled = Not _ReadOnly
        End If
        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
    End Sub

    ''' <summary>The output-table panels start from the output and the delivery file read from the frame.</summary>
    Private Sub SetOutTablesFromOutput()
        Dim Out As DTVStream.OutputStream = OutputSW.OutputStream
        ' With both a TVCT and a CVCT, the CVCT line runs second, so cable and its stream id win;
        ' the DVB panel is left untouched for ATSC.
        If OutputSW.Standard = DTVStream.DTVStandard.ATSC Then
            If Out.TVCT IsNot Nothing Then pnlAtscOutTables.SystemType = AtscOutputTables.SystemTypes.Terrestrial : pnlAtscOutTables.TransportStreamId = Out.TVCT.TransportStreamId
            If Out.CVCT IsNot Nothing Then pnlAtscOutTables.SystemType = AtscOutputTables.SystemTypes.Cable : pnlAtscOutTables.TransportStreamId = Out.CVCT.TransportStreamId
            Exit Sub
        End If
        ' After Reset, an Undefined delivery type leaves the system type as Reset made it, and the
        ' NIT may still set it.
        pnlDvbOutTables.Reset()
        If DeliveryType <> MuxDeliveryType.Undefined Then pnlDvbOutTables.SystemType = DeliveryType
        pnlDvbOutTables.SetCountry(CountryCode)
        If Out.NIT IsNot Nothing Then pnlDvbOutTables.SetPhysicalFromTable(Out.NIT)
        ' With no system type known, the network and stream ids are left unset.
        If pnlDvbOutTables.SystemType = DvbOutputTables.SystemTypes.NotYetDefined Then Exit Sub
        pnlDvbOutTables.GenerateNIT = Out.NIT IsNot Nothing AndAlso Out.NIT.IsCompleted
        ' Only a completed NIT supplies the network id, and only a completed SDT the original
        ' network id; otherwise both use OnlyPatOrigNetworkId.
        pnlDvbOutTables.NetworkId = If(pnlDvbOutTables.GenerateNIT, Out.NIT.NetworkId, OnlyPatOrigNetworkId)
        pnlDvbOutTables.OriginalNetworkId = If(Out.SDT IsNot Nothing AndAlso Out.SDT.IsCompleted, Out.SDT.OriginalNetworkId, OnlyPatOrigNetworkId)
        ' Without a PAT the transport stream id keeps its value from Reset.
        If Out.PAT IsNot Nothing Then pnlDvbOutTables.TransportStreamId = Out.PAT.TransportStreamId
    End Sub

End Class
