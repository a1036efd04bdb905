' Runs the output-stream toolbar of the mux panel. Its handlers collapse or expand services, sort,
' show details, drop a whole service, attach an AIT packet loaded from a file, and drop a single
' PCR, elementary stream or unreferenced stream. Removals first collect (PID, input name) pairs
' that no other output service still carries. For each such pair they then turn packet output off
' in that input's Remap table and reset its output PID to the source PID. The handlers finish by
' recomputing rates, and several re-run OutputSW_ItemActivate and VerifyApplyButton so the toolbar
' follows the new state.
Imports System.IO
Imports MyClasses.DTVStream
Imports MyClasses.DTVStream.MPEGTables
Imports MyControls.TreeListView
Imports MyControls.StreamView
Imports MyControls
Imports Nexus.Windows.Forms
Imports SyremexServiceManager
Imports SyremexServiceManager.Utils
Imports MyClasses.DTVStream.Descriptors
Imports MyClasses.DTVStream.DVBTables
Imports MyClasses.DTVStream.ATSCTables

Partial Public Class MuxPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The button's Tag holds a Boolean: True means the next click collapses. Each branch flips
    ''' Tag, image and tooltip together, so the button toggles between the two actions.
    ''' </summary>
    Private Sub tsbOutputCollapsePMTs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbOutputCollapsePMTs.Click

        If tsbOutputCollapsePMTs.Tag Then
            ' Returns early on an empty tree or a PAT node with no children; the Nodes("PAT")
            ' lookup runs only once the tree has nodes.
            If OutputSW.Nodes.Count = 0 OrElse OutputSW.Nodes("PAT").Nodes.Count = 0 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' DoEvents lets the wait cursor paint before the collapse loop runs.
            Application.DoEvents()

            For Each Pmt As TreeListNode In OutputSW.Nodes("PAT").Nodes
                Pmt.Collapse()
            Next

            Me.Cursor = Cursors.Default
            RefreshRates()

            tsbOutputCollapsePMTs.Image = My.Resources.expandall
            tsbOutputCollapsePMTs.ToolTipText = "Expand All PMTs"
            tsbOutputCollapsePMTs.Tag = False
        Else
            Me.Cursor = Cursors.WaitCursor
            ' Expanding goes through ExpandPAT instead of expanding each node, and unlike the
            ' collapse branch it has no early exit on an empty tree.
            OutputSW.ExpandPAT()
            RefreshRates()
            Me.Cursor = Cursors.Default

            tsbOutputCollapsePMTs.Image = My.Resources.collapseall
            tsbOutputCollapsePMTs.ToolTipText = "Collapse All PMTs"
            tsbOutputCollapsePMTs.Tag = True

        End If


    End Sub

    Private Sub tsbOutputPidAscending_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbOutputPidAscending.Click


        ' Setting Sorting only chooses the order; Sort has to be called to apply it, and rates are
        ' refreshed after every change to the tree's layout.
        OutputSW.Sorting = OutputStreamView.SortOrdering.AscendingPIDsPAT
        OutputSW.Sort()
        RefreshRates()

    End Sub

    Private Sub tsbOutputProgAscending_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbOutputProgAscending.Click

        OutputSW.Sorting = OutputStreamView.SortOrdering.AscendingProgNumbersPAT
        OutputSW.Sort()
        RefreshRates()

    End Sub


    Private Sub chkOutputShowDetails_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOutputShowDetails.CheckedChanged
        If chkOutputShowDetails.Checked Then
            OutputSW.ShowDetailsColumn = True
            chkOutputShowDetails.ToolTipText = "Hide Details column"
        ElseIf Not chkOutputShowDetails.Checked Then
            OutputSW.ShowDetailsColumn = False
            chkOutputShowDetails.ToolTipText = "Show Details column"
        End If
    End Sub

    Private Sub tsbRemovePMT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRemovePMT.Click
        ' A modal box clears the tree's selection under Mono: it is taken before and given back.
        Dim Selected As List(Of Object) = OutputSW.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Tag).ToList
        If MsgBox("Selected service will be removed from the output stream." & vbNewLine & "Continue?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Selection is restored by comparing each item's Tag with the saved list, and the
            ' button stays disabled until something is selected again.
            For Each i As ListViewItem In OutputSW.Items : i.Selected = Selected.Contains(i.Tag) : Next
            tsbRemovePMT.Enabled = False

            If OutputSW.SelectedItems.Count = 0 Then Exit Sub
            Dim selectedPmt As PMT = OutputSW.SelectedItem


            ' pidsToCheck collects (PID, input) pairs that other services still carry. A pair
            ' found here must not be switched off in Remap.
            Dim pidsToCheck As New List(Of KeyValuePair(Of UShort, String))
            For Each pmtDef As PMT.ProgramDefinition In selectedPmt.ProgramDefinitions
                Dim pesPid As UShort = pmtDef.ElementaryPID


                Dim InputFrom As String
                ' A stream with no input of its own is attributed to its service's input.
                If pmtDef.Tag IsNot Nothing AndAlso pmtDef.Tag.From IsNot Nothing Then
                    InputFrom = pmtDef.Tag.From
                Else
                    InputFrom = selectedPmt.Tag.From
                End If


                'Check if other services contain the same PID from the same input.
                For Each otherPMT As PMT In OutputSW.OutputStream.PMTs
                    If otherPMT Is selectedPmt Then Continue For
                    ' Other services are matched by PID first and then by input, so the same PID
                    ' from two inputs counts as two streams. For example, PID 101 from "ASI 1" in
                    ' another service protects PID 101 from "ASI 1", but not from "ASI 2".
                    Dim tmpPmtDef As PMT.ProgramDefinition = otherPMT.ProgramDefinitions.GetByPID(pesPid)
                    If tmpPmtDef Is Nothing Then Continue For


                    Dim otherFrom As String = tmpPmtDef.Tag.From
                    If otherFrom Is Nothing Then otherFrom = otherPMT.Tag.From

                    If otherFrom = InputFrom Then
                        Dim searchKeyValue = New KeyValuePair(Of UShort, String)(tmpPmtDef.ElementaryPID, otherFrom)
                        pidsToCheck.Add(searchKeyValue)
                    End If
                Next
            Next

            Dim pnrFrom As String
            If selectedPmt.Tag IsNot Nothing AndAlso selectedPmt.Tag.From IsNot Nothing Then
                pnrFrom = selectedPmt.Tag.From
            End If


            Dim RemovedPidsAndInputs As New List(Of KeyValuePair(Of UShort, String))

            'get index of pmt to remove
            Dim RemovedPMTIndex As Integer = OutputSW.OutputStream.PMTs.IndexOf(selectedPmt)
            'if we are in "expand all pmt mode" , remove associated line in PAT too
            If RemovedPMTIndex = -1 Then
                ' When the service is not in the PMTs list, the selected row is treated as a PAT
                ' association row. Its column 0 holds the PMT PID and column 1 the program number.
                ' Only that PAT entry is removed here; Remap is left untouched.
                Dim tnlvSelected As TreeListNode = OutputSW.SelectedItems.Item(0)

                RemovedPMTIndex = tnlvSelected.Index

                Dim ProgramNumber As UShort = CType(tnlvSelected.SubItems.Item(1).Text, UShort)
                Dim ProgramPid As UShort = CType(tnlvSelected.SubItems.Item(0).Text, UShort)

                ' The association is narrowed by program number and then by PID, and the first
                ' match is removed.
                Dim Assocfound = OutputSW.OutputStream.PAT.AssociationTable.GetByProgramNumber(ProgramNumber).GetByPID(ProgramPid)
                OutputSW.OutputStream.PAT.AssociationTable.Remove(Assocfound(0))


                OutputSW.Refresh()
            Else

                'add new input/pid to pid check list
                For Each pmtDef As PMT.ProgramDefinition In selectedPmt.ProgramDefinitions
                    Dim InputFrom As String
                    If pmtDef.Tag IsNot Nothing AndAlso pmtDef.Tag.From IsNot Nothing Then
                        InputFrom = pmtDef.Tag.From
                    Else
                        InputFrom = selectedPmt.Tag.From
                    End If
                    ' Streams whose input cannot be resolved are skipped, so they are never marked
                    ' for disabling.
                    If InputFrom Is Nothing Then Continue For

                    Dim searchKeyValue = New KeyValuePair(Of UShort, String)(pmtDef.ElementaryPID, InputFrom)

                    'PID from input not present in other services. Prepare to remove it.
                    If Not pidsToCheck.Contains(searchKeyValue) Then
                        RemovedPidsAndInputs.Add(searchKeyValue)
                    End If

                    'PID not present in other services. Prepare to remove it.
                    For Each emEcm As PMT.ECM In pmtDef.ECMs
                        ' ECM PIDs listed under a stream are attributed to that stream's input.
                        searchKeyValue = New KeyValuePair(Of UShort, String)(emEcm.PID, InputFrom)
                        If Not pidsToCheck.Contains(searchKeyValue) AndAlso Not RemovedPidsAndInputs.Contains(searchKeyValue) Then
                            RemovedPidsAndInputs.Add(searchKeyValue)
                        End If
                    Next
                Next


                Dim pcrFrom As String
                ' The PCR's input is resolved like a stream's: its own Tag first, then the
                ' service's.
                If selectedPmt.PCR.Tag IsNot Nothing AndAlso selectedPmt.PCR.Tag.From IsNot Nothing Then
                    pcrFrom = selectedPmt.PCR.Tag.From
                Else
                    pcrFrom = selectedPmt.Tag.From
                End If
                If pcrFrom IsNot Nothing Then
                    Dim searchKeyValue = New KeyValuePair(Of UShort, String)(selectedPmt.PCR.PID, pcrFrom)

                    'PID from input not present in other services. Prepare to remove it.
                    If Not pidsToCheck.Contains(searchKeyValue) AndAlso Not RemovedPidsAndInputs.Contains(searchKeyValue) Then
                        RemovedPidsAndInputs.Add(searchKeyValue)
                    End If
                End If

                ' Service-level ECMs are examined only when the service reports encrypted content.
                If selectedPmt.ContainsCrypted Then
                    'check crypted pids.
                    For Each emEcm As PMT.ECM In selectedPmt.ECMs
                        Dim InputFrom As String
                        If emEcm.Tag IsNot Nothing AndAlso emEcm.Tag.From IsNot Nothing Then
                            InputFrom = emEcm.Tag.From
                        Else
                            InputFrom = selectedPmt.Tag.From
                        End If


                        Dim searchKeyValue = New KeyValuePair(Of UShort, String)(emEcm.PID, InputFrom)


                        If Not pidsToCheck.Contains(searchKeyValue) AndAlso Not RemovedPidsAndInputs.Contains(searchKeyValue) Then
                            RemovedPidsAndInputs.Add(searchKeyValue)
                        End If
                    Next
                End If


                If selectedPmt.Tag.From IsNot Nothing Then
                    Dim InputIndex As Integer = GetIndexOfInput(selectedPmt.Tag.From)
                    ' By its output number: a clone shares its source number with the original.
                    Dim PNRItem As PNRemapItem = PNRemap(InputIndex).GetItemByTarget(selectedPmt.ProgramNumber)
                    If PNRItem IsNot Nothing Then PNRemap(InputIndex).Remove(PNRItem)

                    ' An LCN of 0 means the service has no LCN, so no LCN remap entry is looked
                    ' up.
                    If selectedPmt.Tag.LCN <> 0 Then
                        Dim LCNRItem As LCNRemapItem = LCNRemap(InputIndex).GetItemByTarget(selectedPmt.Tag.LCN)
                        LCNRemap(InputIndex).Remove(LCNRItem)
                    End If
                End If


                If OutputSW.OutputStream.CAT IsNot Nothing Then
                    ' The loop runs backwards because RemoveAt(i) shifts the later entries; a
                    ' forward loop would skip the entry after each removal.
                    For i As Integer = OutputSW.OutputStream.CAT.AccessTable.Count - 1 To 0 Step -1
                        Dim EMM = OutputSW.OutputStream.CAT.AccessTable.Item(i)
                        ' An EMM entry belongs to this service when the ECM found for its CA
                        ' system id has this PMT as its parent. Its CA_PID is then marked for
                        ' disabling and the entry leaves the CAT.
                        If OutputSW.OutputStream.GetAllECMs.GetBySystemId(EMM.CASystemId).ParentPMT Is selectedPmt Then
                            Dim InputFrom As String
                            If EMM.Tag IsNot Nothing AndAlso EMM.Tag.From IsNot Nothing Then
                                InputFrom = EMM.Tag.From
                            Else
                                InputFrom = selectedPmt.Tag.From
                            End If

                            Dim searchKeyValue = New KeyValuePair(Of UShort, String)(EMM.CA_PID, InputFrom)


                            If Not pidsToCheck.Contains(searchKeyValue) AndAlso Not RemovedPidsAndInputs.Contains(searchKeyValue) Then
                                RemovedPidsAndInputs.Add(searchKeyValue)
                            End If

                            OutputSW.OutputStream.CAT.AccessTable.RemoveAt(i)
                        End If
                    Next
                End If

                ' The service leaves the view only after every pair has been gathered from
                ' selectedPmt, and RemovedPMTIndex was taken before this removal.
                OutputSW.RemoveSelectedPMT()

                ' The chart and rate list are only touched when the chart has more than two items,
                ' and any exception thrown while updating them is ignored.
                If PieChart1.Items.Count > 2 Then
                    Try

                        For Each pci As PieChartItem In PieChart1.Items
                            If pci.Tag Is selectedPmt Then
                                PieChart1.Items.Remove(pci)
                            End If
                        Next

                        ' The rate row is removed at the service's former position in the PMTs
                        ' list.
                        OutRatesCtrl1.RemoveAt(RemovedPMTIndex)

                    Catch ex As Exception

                    End Try
                End If
                RefreshRates()
                SetMaxRates()

                For Each itm In RemovedPidsAndInputs
                    'remove this kind(pid/input) of removed element
                    Dim InputIndex As Integer
                    Dim RemapKeyPid As UShort

                    InputIndex = GetIndexOfInput(itm.Value)
                    ' Each pair's PID is an output PID, and GetSourcePID maps it back to the
                    ' source PID that keys Remap. For example, source PID 300 output as 1300 gives
                    ' pair (1300, "ASI 1"), which resolves to entry 300. That entry stops output,
                    ' and its PID is set back to 300.
                    RemapKeyPid = Remap(InputIndex).GetSourcePID(itm.Key, True)
                    Remap(InputIndex).Item(RemapKeyPid).EnablePacketOut = False
                    Remap(InputIndex).Item(RemapKeyPid).PID = RemapKeyPid
                Next
                ' The input rate handler is re-run with ASI1InputSW as sender once Remap has
                ' changed.
                InputSW_RateChanged(ASI1InputSW)

                Select Case OutputSW.Standard
                    Case DTVStandard.DVB
                        'Remove the first transport stream entry of the NIT if it holds no service list or logical channel descriptor.
                        If OutputSW.OutputStream.NIT IsNot Nothing AndAlso OutputSW.OutputStream.NIT.TransportStreams.Count > 0 Then
                            ' The flag starts False, and any ServiceListDescriptor or
                            ' LogicalChannelDescriptor sets it; only the first transport stream
                            ' entry is examined.
                            Dim containsServiceDescriptors As Boolean
                            For Each descriptor As Descriptor In OutputSW.OutputStream.NIT.TransportStreams.Item(0).Descriptors
                                If TypeOf descriptor Is ServiceListDescriptor OrElse TypeOf descriptor Is LogicalChannelDescriptor Then
                                    containsServiceDescriptors = True

                                End If

                            Next
                            If Not containsServiceDescriptors Then OutputSW.OutputStream.NIT.TransportStreams.RemoveAt(0)
                            OutputSW.Refresh()

                        End If

                    ' For ATSC output nothing further is adjusted.
                    Case DTVStandard.ATSC
                End Select


                If OutputSW.OutputStream.PMTs.Count = 0 Then
                    'When removing the last PMT, reset NIT also.
                    OutputSW.OutputStream.NIT = New NIT()

                    OutputSW.Refresh()
                End If
            End If


            ' Re-running item activation updates the toolbar for whatever is selected after the
            ' removal.
            OutputSW_ItemActivate(OutputSW, EventArgs.Empty)
            VerifyApplyButton()

        End If

    End Sub

    Private Sub tsbAddAIT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAddAIT.Click
        ' The selection is saved here as in the service removal, because the password dialog is
        ' modal too.
        Dim Selected As List(Of Object) = OutputSW.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Tag).ToList
        If dlgPassword.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        For Each i As ListViewItem In OutputSW.Items : i.Selected = Selected.Contains(i.Tag) : Next
        ' The password is checked only after the selection is restored; a wrong one exits with
        ' nothing changed.
        If dlgPassword.txtPassword.Text <> AitPassword Then
            MsgBox("Wrong password.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If OutputSW.SelectedItems.Count = 0 Then Exit Sub

        Dim selectedPmt As PMT = OutputSW.SelectedItem

        ' -1 means the service has no AIT yet; otherwise it holds the old AIT PID, so that stream
        ' entry can be replaced.
        Dim oldPidPtr As Integer = -1
        If selectedPmt.AITPacket IsNot Nothing Then
            oldPidPtr = selectedPmt.AITPacket.PID

            If MsgBox("Selected PMT has already a AIT associated." & vbNewLine & "Continue anyway?", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If


        Using ofd As New OpenFileDialog
            If ofd.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' The buffer holds 188 bytes, indices 0 to 187, which is one transport stream packet.
            Dim Buffer(187) As Byte
            Dim ff As New FileInfo(ofd.FileName)

            Dim pmtDef As PMT.ProgramDefinition

            If ff.Extension = ".txt" Then

                ' A .txt file must be 376 bytes long: two hex characters for each of the 188
                ' packet bytes.
                If ff.Length <> 376 Then
                    MsgBox("File size is not valid.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

                Dim txt As String
                Try
                    txt = File.ReadAllText(ofd.FileName)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    Exit Sub
                End Try

                Dim index As Integer = 0
                For j As Integer = 0 To Buffer.Length - 1
                    Try
                        ' Byte j is parsed from the two hex characters at offset 2*j; for example,
                        ' "4A" gives 74, and any non-hex pair ends the handler with a message.
                        Buffer(j) = Convert.ToByte(txt.Substring(index, 2), 16)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                        Exit Sub
                    End Try
                    index += 2
                Next

            Else
                If ff.Length <> 188 Then
                    MsgBox("File size is not valid.", MsgBoxStyle.Exclamation)
                    Exit Sub
                Else
                    Try
                        ' ReadAllBytes replaces the buffer, and its length was already checked to
                        ' be 188.
                        Buffer = File.ReadAllBytes(ofd.FileName)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                        Exit Sub
                    End Try
                End If
            End If

            Try
                ' If the packet cannot be built, AITPacket is never assigned, so the old AIT and
                ' its stream entry stay in place.
                selectedPmt.AITPacket = New Packet(Buffer)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try


            If oldPidPtr <> -1 Then
                ' The old AIT stream entry is removed by its PID before the new one is added, so
                ' the service never lists two AIT entries.
                selectedPmt.ProgramDefinitions.RemoveByPID(oldPidPtr)
            End If

            pmtDef = New PMT.ProgramDefinition


            ' The new entry takes its PID from the loaded packet's header, so the AIT PID is
            ' whatever the file carries.
            pmtDef.ElementaryPID = selectedPmt.AITPacket.PID
            pmtDef.StreamType = 5


            pmtDef.Descriptors.Add(New ApplicationSignallingDescriptor())

            pmtDef.Rate = 836

            selectedPmt.ProgramDefinitions.Add(pmtDef)

            OutputSW.Refresh()

            RefreshRates()
            VerifyApplyButton()
        End Using
    End Sub

    Private Sub tsbRemoveElementaryStream_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRemoveElementaryStream.Click
        ' Any edit still open in the view is ended before the selection is inspected.
        If OutputSW.EditedObject IsNot Nothing Then OutputSW.EditedObject.EndEdit(True)


        ' Three kinds of selection are handled: a PCR, an elementary stream or an unreferenced
        ' stream. Anything else falls through to the common refresh at the end.
        If TypeOf OutputSW.SelectedItem Is PMT.ProgramClockReference Then
            Dim pcr As PMT.ProgramClockReference = OutputSW.SelectedItem
            If pcr Is Nothing Then Exit Sub
            Dim pmtName As String

            If pcr.ParentPMT.Tag.ServiceName IsNot Nothing Then
                pmtName = pcr.ParentPMT.Tag.ServiceName
            Else
                pmtName = "Prog. " & pcr.ParentPMT.ProgramNumber
            End If

            If MsgBox("Selected PCR will be removed from " & pmtName & "." & vbNewLine & "Are you sure?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub


            ' A PCR with no input of its own comes from its service's input.
            Dim inputName As String = If(pcr.Tag.From, pcr.ParentPMT.Tag.From)
            Dim pidPtr As UShort = pcr.PID
            ' The PCR is not removed; its PID becomes 0, and the old value kept in pidPtr drives
            ' the check that follows.
            pcr.PID = 0


            Dim pcrStillUsed As Boolean = False
            For Each otherPMT As PMT In OutputSW.OutputStream.PMTs
                ' Because the PID was zeroed first, the parent service cannot match itself unless
                ' the old PID was 0. Another service keeps the PCR alive when it has the same PCR
                ' PID and either its own input or its PCR's input matches.
                If otherPMT.PCR.PID = pidPtr And (otherPMT.Tag.From IsNot Nothing AndAlso otherPMT.Tag.From = inputName Or otherPMT.PCR.Tag IsNot Nothing AndAlso otherPMT.PCR.Tag.From = inputName) Then
                    pcrStillUsed = True
                    Exit For
                End If
            Next


            If Not pcrStillUsed Then
                Dim tsbRemapName As String = "tsb" & inputName.Replace(" ", "")
                ' The input's index is the position of its tab, keyed "tsb" plus the input name
                ' without spaces; for example, "ASI 1" becomes "tsbASI1".
                Dim index As Integer = TabStrip1.Items.IndexOfKey(tsbRemapName)
                ' Remap is indexed by the source PID, which an edit of the output PID leaves behind.
                Dim sourcePid As UShort = Remap(index).GetSourcePID(pidPtr, True)
                Remap(index).Item(sourcePid).EnablePacketOut = False
                Remap(index).Item(sourcePid).PID = sourcePid
            End If


        ElseIf TypeOf OutputSW.SelectedItem Is PMT.ProgramDefinition Then
            Dim pmtDef As PMT.ProgramDefinition = OutputSW.SelectedItem
            If pmtDef Is Nothing Then Exit Sub

            Dim pmtName As String
            If pmtDef.ParentPMT.Tag.ServiceName IsNot Nothing Then
                pmtName = pmtDef.ParentPMT.Tag.ServiceName
            Else
                pmtName = "Prog. " & pmtDef.ParentPMT.ProgramNumber
            End If


            If MsgBox("Selected Elementary Stream will be removed from " & pmtName & "." & vbNewLine & "Are you sure?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

            Dim inputName As String = pmtDef.Tag.From
            pmtDef.ParentPMT.ProgramDefinitions.Remove(pmtDef)
            ' If the removed stream carried the PCR, the service's PCR PID is zeroed too.
            If pmtDef.ParentPMT.PCR.PID = pmtDef.ElementaryPID Then
                pmtDef.ParentPMT.PCR.PID = 0
            End If


            ' For the AIT stream only the AIT packet is dropped, and Remap is left as it is.
            If pmtDef.ParentPMT.AITPacket IsNot Nothing AndAlso pmtDef.ParentPMT.AITPacket.PID = pmtDef.ElementaryPID Then
                pmtDef.ParentPMT.AITPacket = Nothing
            Else
                ' A stream with no input of its own comes from its service's input.
                Dim inpName As String = If(inputName, pmtDef.ParentPMT.Tag.From)

                Dim elementaryStillUsed As Boolean = False
                For Each otherPmt As PMT In OutputSW.OutputStream.PMTs
                    ' The stream has already left its parent, so any match found here comes from
                    ' another service.
                    If otherPmt.ProgramDefinitions.ElementaryExists(pmtDef) Then
                        elementaryStillUsed = True
                        Exit For
                    End If
                Next

                If Not elementaryStillUsed Then
                    Dim index As Integer = TabStrip1.Items.IndexOfKey("tsb" & inpName.Replace(" ", ""))
                    ' Remap is indexed by the source PID, which an edit of the output PID leaves
                    ' behind.
                    Dim sourcePid As UShort = Remap(index).GetSourcePID(pmtDef.ElementaryPID, True)
                    Remap(index).Item(sourcePid).EnablePacketOut = False
                    Remap(index).Item(sourcePid).PID = sourcePid
                End If
            End If


        ElseIf TypeOf OutputSW.SelectedItem Is Ghost Then
            If MsgBox("Selected Unreferenced stream will be removed." & vbNewLine & "Are you sure?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Dim selectedGhost As Ghost = OutputSW.SelectedItem

            ' A ghost's Tag holds its input name, and its PID is used directly as the Remap key,
            ' without mapping it back through GetSourcePID.
            OutputSW.OutputStream.Ghosts.Remove(selectedGhost)
            Dim inputName As String = selectedGhost.Tag
            Dim index As Integer = TabStrip1.Items.IndexOfKey("tsb" & inputName.Replace(" ", ""))

            Remap(index).Item(selectedGhost.PID).EnablePacketOut = False
            Remap(index).Item(selectedGhost.PID).PID = selectedGhost.PID
        End If

        ' Every branch ends here, re-reading the selection before rates and the apply button are
        ' updated.
        OutputSW_ItemActivate(OutputSW, EventArgs.Empty)
        OutputSW.Refresh()
        RefreshRates()
        VerifyApplyButton()

    End Sub


End Class
