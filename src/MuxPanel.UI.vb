' Handles dragging, dropping and keyboard edits on the output StreamView (OutputSW) of the
' multiplexer panel. DragOver decides whether a dragged PMT, program definition or ghost PID may
' land on the output, and DragDrop records the target PMT before handing the data to
' OutputSW.DoDrop. The view then raises PMTAdding, PMTAdded, ElementaryStreamAdded and
' GhostAdding, which are handled here. These handlers share the per-input Remap tables, indexed
' first by input and then by source PID, to rewrite PIDs, enable packet output and weigh rates
' against the free output rate. After a change they refresh the view and call VerifyApplyButton,
' RefreshRates and SetMaxRates in that order.
Imports MiveTro.Ports
Imports OrderedProperty
Imports MyControls
Imports MyClasses
Imports MyClasses.MyMath
Imports MyClasses.DTVStream.MPEGTables.PMT
Imports MyControls.TreeListView

Partial Public Class MuxPanel
	Inherits System.Windows.Forms.UserControl

#Region "Private Variables"

#End Region

#Region "Controls"

#End Region

#Region "Output StreamView Manipulation and Drag & Drop"

	''' <summary>
	''' Sets e.Effect to Copy or None. A PMT is refused only if the output already holds the same
	''' program from the same input. Other non-ghost items need a non-empty output and a target node
	''' inside a PMT. A ghost dropped on empty space is accepted.
	''' </summary>
	Private Sub OutputSW_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles OutputSW.DragOver
		' The format name is the full name of the nested DragData class. Data from any other
		' source yields Nothing and is refused at the end of the method.
		Dim DragData As StreamView.StreamView.DragData = e.Data.GetData("MyControls.StreamView.StreamView+DragData")					' retrieve the drag data

		If DragData IsNot Nothing Then																		' if the object is being dragged from a StreamView

			If TypeOf DragData.Element Is DTVStream.MPEGTables.PMT Then										' if the dragged item is a PMT that came from an input stream

				Dim id As UInt16 = DragData.Element.ProgramNumber
				' The duplicate test uses the original program number together with the source
				' input tag. The same program number coming from a different input is still
				' accepted.
				For Each dropPID As DTVStream.MPEGTables.PMT In OutputSW.OutputStream.PMTs					' if the drop is trying to add a stream multiple time:
					Dim ProgramNumber As UInt16 = dropPID.Tag.OriginalProgramNumber
					If id = ProgramNumber AndAlso dropPID.Tag.From = DragData.Input.Tag Then					' cancel the drag and drop
						e.Effect = DragDropEffects.None
						Exit Sub
					End If
				Next

				e.Effect = DragDropEffects.Copy																	' allow the copy of a PMT

			ElseIf TypeOf DragData.Element IsNot DTVStream.Ghost AndAlso OutputSW.Nodes.Count = 0 Then			' if the object being dragged is not a ghost and if there are no elements on the output SV
				e.Effect = DragDropEffects.None																	' do not allow drop

			Else																							' if the element dragged is a ghost
				Dim p As Point = OutputSW.PointToClient(New Point(e.X, e.Y))									' determine the drop point on the ElementaryStream ListView
				Dim tln As TreeListNode = OutputSW.GetItemAt(p)							        ' determine the item where the ghost will be placed

				' When no node is under the cursor, only a ghost may continue.
				If TypeOf DragData.Element IsNot DTVStream.Ghost AndAlso tln Is Nothing Then
					e.Effect = DragDropEffects.None																' do not allow drop
					Exit Sub
				End If

				' Untyped, and left Nothing when no node is under the cursor, so the type tests
				' below fall through to the last Else.
				Dim element
				If tln IsNot Nothing Then element = OutputSW.GetDvbItemOf(tln)
				If TypeOf DragData.Element IsNot DTVStream.Ghost AndAlso element Is Nothing Then
					e.Effect = DragDropEffects.None																' do not allow drop
					Exit Sub
				End If

				' Any of the three PMT-related node kinds is resolved to its owning PMT, and the
				' drop is checked against that PMT's definitions.
				If TypeOf element Is DTVStream.MPEGTables.PMT OrElse TypeOf element Is DTVStream.MPEGTables.PMT.ProgramDefinition OrElse TypeOf element Is DTVStream.MPEGTables.PMT.ProgramClockReference _
				  Then

					Dim ParentPMT As DTVStream.MPEGTables.PMT
					If TypeOf element Is DTVStream.MPEGTables.PMT Then
						ParentPMT = CType(element, DTVStream.MPEGTables.PMT)
					ElseIf TypeOf element Is DTVStream.MPEGTables.PMT.ProgramDefinition Then
						ParentPMT = CType(element, DTVStream.MPEGTables.PMT.ProgramDefinition).ParentPMT
					Else
						ParentPMT = CType(element, DTVStream.MPEGTables.PMT.ProgramClockReference).ParentPMT
					End If

					Dim dragElementaryStreamPID As UInt16

					' A definition that carries its source PMT's PCR is refused when the target
					' PMT already has a PCR, meaning its PCR PID is nonzero.
					If TypeOf DragData.Element Is DTVStream.MPEGTables.PMT.ProgramDefinition Then
						Dim d As DTVStream.MPEGTables.PMT.ProgramDefinition = CType(DragData.Element, DTVStream.MPEGTables.PMT.ProgramDefinition)
						dragElementaryStreamPID = d.ElementaryPID
						If d.ParentPMT.PCR.PID = dragElementaryStreamPID AndAlso ParentPMT.PCR.PID <> 0 Then
							e.Effect = DragDropEffects.None															' do not allow drop
							Exit Sub
						End If
					ElseIf TypeOf DragData.Element Is DTVStream.Ghost Then
						dragElementaryStreamPID = CType(DragData.Element, DTVStream.Ghost).PID						' the PID that we will need to add
					End If

					' Remap
					If DragData.Input IsNot Nothing Then
						' Input tags map to remap table indexes. "ASI n" gives n-1 and "Int n"
						' gives n+3, so "ASI 2" gives 1 and "Int 1" gives 4. Any other tag gives
						' 0. Substring(4) skips the four-character prefix, and the rest must
						' convert to an integer.
						Dim Index As Integer = 1
						Dim iID As String = DragData.Input.Tag
						If iID.StartsWith("ASI") Then
							Index = iID.Substring(4) - 1
						ElseIf iID.StartsWith("Int") Then
							Index = iID.Substring(4) - 1 + 4
						Else
							Index = 0
						End If
						' The check below uses the PID as it will appear in the output. A PID that
						' remaps onto one already in the target PMT is therefore refused.
						dragElementaryStreamPID = Remap(Index)(dragElementaryStreamPID).PID
					End If

					If ParentPMT.ProgramDefinitions.GetByPID(dragElementaryStreamPID) IsNot Nothing Then
						e.Effect = DragDropEffects.None															' do not allow drop
						Exit Sub
					End If
					e.Effect = DragDropEffects.Copy																' allow the add of the ghost to the stream

				Else																							' if the target of the drag and drop is not part of a pmt
					' A ghost dropped over no DVB item is accepted. Any other case reaching here
					' is refused.
					If element Is Nothing AndAlso TypeOf DragData.Element Is DTVStream.Ghost Then				' always add a ghost
						e.Effect = DragDropEffects.Copy
						Exit Sub
					End If
					e.Effect = DragDropEffects.None															' do not allow drop
				End If

			End If

		Else																								' if the object is being dragged from an external
			e.Effect = DragDropEffects.None																	' do not allow the drop
		End If

	End Sub

	''' <summary>
	''' For program definitions and ghosts, stores the PMT under the drop point in DataOptions.ToPMT
	''' before calling DoDrop. A non-ghost with no PMT target returns without dropping. Other kinds,
	''' such as PMTs, go straight to DoDrop.
	''' </summary>
	Private Sub OutputSW_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles OutputSW.DragDrop
		If e.Data.GetDataPresent("MyControls.StreamView.StreamView+DragData", False) Then											' get the drag data and perform the drop
			Dim DragData As StreamView.StreamView.DragData = e.Data.GetData("MyControls.StreamView.StreamView+DragData")

			If TypeOf DragData.Element Is DTVStream.MPEGTables.PMT.ProgramDefinition OrElse TypeOf DragData.Element Is DTVStream.Ghost Then			' if an PIDInSequence is being dragged
				Dim tln As TreeListNode = OutputSW.GetItemAt(OutputSW.PointToClient(New Point(e.X, e.Y)))		' determine the item on which the PIDInSequence will be dropped
				If tln Is Nothing Then																								' if the ghost is being dropped directly on the PMT
					If TypeOf DragData.Element IsNot DTVStream.Ghost Then Exit Sub
					' Jumping to EndDrop skips setting ToPMT, so the ghost is passed on without a
					' target PMT from this drop.
					GoTo EndDrop
				End If
				Dim element = OutputSW.GetDvbItemOf(tln)

				If element Is Nothing Then
					If TypeOf DragData.Element IsNot DTVStream.Ghost Then Exit Sub
					GoTo EndDrop
				ElseIf TypeOf element IsNot DTVStream.MPEGTables.PMT AndAlso TypeOf element IsNot DTVStream.MPEGTables.PMT.ProgramDefinition AndAlso TypeOf element IsNot DTVStream.MPEGTables.PMT.ProgramClockReference Then
					Exit Sub
				Else

					Dim tpmt As DTVStream.MPEGTables.PMT
					If TypeOf element Is DTVStream.MPEGTables.PMT Then
						tpmt = CType(element, DTVStream.MPEGTables.PMT)
					ElseIf TypeOf element Is DTVStream.MPEGTables.PMT.ProgramDefinition Then
						tpmt = CType(element, DTVStream.MPEGTables.PMT.ProgramDefinition).ParentPMT
					Else
						tpmt = CType(element, DTVStream.MPEGTables.PMT.ProgramClockReference).ParentPMT
					End If

					DragData.DataOptions.ToPMT = tpmt

				End If
			End If

EndDrop:
			OutputSW.DoDrop(DragData)

		End If
	End Sub

	Private Sub OutputSW_DragLeave(sender As Object, e As EventArgs) Handles OutputSW.DragLeave
		' Clears the dragging flag when the cursor leaves the view without dropping.
		DraggingItem = False
		_ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()									' force the acquisition of remoteMenu so "uninteresting" messagges will be discarded
	End Sub

	Private Sub OutputSW_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles OutputSW.KeyUp
		' Escape disables the toolbar edit buttons. Delete reuses the toolbar buttons' click
		' handlers according to the selected item's type.
		Select Case e.KeyCode
			Case Keys.Escape
				tsbRemovePMT.Enabled = False
				tsbClonePMT.Enabled = False
				tsbEditPID.Enabled = False
				tsbEditProgN.Enabled = False
				tsbEditLCN.Enabled = False
				tsbAddAIT.Enabled = False
				tsbRemoveElementaryStream.Enabled = False
			Case Keys.Delete
				Dim se = OutputSW.SelectedItem
				If se IsNot Nothing Then
					If TypeOf se Is DTVStream.MPEGTables.PMT Then
						tsbRemovePMT.PerformClick()
					ElseIf TypeOf se Is DTVStream.MPEGTables.PMT.ProgramDefinition Then
						tsbRemoveElementaryStream.PerformClick()
					ElseIf TypeOf se Is DTVStream.Ghost Then
						tsbRemoveElementaryStream.PerformClick()
					End If
				End If
		End Select
	End Sub

	''' <summary>
	''' Adds up the rate of every PID that is not remapped and compares it in Mb/s with the free
	''' output rate. PIDs that are remapped are rewritten in place on newPMT and newEMMs. Sets
	''' cancel when the rate is too large, unless a project is being opened, or when the user does
	''' not confirm a remapped service.
	''' </summary>
	Private Sub OutputSW_PMTAdding(From As String, newPMT As DTVStream.MPEGTables.PMT, newEMMs As DTVStream.MPEGTables.CAT.EMMCollection, ByRef cancel As Boolean) Handles OutputSW.PMTAdding
		Dim AllocatedRate As Decimal = 0

		AllocatedRate += (newPMT.Rate / 1000000)

		' PCR - Remap
		Dim dropRate As Decimal = 0
		Dim Remapped As Boolean = False
		Dim f As String
		' Each item's source input is its own tag's From when set, otherwise the PMT's, so one PMT
		' can mix PIDs from several inputs.
		If newPMT.PCR.Tag.From IsNot Nothing Then
			f = newPMT.PCR.Tag.From
		Else
			f = newPMT.Tag.From
		End If
		Dim SourceIndex As Integer = GetIndexOfInput(f)
		' A PID counts as remapped only when its entry has packet output enabled and points to a
		' different PID. Example: an enabled entry mapping 100 to 200 rewrites the PCR PID to 200
		' and adds nothing to dropRate. Any other case adds the PCR rate.
		If Remap(SourceIndex)(newPMT.PCR.PID).EnablePacketOut = True AndAlso newPMT.PCR.PID <> Remap(SourceIndex)(newPMT.PCR.PID).PID Then
			newPMT.PCR.PID = Remap(SourceIndex)(newPMT.PCR.PID).PID
			Remapped = True
		Else
			dropRate = dropRate + newPMT.PCR.Rate
		End If

		' ES - Remap
		For Each PIDItem As DTVStream.MPEGTables.PMT.ProgramDefinition In newPMT.ProgramDefinitions
			If PIDItem.Tag IsNot Nothing AndAlso PIDItem.Tag.From IsNot Nothing Then
				f = PIDItem.Tag.From
			Else
				f = newPMT.Tag.From
			End If
			SourceIndex = GetIndexOfInput(f)
			If Remap(SourceIndex)(PIDItem.ElementaryPID).EnablePacketOut = True AndAlso PIDItem.ElementaryPID <> Remap(SourceIndex)(PIDItem.ElementaryPID).PID Then
				PIDItem.ElementaryPID = Remap(SourceIndex)(PIDItem.ElementaryPID).PID
				Remapped = True
			Else
				dropRate = dropRate + PIDItem.Rate
			End If
		Next PIDItem

		' ECMs - Discard
		For Each PIDItem As DTVStream.MPEGTables.PMT.ECM In newPMT.ECMs
			Dim SourceInput As String = newPMT.Tag.From
			SourceIndex = GetIndexOfInput(SourceInput)
			If Remap(SourceIndex)(PIDItem.PID).EnablePacketOut = False Then
				dropRate += PIDItem.Rate
			End If
		Next

		' EMMs - Discard
		For Each EmmPID As DTVStream.MPEGTables.CAT.EMM In newEMMs
			Dim SourceInput As String
			If EmmPID.Tag IsNot Nothing AndAlso EmmPID.Tag.From IsNot Nothing Then
				SourceInput = EmmPID.Tag.From
			Else
				SourceInput = newPMT.Tag.From
			End If
			SourceIndex = GetIndexOfInput(SourceInput)
			If Remap(SourceIndex)(EmmPID.CA_PID).EnablePacketOut = True AndAlso EmmPID.CA_PID <> Remap(SourceIndex)(EmmPID.CA_PID).PID Then
				EmmPID.CA_PID = Remap(SourceIndex)(EmmPID.CA_PID).PID
				Remapped = True
			Else
				dropRate = dropRate + EmmPID.Rate
			End If
		Next

		' For example, a sum of 2,500,000 becomes 2.5, then it is rounded to three decimals below.
		dropRate = dropRate / 1000000	' convert to Mb/s

		Dim PMTRate As Decimal = Math.Round(dropRate, 3)
		' Drops the last five characters of the rate text as a unit suffix, so "38.000 Mb/s"
		' yields 38.000. The conversion follows the current culture.
		Dim OutputStreamRate As Decimal = CDecimal(txtOutputRate.Text.Substring(0, txtOutputRate.Text.Length - 5))
		Dim OutputStreamFreeRate As Decimal = CalculateFreeRate(OutputStreamRate)

		' Skipped while OpeningProject is set, so loading a project does not prompt or cancel on
		' rate.
		If PMTRate > OutputStreamFreeRate AndAlso OpeningProject = False Then
			MsgBox("The rate of the dropped service is too large for the current Output Rate." & vbNewLine & "The amount of exceeding rate is " & Math.Round(PMTRate - OutputStreamFreeRate, 3).ToString & " Mb/s.", MsgBoxStyle.Information)
			cancel = True
			Exit Sub
		End If

		If Remapped = True Then
			' Any answer other than Yes, Cancel included, cancels the add. The PIDs rewritten
			' above stay rewritten on the objects.
			If CMessageBox.Show("Output stream already contains one or more PIDs of the dropped service, and they are been remapped." & vbNewLine & "Add to output stream the remapped service?", "", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
				cancel = True
			End If
		End If

	End Sub

	''' <summary>
	''' Finds the input's index from the position of its "tsb" tab, with spaces removed from the
	''' input name. It then applies the PIDs the view asks to enable, adds identity program number
	''' and LCN remap entries, and refreshes the output.
	''' </summary>
	Private Sub OutputSW_PMTAdded(ByVal newPMT As DTVStream.MPEGTables.PMT, PIDsToEnable As List(Of UInt16)) Handles OutputSW.PMTAdded
		' Find Input Index
		Dim Index As Integer = TabStrip1.Items.IndexOfKey("tsb" & newPMT.Tag.From.Replace(" ", ""))

		' Enable if NeedEnable	
		For Each PID As UInt16 In PIDsToEnable
			' While a project opens, PIDs that are already enabled or listed in NoEnableRemapPIDs
			' are left alone. Every other PID is not enabled: its rate is set to zero wherever it
			' appears as a PMT ECM, an elementary stream or an elementary stream's ECM.
			If OpeningProject = True Then
				If NoEnableRemapPIDs.Contains(PID) Then
					GoTo JumpToNextPID
				ElseIf Remap(Index)(PID).EnablePacketOut = True Then
					GoTo JumpToNextPID
				Else
					For Each PIDItem As DTVStream.MPEGTables.PMT.ECM In newPMT.ECMs
						If PIDItem.PID = PID Then
							PIDItem.Rate = 0
						End If
					Next
					' for each of es or else if have ecm
					For Each PIDItem As DTVStream.MPEGTables.PMT.ProgramDefinition In newPMT.ProgramDefinitions
						If PIDItem.ElementaryPID = PID Then
							PIDItem.Rate = 0
						End If
						For Each PIDEcm As DTVStream.MPEGTables.PMT.ECM In PIDItem.ECMs
							If PIDEcm.PID = PID Then
								PIDEcm.Rate = 0
							End If
						Next
					Next
				End If
			Else
				' Outside project opening, the roles reverse. PIDs in NoEnableRemapPIDs get their
				' rates set to zero, and all others are enabled for packet output.
				If NoEnableRemapPIDs.Contains(PID) Then
					For Each PIDItem As DTVStream.MPEGTables.PMT.ECM In newPMT.ECMs
						If PIDItem.PID = PID Then
							PIDItem.Rate = 0
						End If
					Next
					' for each of es or else if have ecm
					For Each PIDItem As DTVStream.MPEGTables.PMT.ProgramDefinition In newPMT.ProgramDefinitions
						If PIDItem.ElementaryPID = PID Then
							PIDItem.Rate = 0
						End If
						For Each PIDEcm As DTVStream.MPEGTables.PMT.ECM In PIDItem.ECMs
							If PIDEcm.PID = PID Then
								PIDEcm.Rate = 0
							End If
						Next
					Next
				Else
					Remap(Index)(PID).EnablePacketOut = True
				End If
			End If

' The label sits at the end of the loop body and acts as a continue for the GoTo statements above.
JumpToNextPID:
		Next

		' Each new program starts mapped to its own number. An LCN entry is added only for DVB and
		' a nonzero LCN, and the SCTE case adds nothing.
		PNRemap(Index).Add(New PNRemapItem(newPMT.ProgramNumber, newPMT.ProgramNumber))
		Select Case OutputSW.Standard
			Case DTVStream.DTVStandard.DVB
				If newPMT.Tag.LCN <> 0 Then
					LCNRemap(Index).Add(New LCNRemapItem(newPMT.Tag.LCN, newPMT.Tag.LCN))
				End If
			Case DTVStream.DTVStandard.SCTE
		End Select

		' If Value for TSID, set and than Refresh Templates
		If pnlDvbOutTables.TransportStreamId <> 0 AndAlso OutputSW.OutputStream.PMTs.Count = 1 Then
			' Called only when this is the first PMT in the output and a transport stream id is
			' set.
			pnlOutTables_ValuesChanged()
		End If

		OutputSW.Refresh(Nothing)
		OutputSW.PerformeAutoSizeOfColumn(4)		' set packet out column
		tstOutput.Enabled = True
		VerifyApplyButton()
		RefreshRates()
		SetMaxRates()
	End Sub

	''' <summary>
	''' Enables packet output for the new stream's source PID. The stream then takes whatever PID
	''' the remap entry gives. Example: source 101 remapped to 301 makes ElementaryPID 301.
	''' </summary>
	Private Sub OutputSW_ElementaryStreamAdded(TargetPMT As DTVStream.MPEGTables.PMT, newProg As DTVStream.MPEGTables.PMT.ProgramDefinition) Handles OutputSW.ElementaryStreamAdded
		' Find Input Index
		Dim Input As String
		If newProg.Tag IsNot Nothing AndAlso newProg.Tag.From IsNot Nothing Then
			Input = newProg.Tag.From
		Else
			Input = newProg.ParentPMT.Tag.From
		End If
		Dim Index As Integer = TabStrip1.Items.IndexOfKey("tsb" & Input.Replace(" ", ""))
		' Enable if NeedEnable	
		Dim SourcePID As UInt16 = If(newProg.Tag IsNot Nothing, newProg.Tag.SourcePID, newProg.ElementaryPID)
		Remap(Index)(SourcePID).EnablePacketOut = True
		' Verify if Remap
		Dim ActualPID As UInt16 = Remap(Index)(SourcePID).PID
		If ActualPID <> newProg.ElementaryPID Then
			newProg.ElementaryPID = ActualPID
		End If
		OutputSW.Refresh(TargetPMT)
		VerifyApplyButton()
		RefreshRates()
		SetMaxRates()
	End Sub

	''' <summary>
	''' With a target PMT, shows dlgSetStreamType and either makes the ghost PID the PMT's PCR or
	''' adds it as a new program definition. Without one, adds a standalone ghost unless its PID is
	''' already in the output. Both paths then enable the ghost's PID in the remap table.
	''' </summary>
	Private Sub OutputSW_GhostAdding(ByVal Ghost As DTVStream.Ghost, ByVal From As String, ByVal TargetPMT As DTVStream.MPEGTables.PMT, ServiceType As Byte) Handles OutputSW.GhostAdding
		If TargetPMT IsNot Nothing Then
			' A ServiceType of 2 forces audio. Video is offered only for type 1 when the PMT has
			' no video yet, and data only for type 1. When video is disabled, audio is checked.
			If ServiceType = 2 Then dlgSetStreamType.rdbAudio.Checked = True
			dlgSetStreamType.rdbVideo.Enabled = ServiceType = 1 And TargetPMT.ProgramDefinitions.GetVideo() Is Nothing
			If dlgSetStreamType.rdbVideo.Enabled = False Then dlgSetStreamType.rdbAudio.Checked = True
			dlgSetStreamType.rdbData.Enabled = If(ServiceType = 1, True, False)
			' PCR options are offered only when the PMT has no PCR, meaning its PID is 0.
			If TargetPMT.PCR.PID <> 0 Then dlgSetStreamType.chkPCR.Checked = False
			dlgSetStreamType.chkPCR.Enabled = If(TargetPMT.PCR.PID = 0, True, False)
			dlgSetStreamType.rdbPCR.Enabled = If(TargetPMT.PCR.PID = 0, True, False)
			' Cancel returns before anything changes, including the remap enabling at the end.
			If dlgSetStreamType.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
			If dlgSetStreamType.rdbPCR.Checked = True Then
				TargetPMT.PCR.PID = Ghost.PID
				TargetPMT.PCR.Rate = Ghost.Rate
				TargetPMT.PCR.Tag = New DTVStream.MPEGTables.PMT.DefinitonTag
				TargetPMT.PCR.Tag.From = From
				TargetPMT.PCR.Tag.SourcePID = Ghost.PID
			Else
				Dim ghostItem As New DTVStream.MPEGTables.PMT.ProgramDefinition
				ghostItem.ElementaryPID = Ghost.PID
				ghostItem.Rate = Ghost.Rate
				ghostItem.Tag = New DTVStream.MPEGTables.PMT.DefinitonTag
				ghostItem.Tag.From = From
				ghostItem.Tag.SourcePID = Ghost.PID
				' With chkPCR checked, only the PCR PID is set to the new stream; the PCR's rate
				' and tag are left unchanged.
				If dlgSetStreamType.chkPCR.Checked = True Then
					TargetPMT.PCR.PID = ghostItem.ElementaryPID
				End If
				If dlgSetStreamType.rdbVideo.Checked = True Then
					' Index 0, 1 and 2 give MPEG1, MPEG2 and AVC video. Any other index leaves
					' StreamType at its default.
					Select Case dlgSetStreamType.cmbVideoStandard.SelectedIndex
						Case 0
							ghostItem.StreamType = DVBNetwork.DVBStreamType.MPEG1Video
						Case 1
							ghostItem.StreamType = DVBNetwork.DVBStreamType.MPEG2Video
						Case 2
							ghostItem.StreamType = DVBNetwork.DVBStreamType.AVCVideo
					End Select
				ElseIf dlgSetStreamType.rdbAudio.Checked = True Then
					If dlgSetStreamType.cmbAudioStandard.SelectedIndex = 0 Then
						ghostItem.StreamType = DVBNetwork.DVBStreamType.MPEG1Audio
					Else
						ghostItem.StreamType = DVBNetwork.DVBStreamType.MPEG2Audio
					End If
					' A language descriptor is added only when the text box is not empty.
					If dlgSetStreamType.txtAudioLanguage.TextLength <> 0 Then
						Dim td As New DTVStream.Descriptors.ISO639LanguageDescriptor
						td.Languages.Add(New DTVStream.Descriptors.ISO639LanguageDescriptor.Language(dlgSetStreamType.txtAudioLanguage.Text, 0))
						ghostItem.Descriptors.Add(td)
					End If
				Else
					ghostItem.StreamType = 6
					If dlgSetStreamType.txtDataLanguage.TextLength <> 0 Then
						Dim td As New DTVStream.Descriptors.ISO639LanguageDescriptor
						td.Languages.Add(New DTVStream.Descriptors.ISO639LanguageDescriptor.Language(dlgSetStreamType.txtDataLanguage.Text, 0))
						ghostItem.Descriptors.Add(td)
					End If
				End If
				TargetPMT.ProgramDefinitions.Add(ghostItem)
			End If
		Else ' insert a ghost that is not repesented as child of any PMT
			' The duplicate check covers only standalone ghosts. An early exit here leaves the
			' remap table untouched.
			If OutputSW.OutputStream.IsPIDPresent(Ghost.PID) Then
				CMessageBox.Show("PID " & Ghost.PID & " already present on the output stream.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
				Exit Sub
			End If
			Dim g As New DTVStream.Ghost(Ghost.PID, Ghost.Rate)
			g.Tag = From
			OutputSW.OutputStream.Ghosts.Add(g)
		End If

		' Find Input Index
		Dim Index As Integer = TabStrip1.Items.IndexOfKey("tsb" & From.Replace(" ", ""))
		' Enable if NeedEnable	
		Remap(Index)(Ghost.PID).EnablePacketOut = True
		' TargetPMT is Nothing for a standalone ghost.
		OutputSW.Refresh(TargetPMT)
		VerifyApplyButton()
		RefreshRates()
		SetMaxRates()
	End Sub

#End Region

End Class
