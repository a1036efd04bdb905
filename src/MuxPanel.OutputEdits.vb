' Handles edits made in the output stream view of the mux panel, keeping the per-input remap
' tables for program numbers, PIDs and LCNs in step with what the user changed. The BeforeEdit
' handlers either cancel an edit or set EditingOutputItem. AfterEdit works out which input tab the
' edited item came from, updates that tab's remap entries, refreshes the toolbar and clears the
' flag; CancelEdit also clears it. ItemActivate enables toolbar buttons for the selected item.
' Apply checks the output tables first and may open a tables panel, whose Closed handler clicks
' Apply again; otherwise it shows a status dialog and runs DoApply, at once or after a timer waits
' out a manager refresh.
Imports MyClasses.DTVStream
Imports MyClasses.DTVStream.MPEGTables
Imports MyControls.StreamView

Partial Public Class MuxPanel
  Inherits System.Windows.Forms.UserControl

  ''' <summary>
  ''' Finds the origin name From from the item's Tag and turns it into a tab index through the key
  ''' "tsb" plus From without spaces, so "Input 1" looks up "tsbInput1". An origin containing
  ''' "Encoder" skips all remap work and goes straight to the toolbar update. With no origin, or no
  ''' tab with that key, tsbIndex stays -1 and the remap branches do nothing.
  ''' </summary>
  Private Sub OutputSW_AfterEdit(ByVal Item As Object, ByVal EditType As OutputStreamView.EditedItemType, ByVal OldValue As UInt16) Handles OutputSW.AfterEdit
    OutputSW.Refresh(Nothing)

    Dim From As String
    If TypeOf Item Is PMT Then
      From = Item.Tag.From
    ElseIf TypeOf Item Is PMT.ProgramDefinition Then
      Dim Aux As PMT.ProgramDefinition = CType(Item, PMT.ProgramDefinition)
      If Aux.Tag IsNot Nothing AndAlso Aux.Tag.From IsNot Nothing Then
        From = Aux.Tag.From
      Else
        From = Item.ParentPMT.Tag.From
      End If
    ElseIf TypeOf Item Is PMT.ProgramClockReference Then
      Dim Aux As PMT.ProgramClockReference = CType(Item, PMT.ProgramClockReference)
      If Aux.Tag IsNot Nothing AndAlso Aux.Tag.From IsNot Nothing Then
        From = Aux.Tag.From
      Else
        From = Item.ParentPMT.Tag.From
      End If
    ElseIf TypeOf (Item) Is PMT.ECM Then
      From = CType(Item, PMT.ECM).ParentPMT.Tag.From
    ElseIf TypeOf (Item) Is CAT.EMM Then
      Dim Aux As CAT.EMM = CType(Item, CAT.EMM)
      If Aux.Tag IsNot Nothing AndAlso Aux.Tag.From IsNot Nothing Then
        From = Aux.Tag.From
      Else
        ' An EMM with no origin of its own uses the CAT's Tag itself as the origin string.
        From = OutputSW.OutputStream.CAT.Tag
      End If
    End If
    Dim tsbIndex As Integer = -1
    If From IsNot Nothing Then
      If From.Contains("Encoder") Then
        GoTo UpdateToolbar
      Else
        tsbIndex = TabStrip1.Items.IndexOfKey("tsb" & From.Replace(" ", ""))
      End If
    End If
    Select Case EditType
      ' Records the new program number in the entry keyed by the original number, then finds the
      ' pie chart slice whose Tag holds this PMT and rewrites the number in its tooltip.
      Case OutputStreamView.EditedItemType.ServiceProgramNumber
        If tsbIndex <> -1 Then

          Dim PMT As PMT = CType(Item, PMT)
          Dim TargetPN As UInt16 = PMT.ProgramNumber
          Dim SourcePN As UInt16 = Item.Tag.OriginalProgramNumber
          Me.PNRemap(tsbIndex).GetItemBySource(SourcePN).TargetProgN = TargetPN

          Dim pci As Nexus.Windows.Forms.PieChartItem
          For Each pieItem As Nexus.Windows.Forms.PieChartItem In PieChart1.Items
            If pieItem.Tag IsNot Nothing AndAlso pieItem.Tag.ProgramExists(PMT) Then
              pci = pieItem
              Exit For
            End If
          Next
          Dim sPN As String
          ' The number runs from index 6 up to the first colon; with a colon at index 9, the three
          ' characters at 6 to 8 are replaced by TargetPN and the first six characters are kept.
          Dim index As Integer = pci.ToolTipText.IndexOf(":")
          If index <> -1 Then
            sPN = pci.ToolTipText.Substring(6, index - 6)
            pci.ToolTipText = pci.ToolTipText.Remove(6, sPN.Length)
            pci.ToolTipText = pci.ToolTipText.Insert(6, TargetPN)
            index = PieChart1.Items.IndexOf(pci)
            ' Rate controls are indexed two below the pie slice position, so the slice at index 5
            ' relabels OutRatesCtrl1(3).
            OutRatesCtrl1(index - 2).Label = "Prog. " & TargetPN
          End If

        End If
      ' The old output PID is mapped back to its source PID. &H1FFF means no source PID maps to
      ' it, and then the remap entry is left unchanged; otherwise that entry's output PID becomes
      ' the new one.
      Case OutputStreamView.EditedItemType.PidCollision
        If tsbIndex <> -1 Then
          Dim PID As UInt16
          Dim ElementaryPID As UInt16
          Dim OriginalPID As UInt16
          Dim ParentPMT As PMT
          If TypeOf Item Is PMT Then
            ParentPMT = CType(Item, PMT)
            ElementaryPID = ParentPMT.PID
            OriginalPID = Remap(tsbIndex).GetSourcePID(OldValue, True)
            If OriginalPID <> &H1FFF Then
              Remap(tsbIndex)(OriginalPID).PID = ElementaryPID
            End If
          Else
            If TypeOf Item Is PMT.ProgramClockReference Then
              Dim PCR As PMT.ProgramClockReference = CType(Item, PMT.ProgramClockReference)
              ParentPMT = PCR.ParentPMT
              ElementaryPID = PCR.PID
            ElseIf TypeOf Item Is PMT.ProgramDefinition Then
              Dim ProgDef As PMT.ProgramDefinition = CType(Item, PMT.ProgramDefinition)
              ParentPMT = ProgDef.ParentPMT
              ElementaryPID = ProgDef.ElementaryPID

              ' Other PMTs from the same origin that used the old PID, as PCR or as an elementary
              ' stream, are moved to the new PID so that a PID shared in the source stays shared
              ' in the output.
              For Each otherPmt As PMT In OutputSW.OutputStream.PMTs
                If otherPmt IsNot ParentPMT Then

                  If otherPmt.PCR.PID = OldValue Then
                    If (otherPmt.Tag.From IsNot Nothing AndAlso otherPmt.Tag.From = From) Or (otherPmt.PCR.Tag IsNot Nothing AndAlso otherPmt.PCR.Tag.From = From) Then
                      otherPmt.PCR.PID = ProgDef.ElementaryPID
                    End If
                  End If

                  For Each ProgDef2 As PMT.ProgramDefinition In otherPmt.ProgramDefinitions
                    If ProgDef2.ElementaryPID = OldValue Then
                      If (otherPmt.Tag.From IsNot Nothing AndAlso otherPmt.Tag.From = From) Or (ProgDef2.Tag IsNot Nothing AndAlso ProgDef2.Tag.From = From) Then
                        ProgDef2.ElementaryPID = ProgDef.ElementaryPID
                      End If
                    End If
                  Next
                End If
              Next
            ElseIf TypeOf Item Is PMT.ECM Then
              Dim EMM As PMT.ECM = CType(Item, PMT.ECM)
              ParentPMT = EMM.ParentPMT
              ElementaryPID = EMM.PID
            ElseIf TypeOf Item Is CAT.EMM Then
              ' An EMM has no parent PMT, so the cleanup of other PMTs below is skipped for it.
              ElementaryPID = CType(Item, CAT.EMM).CA_PID
            End If
            OriginalPID = Remap(tsbIndex).GetSourcePID(OldValue, True)
            If OriginalPID <> &H1FFF Then
              Remap(tsbIndex)(OriginalPID).PID = ElementaryPID
            End If
            ' After the remap, any stream in another PMT of the same origin whose PID no longer
            ' maps to a source PID gets its rate set to zero.
            If ParentPMT IsNot Nothing Then
              If ParentPMT.Tag.From IsNot Nothing Then

                ' tsbIndex is looked up again from the parent PMT's origin, which can differ from
                ' the item's own origin.
                tsbIndex = TabStrip1.Items.IndexOfKey("tsb" & ParentPMT.Tag.From.Replace(" ", ""))

                For Each otherPmt As PMT In OutputSW.OutputStream.PMTs
                  Dim pmtFrom As String = otherPmt.Tag.From
                  If (pmtFrom IsNot Nothing AndAlso otherPmt IsNot ParentPMT AndAlso pmtFrom = ParentPMT.Tag.From) Then

                    For Each ProgDef2 As PMT.ProgramDefinition In otherPmt.ProgramDefinitions
                      If Remap(tsbIndex).GetSourcePID(ProgDef2.ElementaryPID, True) = &H1FFF Then
                        ProgDef2.Rate = 0D
                      End If
                    Next

                  End If
                Next

              End If
            End If
            OutputSW.Refresh(Nothing)
          End If
        End If
      Case OutputStreamView.EditedItemType.LCN
        If tsbIndex <> -1 Then
          ' The PMT's Tag.LCN is the value stored as the target here, and OldValue is the key
          ' looked up among existing targets. Nothing happens when this tab's LCN remap list is
          ' empty.
          Dim SourceId As UShort = CType(Item, PMT).Tag.LCN
          If LCNRemap(tsbIndex).Count > 0 Then
            Dim NewItem As LCNRemapItem
            Dim SourceLCN As UShort
            Dim Aux As LCNRemapItem = LCNRemap(tsbIndex).GetItemByTarget(OldValue)
            If Aux IsNot Nothing Then
              SourceLCN = Aux.SourceLCN
            End If
            ' If no entry has OldValue as its target, a new entry is built from OldValue and the
            ' Tag LCN. If one does, the entry found by its source LCN is removed when both the Tag
            ' LCN and the source LCN are zero, and otherwise its target is updated.
            NewItem = LCNRemap(tsbIndex).GetItemByTarget(OldValue)
            If NewItem Is Nothing Then
              NewItem = New LCNRemapItem(OldValue, SourceId)
              LCNRemap(tsbIndex).Add(NewItem)
            Else
              NewItem = LCNRemap(tsbIndex).GetItemBySource(SourceLCN)
              If SourceId = 0 AndAlso SourceLCN = 0 Then
                LCNRemap(tsbIndex).Remove(NewItem)
              Else
                NewItem.TargetLCN = SourceId
              End If
            End If
          End If
        End If
      ' A rate change resizes column 4 to fit and recalculates the displayed rates.
      Case OutputStreamView.EditedItemType.RateChanged
        OutputSW.PerformeAutoSizeOfColumn(4)
        RefreshRates()
      Case Else
    End Select

' Every edit type, including those skipped by the Encoder GoTo, ends here so the toolbar state and
' the editing flag are always reset.
UpdateToolbar:
    VerifyApplyButton()

    ' A PID collision takes priority: only one of the two edit buttons is enabled. With no
    ' collision, the PID, program number and LCN edit buttons are all disabled.
    If OutputSW.PidCollision OrElse OutputSW.ProgramNumberCollision Then
      If OutputSW.PidCollision Then
        tsbEditPID.Enabled = True
      Else
        tsbEditProgN.Enabled = True
      End If
    Else
      tsbEditPID.Enabled = False
      tsbEditProgN.Enabled = False
      tsbEditLCN.Enabled = False
    End If

    If OutputSW.SelectedItem Is Nothing Then
      tsbRemovePMT.Enabled = False
      tsbClonePMT.Enabled = False
      tsbAddAIT.Enabled = False
    End If

    ' Clears the flag set by the BeforeEdit handlers.
    EditingOutputItem = False
  End Sub

  ''' <summary>
  ''' The order here differs from AfterEdit: for program definitions the parent PMT's origin is
  ''' checked before the item's own. PID edits of program definitions and PCRs that come from an
  ''' encoder are cancelled.
  ''' </summary>
  Private Sub OutputSW_BeforeEditPID(ByVal item As Object, ByRef cancel As Boolean) Handles OutputSW.BeforeEditPID
    Dim From As String
    If TypeOf item Is PMT Then
      From = CType(item, PMT).Tag.From
    ElseIf TypeOf item Is PMT.ProgramDefinition Then
      From = CType(item, PMT.ProgramDefinition).ParentPMT.Tag.From
      If From Is Nothing Then
        From = CType(item, PMT.ProgramDefinition).Tag.From
      End If
      If From IsNot Nothing AndAlso From.Contains("Encoder") Then
        cancel = True
      End If
    ElseIf TypeOf item Is PMT.ProgramClockReference Then
      From = CType(item, PMT.ProgramClockReference).ParentPMT.Tag.From
      If From IsNot Nothing AndAlso From.Contains("Encoder") Then
        cancel = True
      End If
    ElseIf TypeOf item Is CAT.EMM Then
      From = CType(item, CAT.EMM).Tag.From
    End If
    ' An origin wrapped in parentheses marks a duplicated program, and only PMT-level PID edits
    ' are allowed for it. When a PMT is selected in that case, the edit goes ahead but
    ' EditingOutputItem is not set.
    If From IsNot Nothing AndAlso From.StartsWith("(") AndAlso From.EndsWith(")") Then
      If TypeOf Me.OutputSW.SelectedItem Is PMT = False Then
        MsgBox("Elementary stream PID editing of a duplicated program is not possible.", MsgBoxStyle.Information)
        cancel = True
        Exit Sub
      End If
    Else
      EditingOutputItem = True
    End If
  End Sub

  ''' <summary>
  ''' Program number editing depends on tsbEditProgN, which AfterEdit and ItemActivate enable only
  ''' when the state allows it.
  ''' </summary>
  Private Sub OutputSW_BeforeEditProgN(ByVal From As String, ByRef cancel As Boolean) Handles OutputSW.BeforeEditProgN
    If Me.tsbEditProgN.Enabled = False Then
      cancel = True
    Else
      EditingOutputItem = True
    End If
  End Sub

  ''' <summary>
  ''' The remaining BeforeEdit handlers never cancel; they only mark that an output edit is in
  ''' progress.
  ''' </summary>
  Private Sub OutputSW_BeforeEditSourceId(ByVal From As String, ByRef cancel As Boolean) Handles OutputSW.BeforeEditSourceId
    EditingOutputItem = True
  End Sub
  Private Sub OutputSW_BeforeEditLCN(ByVal From As String, ByRef cancel As Boolean) Handles OutputSW.BeforeEditLCN
    EditingOutputItem = True
  End Sub
  Private Sub OutputSW_BeforeEditMajorChannel(ByVal From As String, ByRef cancel As Boolean) Handles OutputSW.BeforeEditMajorChannel
    EditingOutputItem = True
  End Sub

  Private Sub OutputSW_BeforeEditMinorChannel(ByVal From As String, ByRef cancel As Boolean) Handles OutputSW.BeforeEditMinorChannel
    EditingOutputItem = True
  End Sub

  Private Sub OutputSW_BeforeEditServiceName(ByVal From As String, ByRef cancel As Boolean) Handles OutputSW.BeforeEditServiceName
    EditingOutputItem = True
  End Sub

  Private Sub OutputSW_BeforeEditProviderName(ByVal From As String, ByRef cancel As Boolean) Handles OutputSW.BeforeEditProviderName
    EditingOutputItem = True
  End Sub

  ''' <summary>
  ''' A cancelled edit clears the flag and leaves the remap tables untouched.
  ''' </summary>
  Private Sub OutputSW_CancelEdit() Handles OutputSW.CancelEdit
    EditingOutputItem = False
  End Sub

  ''' <summary>
  ''' Builds the enable flags from the type and origin of the selected item, then applies them to
  ''' the buttons for the current standard. When the view is not editable, every edit button is
  ''' turned off.
  ''' </summary>
  Private Sub OutputSW_ItemActivate(ByVal sender As Object, ByVal e As EventArgs) Handles OutputSW.ItemActivate

    Dim bPidEditEnabled As Boolean = False
    Dim bProgNEditEnabled As Boolean = False
    Dim bSourceIdEditEnabled As Boolean = False
    Dim bLCNEditEnabled As Boolean = False
    Dim bChannelEditEnabled As Boolean = False
    Dim bAddAITEnabled As Boolean = False
    Dim bCloneEnabled As Boolean = False
    Dim bServiceEditEnabled As Boolean = False
    Dim bProviderEditEnabled As Boolean = False
    Dim bRemoveEnabled As Boolean = False
    Dim bEditLanguageEnabled As Boolean = False

    Dim Item As Object
    Item = OutputSW.SelectedItem
    If Item IsNot Nothing Then
      If OutputSW.Standard = DTVStandard.DVB Then
        If OutputSW.EditedObject IsNot Nothing Then
          ' Under DVB, an edit still open in the details column is first rewritten as "Provider: "
          ' plus subitem 4 and then committed, before the selection changes.
          If OutputSW.EditedObject.SubItems(OutputStreamView.DetailsSubItemIndex).IsEditing Then
            OutputSW.EditedObject.SubItems(OutputStreamView.DetailsSubItemIndex).Text = "Provider: " & OutputSW.EditedObject.SubItems(4).Text
          End If
          OutputSW.EditedObject.EndEdit(True)
        End If
      End If
      If TypeOf Item Is PMT OrElse OutputSW.SelectedItems(0).Text = "PMT" Then
        Dim SelectedPmt As PMT = DirectCast(Item, PMT)
        If SelectedPmt IsNot Nothing Then
          ' A PMT with no origin was created in the output and can be edited fully. A PMT from an
          ' input cannot change its provider or channel, can be cloned, and can get an AIT only
          ' when it is not from an encoder.
          If SelectedPmt.Tag Is Nothing OrElse SelectedPmt.Tag.From Is Nothing Then
            bPidEditEnabled = True
            bProgNEditEnabled = True
            bSourceIdEditEnabled = True
            bAddAITEnabled = True
            bLCNEditEnabled = True
            bChannelEditEnabled = True
            bServiceEditEnabled = True
            bProviderEditEnabled = True
          Else
            bAddAITEnabled = Not SelectedPmt.Tag.From.Contains("Encoder")
            bServiceEditEnabled = True
            bProviderEditEnabled = False
            bCloneEnabled = True

            bPidEditEnabled = True
            bProgNEditEnabled = True
            bLCNEditEnabled = True
            bChannelEditEnabled = False

          End If
        End If
      ElseIf TypeOf Item Is PMT.ProgramClockReference
        Dim PCR = DirectCast(Item, PMT.ProgramClockReference)
        Dim parentFrom = PCR.ParentPMT.Tag.From
        ' A PCR becomes editable and removable only when its own Tag has an origin.
        If PCR.Tag.From IsNot Nothing Then
          bPidEditEnabled = True
          bRemoveEnabled = True
        End If
      ElseIf TypeOf Item Is PMT.ProgramDefinition
        Dim ProgDef As PMT.ProgramDefinition = DirectCast(Item, PMT.ProgramDefinition)
        Dim ProgDefFrom As String = ProgDef.ParentPMT.Tag.From
        If ProgDefFrom Is Nothing Then
          ProgDefFrom = ProgDef.Tag.From
        End If
        ' A stream's PID is editable when its origin is not an encoder or when it has its own
        ' origin. It is removable when it has its own origin or when its PID is the parent PMT's
        ' AIT PID.
        If ProgDefFrom IsNot Nothing AndAlso ProgDefFrom <> "" Then
          If ProgDefFrom.Contains("Encoder") = False Then
            bPidEditEnabled = True
          End If
          If ProgDef.Tag IsNot Nothing AndAlso ProgDef.Tag.From IsNot Nothing Then
            bPidEditEnabled = True
            bRemoveEnabled = True
          End If
          If ProgDef.ParentPMT.AITPacket IsNot Nothing AndAlso ProgDef.ParentPMT.AITPacket.PID = ProgDef.ElementaryPID Then
            bRemoveEnabled = True
          End If
          ' Language editing is offered only for encoder streams whose stream type is 4 or 6.
          bEditLanguageEnabled = ProgDefFrom.Contains("Encoder") AndAlso (DirectCast(Item, PMT.ProgramDefinition).StreamType = 4 Or
                                 DirectCast(Item, PMT.ProgramDefinition).StreamType = 6)
        End If
      ElseIf TypeOf Item Is PMT.ECM Then
        Dim ECM = DirectCast(Item, PMT.ECM)
        Dim parentPmt = ECM.ParentPMT
      ElseIf TypeOf Item Is CAT.EMM Then
        ' EMM PIDs are always editable, and ghost entries can always be removed.
        bPidEditEnabled = True
      ElseIf TypeOf Item Is Ghost Then
        bRemoveEnabled = True
      End If
    End If

    If OutputSW.Editable Then
      tsbEditPID.Enabled = bPidEditEnabled
      tsbEditProgN.Enabled = bProgNEditEnabled
      Select Case OutputSW.Standard
        Case DTVStandard.DVB
          tsbEditLCN.Enabled = bLCNEditEnabled
          tsbEditService.Enabled = bServiceEditEnabled
          tsbEditProvider.Enabled = bProviderEditEnabled
        Case DTVStandard.ATSC
          tsbEditSourceId.Enabled = bSourceIdEditEnabled
          tsbEditMjrChannel.Enabled = bChannelEditEnabled
          tsbEditMnrChannel.Enabled = bChannelEditEnabled
          ' Under ATSC the service button follows the provider flag rather than the service flag.
          tsbEditService.Enabled = bProviderEditEnabled
      End Select
      tsbAddAIT.Enabled = bAddAITEnabled
      tsbRemoveElementaryStream.Enabled = bRemoveEnabled
      tsbEditLanguage.Enabled = bEditLanguageEnabled
    Else
      tsbEditPID.Enabled = False
      tsbEditProgN.Enabled = False
      tsbEditSourceId.Enabled = False
      tsbEditLCN.Enabled = False
      tsbEditMjrChannel.Enabled = False
      tsbEditMnrChannel.Enabled = False
      tsbEditService.Enabled = False
      tsbEditProvider.Enabled = False
      tsbAddAIT.Enabled = False
      tsbRemoveElementaryStream.Enabled = False
      tsbEditLanguage.Enabled = False
    End If

    ' These two are set even when the view is not editable, and Remove PMT follows the AIT flag.
    tsbRemovePMT.Enabled = bAddAITEnabled
    tsbClonePMT.Enabled = bCloneEnabled
  End Sub

  ''' <summary>
  ''' Copies the DVB table panel into the output PSI. On DVB modulator boards whose manager version
  ''' is 1.26 or higher it also makes sure a TOT exists and, when a country is chosen, stores its
  ''' offsets and attaches a local time offset descriptor.
  ''' </summary>
  Private Sub pnlOutTables_ValuesChanged() Handles pnlDvbOutTables.ValuesChanged
    Me.Cursor = Cursors.WaitCursor
    SetPSIFromOutTables(OutputSW)

    If _ParentBoardType = CardManager.BoardType.DVBModulator AndAlso MuxManagerVersion.IsGreaterOrEqualsTo("1.26") Then
      If OutputSW.OutputStream.TOT Is Nothing Then
        OutputSW.OutputStream.TOT = New DVBTables.TOT
      End If
      With pnlDvbOutTables.CountryInfo
        If .country IsNot Nothing Then
          WinterOffset = .WinterOffset
          SummerOffset = .SummerOffset
          Dim LocTimeDscr As New Descriptors.LocalTimeOffsetDescriptor
          LocTimeDscr.CountryCode = .A3
          ' The polarity flag is set only for a negative winter offset; it is left at its default
          ' otherwise.
          If .WinterOffset < New TimeSpan(0, 0, 0) Then LocTimeDscr.LocalTimeOffsetPolarity = True
          OutputSW.OutputStream.TOT.LocalOffsetTimeDescriptor = LocTimeDscr
        End If
      End With
    End If

    OutputSW.Refresh(Nothing)
    VerifyApplyButton()

    Me.Cursor = Cursors.Default
  End Sub

  ''' <summary>
  ''' Closing the panel re-enables its button. If Apply opened it, Apply is clicked again, which
  ''' checks the tables once more and can reopen the panel.
  ''' </summary>
  Private Sub pnlDvbOutTables_Closed() Handles pnlDvbOutTables.Closed
    tsbOutTables.Enabled = True
    If PerformeApply Then
      PerformeApply = False
      btnApply.PerformClick()
    End If
  End Sub

  Private Sub pnlAtscOutTables_ValuesChanged() Handles pnlAtscOutTables.ValuesChanged
    Me.Cursor = Cursors.WaitCursor
    SetPSIFromOutTables(OutputSW)
    OutputSW.Refresh(Nothing)
    VerifyApplyButton()
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub pnlAtscOutTables_Closed() Handles pnlAtscOutTables.Closed
    tsbOutTables.Enabled = True
    If PerformeApply Then
      PerformeApply = False
      btnApply.PerformClick()
    End If
  End Sub

  ''' <summary>
  ''' DVB output needs a defined system type, a nonzero network ID, and valid physical settings
  ''' whenever NIT generation is on; ATSC needs only a defined system type. If a check fails, the
  ''' matching panel opens and the apply waits for it to close.
  ''' </summary>
  Private Sub btnApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnApply.Click
    Applying = True

    SaveSettings()

    Select Case OutputSW.Standard
      Case DTVStandard.DVB
        If pnlDvbOutTables.SystemType = DvbOutputTables.SystemTypes.NotYetDefined OrElse pnlDvbOutTables.NetworkId = 0 OrElse (Not pnlDvbOutTables.PhysicalOk And pnlDvbOutTables.GenerateNIT) Then
          PerformeApply = True
          pnlDvbOutTables.Show()
          Exit Sub
        End If
      Case DTVStandard.ATSC
        If pnlAtscOutTables.SystemType = AtscOutputTables.SystemTypes.NotYetDefined Then
          PerformeApply = True
          pnlAtscOutTables.Show()
          Exit Sub
        End If
    End Select

    _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()

    Me.Cursor = Cursors.WaitCursor
    btnApply.Enabled = False

    dlgStatus = New dlgStatus
    ' Centres the status dialog over this panel in screen coordinates.
    dlgStatus.Location = Me.PointToScreen(Point.Empty) + New Point((Me.Width - Me.dlgStatus.Width) / 2, (Me.Height - Me.dlgStatus.Height) / 2)
    dlgStatus.pct.Image = My.Resources.upload
    dlgStatus.pct.Visible = True
    dlgStatus.lbl.Text = "Applying last changes ..."
    ' The progress range is 400 plus 300 for each good input, so two good inputs give 1000.
    dlgStatus.pBar.Maximum = 4 * 100
    For i = 0 To InputCount - 1
      If CType(TabStrip1.Items(i).Tag, InputTag).GoodInput Then
        dlgStatus.pBar.Maximum += 3 * 100
      End If
    Next
    dlgStatus.pBar.Value = 0

    _ParentSlotPanel.ParentManager.DisableMenu()
    dlgStatus.Show(Me)
    Me.Enabled = False
    ' Disabling the panel and pumping messages lets the status dialog paint before the apply work
    ' starts.
    Application.DoEvents()

    ' While the manager is refreshing, the timer polls until the refresh ends instead of applying
    ' at once.
    If _ParentSlotPanel.ParentManager.Refreshing Then
      Me.tmrWaitRefresh.Start()
    Else
      DoApply()
    End If
  End Sub

  ''' <summary>
  ''' Stops remote menu acquisition again just before applying, once the refresh has finished.
  ''' </summary>
  Private Sub tmrWaitRefresh_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrWaitRefresh.Tick
    If _ParentSlotPanel.ParentManager.Refreshing = False Then
      tmrWaitRefresh.Stop()
      _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
      DoApply()
    End If
  End Sub

  ''' <summary>
  ''' Keeps both table panels 27 pixels to the right of the splitter whenever the control is
  ''' resized.
  ''' </summary>
  Private Sub MuxPanel_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
    pnlDvbOutTables.Left = SplitContainer1.SplitterDistance + 27
    pnlAtscOutTables.Left = SplitContainer1.SplitterDistance + 27
  End Sub

End Class
