' Handles the multiplexer panel's toolbar and view events that edit the output transport stream.
' Cloning a PMT finds a free PID and program number, then, by standard (DVB or ATSC) and by which
' identifiers the source service carries, shows a duplicate dialog and passes the chosen fields to
' OutputSW.DuplicatePMT. Creating an empty service adds matching entries to the PAT, the PMT list,
' the first NIT transport stream's logical channel descriptor and the SDT. When an input reports
' new rates, they are copied onto the output PMTs, elementary streams, ECMs and EMMs through the
' PNRemap and Remap tables indexed by that input's Tag, and then the view and the rate totals are
' refreshed.
Imports MyClasses.DTVStream.MPEGTables
Imports MyClasses.DTVStream.Descriptors
Imports MyClasses.DTVStream.DVBTables
Imports MyClasses.DTVStream
Imports MyClasses.DTVStream.Collections
Imports MyControls
Imports MyControls.StreamView
Imports MyControls.TreeListView

Partial Public Class MuxPanel
    Inherits System.Windows.Forms.UserControl

    'dvb/atsc output tables

#Region " Event Handlers "
    ''' <summary>
    ''' Clones the selected output PMT. Only the PID and program number are picked without asking;
    ''' the service name, LCN or ATSC channel fields come from a dialog whose fields depend on what
    ''' the source service carries.
    ''' </summary>
    Private Sub tsbClonePMT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClonePMT.Click
        'clone the selected PMT
        Dim PMT As PMT = DirectCast(OutputSW.SelectedItem, PMT)
        ' A selected item that is not a PMT has no clone; with nothing selected the handler
        ' returns before any state changes.
        If PMT Is Nothing Then Exit Sub

        'give temporary pid and program number values to cloned PMT
        Dim NewPmtPID As UInt16 = PMT.PID
        ' Both values start at the source's own numbers, and the loops below step upward to the
        ' first free one. For example, with source PID 0x100 and 0x101 already present, the new
        ' PID is 0x102.
        Dim NewProgN As UInt16 = PMT.ProgramNumber

        'ensure temp assigned values are not already in use...
        'PMT pid value
        Do
            NewPmtPID += 1US
        Loop While OutputSW.OutputStream.IsPIDPresent(NewPmtPID)
        'program number
        Dim ProgNInUse As Boolean
        ' A program number counts as used when any output PMT already carries it, so the whole PMT
        ' list is scanned again for each candidate.
        Do
            NewProgN += 1US
            ProgNInUse = False
            For Each cPMT As PMT In OutputSW.OutputStream.PMTs
                If cPMT.ProgramNumber = NewProgN Then ProgNInUse = True : Exit For
            Next
        Loop While ProgNInUse
        Select Case OutputSW.Standard
            Case Is = DTVStandard.DVB
                ' =========== DVB STANDARD =============
                Dim UsedLcns As New List(Of UInt16)
                Dim LcnToPreChange As UInt16
                ' The used list is built only when the source has a non-zero LCN, because an LCN
                ' of 0 means the service has none and no dialog asks for one. The suggestion is
                ' the next unused value above the source's LCN. For example, source LCN 5 with {5,
                ' 6, 8} in use gives 7.
                If PMT.Tag.LCN <> 0 Then
                    For Each cPMT As PMT In OutputSW.OutputStream.PMTs
                        If cPMT.Tag.LCN <> 0 Then
                            UsedLcns.Add(cPMT.Tag.LCN)
                        End If
                    Next
                    LcnToPreChange = PMT.Tag.LCN
                    Do
                        LcnToPreChange += 1US
                    Loop While UsedLcns.Contains(LcnToPreChange)
                End If
                'determine how to duplicate the pmt
                If PMT.Tag.ServiceName IsNot Nothing And PMT.Tag.LCN <> 0 Then
                    'allow user to input a new service name and a new lcn for the duplicate
                    Using frm As New dlgDuplicatePMT
                    ' A height of 198 shows both the LCN and the service-name rows. The
                    ' single-field branches below use 153.
                    frm.Height = 198
                    frm.nudLCN.Value = LcnToPreChange
                    frm.nudLCN.Visible = True
                    frm.lblLCN.Visible = True
                    frm.txtServiceName.Text = ""
                    frm.txtServiceName.Visible = True
                    frm.lblServiceName.Visible = True
                    Dim NewLCN As UInt16
                    Do
                        ' Cancelling leaves the whole Select without duplicating, and RefreshRates
                        ' and VerifyApplyButton still run after it.
                        If frm.ShowDialog <> DialogResult.OK Then
                            Exit Select
                        End If
                        ' The numeric control's Decimal value is narrowed to UInt16 here.
                        NewLCN = frm.nudLCN.Value
                        ' UsedLcns also holds the source's own LCN, so the clone can never share
                        ' it. Continue Do shows the dialog again with the user's last entries
                        ' kept.
                        If UsedLcns.Contains(NewLCN) Then
                            MsgBox("LCN already in use.", MsgBoxStyle.Exclamation) : Continue Do
                        End If
                        Exit Do
                    Loop
                    Cursor = Cursors.WaitCursor
                    Dim NewServiceName As String = frm.txtServiceName.Text
                    ' An empty text box gives a service name of Nothing in the duplication fields,
                    ' not an empty string.
                    If NewServiceName.Length = 0 Then NewServiceName = Nothing
                    Dim df As New OutputStreamView.DuplicationFields With {.ServiceName = NewServiceName, .LCN = NewLCN}
                    ' The wait cursor is shown only for the duplication itself, not while the
                    ' dialog is open.
                    OutputSW.DuplicatePMT(PMT, NewPmtPID, NewProgN, df)
                    Cursor = Cursors.Default
                    End Using

                ElseIf PMT.Tag.ServiceName IsNot Nothing And PMT.Tag.LCN = 0 Then
                    'allow user to input a new service name for the duplicate
                    Using frm As New dlgDuplicatePMT
                    ' Only the service-name row is shown, because the source has no LCN to change.
                    frm.Height = 153
                    frm.nudLCN.Visible = False
                    frm.lblLCN.Visible = False
                    frm.txtServiceName.Text = ""
                    frm.txtServiceName.Visible = True
                    frm.lblServiceName.Visible = True
                    If frm.ShowDialog <> DialogResult.OK Then Exit Select
                    Cursor = Cursors.WaitCursor
                    Dim NewServiceName As String = frm.txtServiceName.Text
                    If NewServiceName.Length = 0 Then NewServiceName = Nothing
                    Dim df As New OutputStreamView.DuplicationFields With {.ServiceName = NewServiceName}
                    OutputSW.DuplicatePMT(PMT, NewPmtPID, NewProgN, df)
                    Cursor = Cursors.Default
                    End Using

                ElseIf PMT.Tag.ServiceName Is Nothing And PMT.Tag.LCN <> 0 Then
                    'allow user to input a new lcn for the duplicate
                    Using frm As New dlgDuplicatePMT
                    ' Only the LCN row is shown, because the source has no service name to change.
                    frm.Height = 153
                    frm.nudLCN.Value = LcnToPreChange
                    frm.nudLCN.Visible = True
                    frm.lblLCN.Visible = True
                    frm.txtServiceName.Visible = False
                    frm.lblServiceName.Visible = False
                    Dim NewLCN As UInt16
                    Do
                        If frm.ShowDialog <> DialogResult.OK Then Exit Select
                        NewLCN = frm.nudLCN.Value
                        ' The same used-LCN check as in the two-field branch: a clash shows a
                        ' message and reopens the dialog.
                        If UsedLcns.Contains(NewLCN) Then MsgBox("LCN already in use." & vbNewLine & _
                                                                "Please choose another value.", _
                                                                MsgBoxStyle.Exclamation) : Continue Do
                        Exit Do
                    Loop
                    Cursor = Cursors.WaitCursor
                    Dim df As New OutputStreamView.DuplicationFields With {.LCN = NewLCN}
                    OutputSW.DuplicatePMT(PMT, NewPmtPID, NewProgN, df)
                    Cursor = Cursors.Default
                    End Using

                Else
                    'duplicate the pmt without any renaming
                    Cursor = Cursors.WaitCursor
                    ' With neither a name nor an LCN on the source, Nothing is passed, so no
                    ' duplication fields are overridden.
                    OutputSW.DuplicatePMT(PMT, NewPmtPID, NewProgN, Nothing)
                    Cursor = Cursors.Default
                End If

            Case Is = DTVStandard.ATSC
                ' =========== ATSC STANDARD ===============
                Dim UsedSourceIds As New List(Of UInt16)
                Dim UsedMjNrs As List(Of UInt16) = New List(Of UInt16)()
                Dim UsedMnNrs As New List(Of UInt16)
                ' The major channel number is proposed unchanged; only the source id and the minor
                ' channel number are searched for a free value.
                Dim MjNrToPreChange As UInt16 = PMT.Tag.MajorChannelNumber
                Dim MnNrToPreChange As UInt16
                Dim SrcIdToPreChange As UInt16

                ' As with DVB LCNs, a value of 0 is not counted, and the suggestion is the first
                ' unused value above the source's. If the source's value is 0, the suggestion
                ' stays 0.
                If PMT.Tag.SourceId <> 0 Then
                    For Each cPMT As PMT In OutputSW.OutputStream.PMTs
                        If cPMT.Tag.SourceId <> 0 Then
                            UsedSourceIds.Add(cPMT.Tag.SourceId)
                        End If
                    Next
                    SrcIdToPreChange = PMT.Tag.SourceId
                    Do
                        SrcIdToPreChange += 1US
                    Loop While UsedSourceIds.Contains(SrcIdToPreChange)
                End If

                If PMT.Tag.MinorChannelNumber <> 0 Then
                    For Each cPMT As PMT In OutputSW.OutputStream.PMTs
                        If cPMT.Tag.MinorChannelNumber <> 0 Then
                            UsedMnNrs.Add(cPMT.Tag.MinorChannelNumber)
                        End If
                    Next
                    MnNrToPreChange = PMT.Tag.MinorChannelNumber
                    Do
                        MnNrToPreChange += 1US
                    Loop While UsedMnNrs.Contains(MnNrToPreChange)
                End If

                ' allow user to input new source id, mj ch nr and mn ch nr for the duplicate
                Using frm As New dlgDuplicatePMTforATSC
                ' Decimal control values receive the UInt16 suggestions; they are converted back
                ' to UInt16 in the duplication fields below.
                frm.nudSourceId.Value = SrcIdToPreChange
                frm.nudMjr.Value = MjNrToPreChange
                frm.nudMnr.Value = MnNrToPreChange

                'show form and read the short name, source id, mj ch nr and mn ch nr
                Do
                    ' Cancel returns from the whole handler, so unlike the DVB cancels,
                    ' RefreshRates and VerifyApplyButton are skipped. Any other result goes on to
                    ' the short-name check.
                    If frm.ShowDialog() = DialogResult.Cancel Then Exit Sub
                    ' An empty short name reopens the dialog after the message; the numeric fields
                    ' are not checked against the values already in use.
                    If frm.txtShortName.TextLength = 0 Then
                        CMessageBox.Show("Short Name value should be at least one character lenght.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        Exit Do
                    End If

                Loop
                Cursor = Cursors.WaitCursor
                Dim df As New OutputStreamView.DuplicationFields With {.ShortName = frm.txtShortName.Text, .SourceId = frm.nudSourceId.Value, .MajorChannelNumber = frm.nudMjr.Value, .MinorchannelNumber = frm.nudMnr.Value}
                OutputSW.DuplicatePMT(PMT, NewPmtPID, NewProgN, df)
                Cursor = Cursors.Default
                End Using

        End Select

        ' Runs after every DVB branch, including a cancelled dialog, and after a completed ATSC
        ' duplication.
        RefreshRates()
        VerifyApplyButton()
    End Sub


    ''' <summary>
    ''' Builds a new service from dlgNewEmptyPMT. The PAT entry, the PMT, the optional LCN entry and
    ''' the SDT entry are all created here, so removing one step leaves the tables out of step with
    ''' each other.
    ''' </summary>
    Private Sub tsbCreateEmptyPMT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCreateEmptyPMT.Click
        'show form that assists in the creation of a new service
        If dlgNewEmptyPMT.ShowDialog <> DialogResult.Cancel Then
            'get new pid and id of the new service
            Dim NewServicePid As UShort = DirectCast(dlgNewEmptyPMT.ntbPmtPid, TextBox).Text
            Dim NewServiceId As UShort = DirectCast(dlgNewEmptyPMT.ntbServiceId, TextBox).Text
            'ensure the new service added is not already present
            For Each cPMT As PMT In OutputSW.OutputStream.PMTs
                ' A service is rejected only when one existing PMT matches both the PID and the
                ' program number; a match on just one of them passes this check.
                If cPMT.PID = NewServicePid AndAlso cPMT.ProgramNumber = NewServiceId Then
                    CMessageBox.Show("Service with PMT PID value " & NewServicePid & " and SID value " & NewServiceId & " already exists.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Next
            'add the new program to the pat
            Dim NewPA As New PAT.ProgramAssociationCls(NewServiceId, DirectCast(dlgNewEmptyPMT.ntbPmtPid, TextBox).Text)
            NewPA.Tag = New OutputStreamView.ServiceTag
            OutputSW.OutputStream.PAT.AssociationTable.Add(NewPA)
            'create a new PMT
            Dim NewPMT As New PMT
            NewPMT.PID = NewServicePid
            NewPMT.ProgramNumber = NewServiceId
            NewPMT.Tag = New PMT.PmtTag
            ' The LCN is set on the PMT's tag only when the LCN box is checked. Otherwise the tag
            ' keeps its default.
            If dlgNewEmptyPMT.chkLCN.Checked Then NewPMT.Tag.LCN = DirectCast(dlgNewEmptyPMT.ntbLCN, TextBox).Text
            NewPMT.Tag.ServiceName = dlgNewEmptyPMT.txtServiceName.Text
            NewPMT.Tag.ProviderName = dlgNewEmptyPMT.txtProviderName.Text
            OutputSW.OutputStream.PMTs.Add(NewPMT)
            'add lcn if selected
            If dlgNewEmptyPMT.chkLCN.Checked Then
                'create new logical channel descriptor
                ' The logical channel descriptor of the first NIT transport stream takes the entry;
                ' the transport stream and the descriptor are created when missing.
                If Me.OutputSW.OutputStream.NIT.TransportStreams.Count = 0 Then Me.OutputSW.OutputStream.NIT.TransportStreams.Add(New NIT.TransportStream)
                ' Entries go into the first LogicalChannelDescriptor of the first NIT transport
                ' stream. The transport stream and the descriptor are created above when missing.
                Dim LD As LogicalChannelDescriptor = OutputSW.OutputStream.NIT.TransportStreams(0).Descriptors.OfType(Of LogicalChannelDescriptor).FirstOrDefault
                If LD Is Nothing Then
                    LD = New LogicalChannelDescriptor
                    OutputSW.OutputStream.NIT.TransportStreams(0).Descriptors.Add(LD)
                End If
                'create new service for logical channel descriptor
                Dim NewService As New LogicalChannelDescriptor.Service(NewServiceId, 1, DirectCast(dlgNewEmptyPMT.ntbLCN, TextBox).Text)
                ' The Tag links the LCN entry back to its PMT, as the SDT entry's Tag does below.
                NewService.Tag = NewPMT
                LD.Services.Add(NewService)
            End If
            'some variables required to add a service to the sdt and refresh the display of the output selection window
            Dim ServiceType As Byte
            ' The TV radio button selects service type 1. Any other choice gives 2.
            If dlgNewEmptyPMT.rdbTV.Checked = True Then
                ServiceType = 1
            Else
                'radio service
                ServiceType = 2
            End If
            ' The SDT entry carries the service id and one ServiceDescriptor holding the type, the
            ' provider name and the service name typed in the dialog.
            Dim SD As New SDT.ServiceDescriptionCls
            SD.Tag = NewPMT
            SD.ServiceId = NewServiceId
            Dim ServiceDesc As New ServiceDescriptor(ServiceType, dlgNewEmptyPMT.txtProviderName.Text, dlgNewEmptyPMT.txtServiceName.Text)
            SD.Descriptors.Add(ServiceDesc)
            OutputSW.OutputStream.SDT.Services.Add(SD)
            ' An ATSC service is announced by its virtual channel.
            If OutputSW.Standard = DTVStandard.ATSC Then OutputSW.AddServiceEntries(NewPMT, Nothing, Nothing, Nothing)
            ' Only the new PMT is refreshed in the output view before the rate totals and the
            ' Apply button are updated.
            OutputSW.Refresh(NewPMT)
            RefreshRates()
            VerifyApplyButton()
        End If
    End Sub

    Private Sub tsbEditLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEditLanguage.Click

    End Sub

    ''' <summary>
    ''' Each edit button first closes any in-place edit still open in OutputSW with EndEdit(True)
    ''' and then starts an edit of one field on the first selected item. With no selection, only the
    ''' pending edit is closed.
    ''' </summary>
    Private Sub tsbEditPID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEditPID.Click
        If OutputSW.EditedObject IsNot Nothing Then OutputSW.EditedObject.EndEdit(True)
        If OutputSW.SelectedItems.Count > 0 Then OutputSW.BeginEditPID(OutputSW.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' The same close-then-begin pattern, for the program number.
    ''' </summary>
    Private Sub tsbEditProgN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEditProgN.Click
        If OutputSW.EditedObject IsNot Nothing Then OutputSW.EditedObject.EndEdit(True)
        If OutputSW.SelectedItems.Count > 0 Then OutputSW.BeginEditProgramNumber(OutputSW.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' The same pattern, for the LCN.
    ''' </summary>
    Private Sub tsbEditLCN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEditLCN.Click
        If OutputSW.EditedObject IsNot Nothing Then OutputSW.EditedObject.EndEdit(True)
        If OutputSW.SelectedItems.Count > 0 Then OutputSW.BeginEditLCN(OutputSW.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' The same pattern, for the ATSC source id.
    ''' </summary>
    Private Sub tsbEditSourceId_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEditSourceId.Click
        If OutputSW.EditedObject IsNot Nothing Then OutputSW.EditedObject.EndEdit(True)
        If OutputSW.SelectedItems.Count > 0 Then OutputSW.BeginEditSourceId(OutputSW.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' The same pattern, for the ATSC major channel number.
    ''' </summary>
    Private Sub tsbEditMjrChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEditMjrChannel.Click
        If OutputSW.EditedObject IsNot Nothing Then OutputSW.EditedObject.EndEdit(True)
        If OutputSW.SelectedItems.Count > 0 Then OutputSW.BeginEditMajorChannelNumber(OutputSW.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' The same pattern, for the ATSC minor channel number.
    ''' </summary>
    Private Sub tsbEditMnrChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEditMnrChannel.Click
        If OutputSW.EditedObject IsNot Nothing Then OutputSW.EditedObject.EndEdit(True)
        If OutputSW.SelectedItems.Count > 0 Then OutputSW.BeginEditMinorChannelNumber(OutputSW.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' The same pattern, for the service name.
    ''' </summary>
    Private Sub tsbEditService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEditService.Click
        If OutputSW.EditedObject IsNot Nothing Then OutputSW.EditedObject.EndEdit(True)
        If OutputSW.SelectedItems.Count > 0 Then OutputSW.BeginEditServiceName(OutputSW.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' The same pattern, for the provider name.
    ''' </summary>
    Private Sub tsbEditProvider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEditProvider.Click
        If OutputSW.EditedObject IsNot Nothing Then OutputSW.EditedObject.EndEdit(True)
        If OutputSW.SelectedItems.Count > 0 Then OutputSW.BeginEditProviderName(OutputSW.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' Shows the table panel that matches the output standard. The button is then disabled so that
    ''' the panel is not opened twice from here.
    ''' </summary>
    Private Sub tsbOutTables_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbOutTables.Click
        Select Case OutputSW.Standard
            Case Is = DTVStandard.DVB
                pnlDvbOutTables.Show()
            Case Is = DTVStandard.ATSC
                pnlAtscOutTables.Show()
        End Select
        tsbOutTables.Enabled = False
    End Sub
    ''' <summary>
    ''' RateMargin is kept as a fraction and shown as a percentage, so 0.05 appears as 5 and an
    ''' entry of 10 is stored as 0.1.
    ''' </summary>
    Private Sub tsbOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSetRateMargin.Click
        'launch the options dialog
        dlgMuxOptions.nudRateMargin.Value = (RateMargin * 100)
        If dlgMuxOptions.ShowDialog <> DialogResult.Cancel Then
            RateMargin = (dlgMuxOptions.nudRateMargin.Value / 100)
            ' The maximum rates are recomputed with the new margin before the totals are
            ' refreshed.
            SetMaxRates()
            RefreshRates()
        End If
    End Sub

    'rating changed
    Private Sub InputSW_RateChanged(ByVal sender As MyControls.StreamView.InputStreamView) Handles ASI1InputSW.RateChanged, ASI2InputSW.RateChanged, ASI3InputSW.RateChanged, ASI4InputSW.RateChanged, Int1InputSW.RateChanged, Int2InputSW.RateChanged
        ' Nothing is updated without an output stream or while an output item is being edited.
        If OutputSW.OutputStream Is Nothing Then Exit Sub
        If EditingOutputItem Then Exit Sub
        'get the index of the input
        Dim index As Integer = sender.Tag
        'update pmt(s)
        For Each PNMap As PNRemapItem In PNRemap(index)
            ' Program-number map entries whose source program is no longer in the input are
            ' skipped.
            If sender.InputStream.PMTs.GetByProgramN(PNMap.SourceProgN).Count = 0 Then
                'not present in the stream for some reason
            Else
                Dim sourcePMT As PMT = sender.InputStream.PMTs.GetByProgramN(PNMap.SourceProgN)(0)
                Dim targetPMT As PMT = Nothing
                ' Candidates are the output PMTs that came from this input, found by the tab text,
                ' and that carry the target program number.
                Dim x As PMTCollection = OutputSW.GetPMTsFrom(TabStrip1.Items(index).Text).GetByProgramN(PNMap.TargetProgN)

                ' No candidate ends the whole handler, so the elementary-stream pass and the
                ' refresh below do not run for this event.
                If x.Count = 0 Then Exit Sub
                If x.Count = 1 Then
                    targetPMT = x(0)
                Else
                    ' When several output PMTs from this input share the program number, the one
                    ' whose PID equals the remapped PID of the source PMT is taken.
                    For Each t As PMT In x
                        If Remap(index)(sourcePMT.PID).PID = t.PID Then targetPMT = t : Exit For
                    Next
                End If

                ' Exit For stops the remaining map entries but still lets the elementary-stream
                ' pass run.
                If targetPMT Is Nothing Then Exit For
                targetPMT.Rate = sourcePMT.Rate
                targetPMT.PCR.Rate = sourcePMT.PCR.Rate
                ' Rates are copied by position. Target definitions beyond the source count keep
                ' their old rates, and extra source definitions are ignored.
                For i As Integer = 0 To sourcePMT.ProgramDefinitions.Count - 1
                    If targetPMT.ProgramDefinitions.Count > i Then targetPMT.ProgramDefinitions(i).Rate = sourcePMT.ProgramDefinitions(i).Rate
                Next

                ' Each output ECM whose remapped source PID equals an input ECM's PID takes that
                ' ECM's rate.
                If targetPMT.ContainsCrypted Then
                    For Each targetECM As PMT.ECM In OutputSW.OutputStream.GetAllECMs
                        For Each sourceECM As PMT.ECM In sender.InputStream.ECMs
                            If Remap(index).GetSourcePID(targetECM.PID, True) = sourceECM.PID Then targetECM.Rate = sourceECM.Rate
                        Next
                    Next

                    If OutputSW.OutputStream.CAT IsNot Nothing Then
                    For Each targetEMM As CAT.EMM In OutputSW.OutputStream.CAT.AccessTable
                        ' An EMM whose label was moved up to the CAT takes the CAT's input.
                        Dim emmFrom As String = If(targetEMM.Tag IsNot Nothing AndAlso targetEMM.Tag.From IsNot Nothing, targetEMM.Tag.From, OutputSW.OutputStream.CAT.Tag)
                        For Each sourceEMM As CAT.EMM In sender.InputStream.CAT.AccessTable
                            If emmFrom = TabStrip1.Items(index).Text AndAlso Remap(index).GetSourcePID(targetEMM.CA_PID, True) = sourceEMM.CA_PID Then targetEMM.Rate = sourceEMM.Rate
                        Next
                    Next
                    End If
                End If
            End If
        Next

        'update esr's
        Dim Rates() As UInt32 = sender.InputStream.Rates
        ' A second pass sets rates from the input's per-PID rate array. The array is indexed by
        ' the source PID that Remap gives back for each output PID.
        For Each cPMT As PMT In OutputSW.OutputStream.PMTs
            If cPMT.Tag.From = TabStrip1.Items(index).Text Then
                'pcr
                Dim localPID As UInt16 = Remap(index).GetSourcePID(cPMT.PCR.PID, True)
                If cPMT.ProgramDefinitions.GetByPID(cPMT.PCR.PID) Is Nothing Then
                    cPMT.PCR.Rate = Rates(localPID)
                Else
                    cPMT.PCR.Rate = 0
                End If
                If cPMT.ContainsCrypted Then
                    For Each ECM As PMT.ECM In cPMT.ECMs
                        localPID = Remap(index).GetSourcePID(ECM.PID, True)
                        ' A result of 8191 from GetSourcePID is treated as having no source PID,
                        ' and the ECM gets rate 0.
                        If localPID <> 8191 Then
                            ECM.Rate = Rates(localPID)
                        Else
                            ECM.Rate = 0
                        End If
                    Next
                End If
            End If
            'pd's
            For Each pd As PMT.ProgramDefinition In cPMT.ProgramDefinitions
                ' This pass covers every output PMT, not only those from this input. Definitions
                ' with no Tag are updated together with those tagged from this input.
                If pd.Tag Is Nothing OrElse pd.Tag.From = TabStrip1.Items(index).Text Then
                    Dim localPID As UInt16 = Remap(index).GetSourcePID(pd.ElementaryPID, True)
                    If localPID <> 8191 Then
                        pd.Rate = Rates(localPID)
                    ElseIf cPMT.AITPacket IsNot Nothing AndAlso cPMT.AITPacket.PID = pd.ElementaryPID Then
                        'aits get 836 bs
                        pd.Rate = 836
                    Else
                        pd.Rate = 0
                    End If
                    ' An elementary stream that carries the PCR zeroes the separate PCR rate set
                    ' above.
                    If pd.ElementaryPID = cPMT.PCR.PID Then cPMT.PCR.Rate = 0
                    If cPMT.ContainsCrypted Then
                        For Each ECM As PMT.ECM In pd.ECMs
                            If Remap(index).GetSourcePID(ECM.PID, True) <> 8191 Then
                                ECM.Rate = Rates(Remap(index).GetSourcePID(ECM.PID, True))
                            Else
                                ECM.Rate = 0
                            End If
                        Next
                    End If
                End If
            Next

            'emm
            If OutputSW.OutputStream.CAT IsNot Nothing Then
                ' Only EMMs tagged from this input are updated here. Untagged EMMs keep the rates
                ' set in the first pass.
                For Each EMM As CAT.EMM In OutputSW.OutputStream.CAT.AccessTable
                    If EMM.Tag IsNot Nothing AndAlso EMM.Tag.From IsNot Nothing Then
                        If EMM.Tag.From = TabStrip1.Items(index).Text Then
                            Dim PID As UInt16 = Remap(index).GetSourcePID(EMM.CA_PID, True)
                            If PID <> 8191 Then
                                EMM.Rate = Rates(PID)
                            Else
                                EMM.Rate = 0
                            End If
                        End If
                    End If
                Next
            End If
        Next
        ' While the view reports update mode, Wait(1) is called before the whole view is
        ' refreshed.
        If OutputSW.InUpdateMode Then Wait(1)
        OutputSW.Refresh(Nothing)
        RefreshRates()
        ' The totals are refreshed first and the maximum rates afterwards, the reverse of the
        ' order used in the options handler.
        SetMaxRates()
    End Sub

    Private Sub OutputSW_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles OutputSW.DragEnter
        ' Marks a drag into the output view and asks the parent slot panel's manager to stop
        ' remote menu acquisition.
        DraggingItem = True

        Me._ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
    End Sub

#End Region '/Event Handlers

End Class
