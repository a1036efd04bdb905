' Links a board's encoder menu variables to the SI tables shown in the output stream view.
' GetEncodersSetting wraps the board's live variables as EncoderSetting records, one per encoder.
' GetEncoderPmtFromOutputStream finds each encoder's output PMT by the FirstConnection lists,
' which are indexed by encoder and recorded outside this code. VerifyIfPIdsOfEncodersAreChanged
' compares current PIDs with those lists and, once a change is confirmed, rebuilds the service
' through AlignEncoderPMT and AddEncoderService. RefreshRatesOfEncodersPMTs copies bit rates into
' PMTs that still match, and UploadEncInputRemap sends a PID remap table to the mainframe.
Imports System.Globalization.CultureInfo
Imports MyClasses.DTVStream
Imports MyClasses.Mainframe
Imports MyControls.StreamView
Imports MyClasses.DTVStream.MPEGTables
Imports MyClasses.TextFile
Imports MyClasses.DTVStream.Descriptors
Imports MyClasses.DTVStream.DVBTables
Imports MyControls.StreamView.StreamViewItem

Imports PanelsUtility
Imports System.ComponentModel

Partial Public Class MuxPanel
    Inherits System.Windows.Forms.UserControl

#Region "Private Types"

    ''' <summary>
    ''' Decides which variable names GetEncodersSetting reads and which video stream type
    ''' AddEncoderService writes; only ENSx and ENRx get their own cases here, and MUX has the same
    ''' value as AMX4.
    ''' </summary>
    Public Enum BoardType
        AMX4
        ENSx
        ENRx
        Mux2AsiVb
        MMuxIP
        ''' <summary>The multiplexer boards: AMX/4.</summary>
        MUX = AMX4
    End Enum

#End Region

#Region "Private Classes"

    Private Class InputTag
        Public GoodInput As Boolean
        Public RefreshInput As Boolean
    End Class

    ''' <summary>
    ''' Holds references to the board's menu variables rather than their values, so each
    ''' CurrentValue read gives the board's present setting. Audio PID and audio bit rate lists are
    ''' paired by index, and TTxPidVariable stays Nothing when no visible teletext variable exists.
    ''' </summary>
    Private Class EncoderSetting

        Public EncModeVariable As MyClasses.Mainframe.Board.MenuVariable
        Public PcrPidVariable As MyClasses.Mainframe.Board.MenuVariable
        Public VideoPidVariable As MyClasses.Mainframe.Board.MenuVariable
        Public AudioPidVariables As New List(Of MyClasses.Mainframe.Board.MenuVariable)
        Public TTxPidVariable As MyClasses.Mainframe.Board.MenuVariable
        Public VideoBrVariable As MyClasses.Mainframe.Board.MenuVariable
        Public AudioBrVariables As New List(Of MyClasses.Mainframe.Board.MenuVariable)

    End Class

    ''' <summary>
    ''' The position of a setting in this collection is the encoder index used for the
    ''' FirstConnection lists and for the PAT and PMT insert positions.
    ''' </summary>
    Private Class EncoderSettingCollection
        Inherits CollectionBase

        Public Sub New()
            MyBase.New()
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As EncoderSetting
            Get
                Return DirectCast(MyBase.InnerList(index), EncoderSetting)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return MyBase.InnerList.Count
            End Get
        End Property

        Public Sub Add(item As EncoderSetting)
            MyBase.InnerList.Add(item)
        End Sub

    End Class

#End Region

#Region "Private Fields"

#End Region

#Region "Private Delegates"

    Private Delegate Sub ApplyDelegate()
    Private Delegate Sub RefreshRatesDelegate()
    Private Delegate Sub RefreshSelectedInputDelegate()

#End Region

    Private Enum MuxDeliveryType
        Undefined
        Terrestrial
        Satellite
    End Enum

#Region "Private Methods"

    ''' <summary>
    ''' For each encoder whose output PMT is still found, converts the board's bit rate text to bits
    ''' per second and writes it to the PMT only when it differs. Video is in Mbps times 1,000,000
    ''' ("4.5" gives 4,500,000); audio is times 1024 ("128" gives 131,072).
    ''' </summary>
    Private Sub RefreshRatesOfEncodersPMTs(Encoders As EncoderSettingCollection)

        Dim ContainerUpdate As Boolean = False

        For EncoderIndex As Integer = 0 To Encoders.Count - 1

            Dim EncoderPmt As PMT = GetEncoderPmtFromOutputStream(EncoderIndex)
            If EncoderPmt Is Nothing Then Continue For

            'Video Rate
            If EncoderPmt.ProgramDefinitions.GetVideo IsNot Nothing Then

                ' The en-US culture makes "4.5" parse with a decimal point whatever the machine
                ' locale; assigning the Double to UInteger rounds it.
                Dim VideoRateBps As UInteger = Double.Parse(Encoders.Item(EncoderIndex).VideoBrVariable.CurrentValue.Trim, New Globalization.CultureInfo("En-US")) * 1000000
                If VideoRateBps <> EncoderPmt.ProgramDefinitions.GetVideo.Rate Then
                    EncoderPmt.ProgramDefinitions.GetVideo.Rate = VideoRateBps
                    ContainerUpdate = True
                End If

            End If

            'Audio Rate
            For AudioIndex As Integer = 0 To Encoders.Item(EncoderIndex).AudioPidVariables.Count - 1
                Dim AudioRateBps As UInteger = Double.Parse(Encoders.Item(EncoderIndex).AudioBrVariables.Item(AudioIndex).CurrentValue.Trim, New Globalization.CultureInfo("En-US")) * 1024
                If AudioRateBps <> EncoderPmt.ProgramDefinitions.GetAudio(0).Rate Then
                    EncoderPmt.ProgramDefinitions.GetAudio(0).Rate = AudioRateBps
                    ContainerUpdate = True
                End If
            Next

        Next

        ' The view and rate totals are redrawn once after the loop, and only if at least one rate
        ' was written.
        If ContainerUpdate Then
            OutputSW.Refresh(Nothing)
            RefreshRates()
        End If
    End Sub

    ''' <summary>
    ''' Treats an encoder as unchanged only when its mode matches the first-connection mode and, for
    ''' TV, the video PID matches, plus every audio PID and the teletext PID match; any other case
    ''' falls through to PidsChanged. The PCR PID is not compared.
    ''' </summary>
    Private Sub VerifyIfPIdsOfEncodersAreChanged(Encoders As EncoderSettingCollection)

        For EncoderIndex As Integer = 0 To Encoders.Count - 1

            Dim EncodersName As String
            ' One encoder is named "Encoder"; with two, the names are "Encoder 1" and "Encoder 2".
            If Encoders.Count = 1 Then
                EncodersName = "Encoder"
            Else
                EncodersName = "Encoder " & EncoderIndex + 1
            End If

            If Encoders(EncoderIndex).EncModeVariable.CurrentValue.Trim = FirstConnectionEncModes(EncoderIndex) Then
                If FirstConnectionEncModes(EncoderIndex) = "TV" Then
                    If Encoders(EncoderIndex).VideoPidVariable.CurrentValue.Trim = FirstConnectionVideoPIDs(EncoderIndex) Then
                        For AudioIndex As Integer = 0 To Encoders(EncoderIndex).AudioPidVariables.Count - 1
                            If Encoders(EncoderIndex).AudioPidVariables(AudioIndex).CurrentValue.Trim <> FirstConnectionAudioPIDs(EncoderIndex)(AudioIndex) Then GoTo PidsChanged
                        Next
                        ' The teletext PID is compared only when first-connection teletext PIDs
                        ' were recorded.
                        If FirstConnectionTTxPIDs.Count <> 0 Then
                            If Encoders(EncoderIndex).TTxPidVariable.CurrentValue.Trim <> FirstConnectionTTxPIDs(EncoderIndex) Then GoTo PidsChanged
                        End If
                        Continue For
                    End If
                Else
                    For AudioIndex As Integer = 0 To Encoders(EncoderIndex).AudioPidVariables.Count - 1
                        If Encoders(EncoderIndex).AudioPidVariables(AudioIndex).CurrentValue.Trim <> FirstConnectionAudioPIDs(EncoderIndex)(AudioIndex) Then GoTo PidsChanged
                    Next
                    If FirstConnectionTTxPIDs.Count <> 0 Then
                        If Encoders(EncoderIndex).TTxPidVariable.CurrentValue.Trim <> FirstConnectionTTxPIDs(EncoderIndex) Then GoTo PidsChanged
                    End If
                    Continue For
                End If
            End If
' Reached on a mode change, a TV video PID change, or any audio or teletext PID mismatch.
PidsChanged:
            ' An output without the encoder's service has nothing to align: the new settings are kept as they are.
            If GetEncoderPmtFromOutputStream(EncoderIndex) Is Nothing Then SaveCurrentEncoderSettings() : Continue For

            'Refresh to ensure it wasn't a user upload
            If EncoderPidsChangedRefreshCounter < 1 Then
                EncoderPidsChangedRefreshCounter += 1
                Exit Sub
            End If
            EncoderPidsChangedRefreshCounter = 0
            MyControls.CMessageBox.Show(EncodersName & " settings changed." & vbCr & vbLf & "SI tables will be now aligned.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AlignEncoderPMT(Encoders(EncoderIndex), EncoderIndex)

        Next

    End Sub

    ''' <summary>
    ''' Must find the old PMT before SaveCurrentEncoderSettings runs, since the search uses the
    ''' first-connection values; saving afterwards makes the new PIDs the baseline, so the next
    ''' check sees no change. Apply is enabled so the rebuilt tables can be sent. Nothing happens
    ''' when no PMT matches.
    ''' </summary>
    Private Sub AlignEncoderPMT(Encoder As EncoderSetting, Index As Integer)

        Dim EncoderPmt As PMT = GetEncoderPmtFromOutputStream(Index)
        If EncoderPmt IsNot Nothing Then
            OutputSW.RemovePMT(EncoderPmt)
            AddEncoderService(Encoder, Index)
            SaveCurrentEncoderSettings()
            btnApply.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Returns the first output PMT that matches encoder Index's first-connection values: same PCR
    ''' PID, video present for TV and absent otherwise, same video PID, and the same audio PIDs in
    ''' the same order and count. Teletext is not checked; Nothing is returned when no PMT matches.
    ''' </summary>
    Private Function GetEncoderPmtFromOutputStream(ByVal Index As Integer) As PMT

        Dim StreamType As Byte
        ' StreamType is only a local TV-or-not flag for the checks below, not a PMT stream type.
        If FirstConnectionEncModes(Index) = "TV" Then StreamType = 1 Else StreamType = 2
        Dim PcrPid As UShort = FirstConnectionPcrPIDs(Index)
        Dim VideoPid As UShort = FirstConnectionVideoPIDs(Index)
        Dim AudioPids As New List(Of UShort)
        For Each PID As UShort In FirstConnectionAudioPIDs(Index)
            AudioPids.Add(PID)
        Next

        For Each OutputPmt As PMT In OutputSW.OutputStream.PMTs
            If OutputPmt.PCR.PID = PcrPid Then
                If StreamType = 1 AndAlso OutputPmt.ProgramDefinitions.GetVideo Is Nothing Then Continue For
                If StreamType = 2 AndAlso OutputPmt.ProgramDefinitions.GetVideo IsNot Nothing Then Continue For
                If OutputPmt.ProgramDefinitions.GetVideo Is Nothing OrElse OutputPmt.ProgramDefinitions.GetVideo.ElementaryPID = VideoPid Then
                    ' Equal audio counts are checked first so GetAudio(AudioIndex) stays in range
                    ' in the loop below.
                    If OutputPmt.ProgramDefinitions.GetAudio.Length = AudioPids.Count Then
                        For AudioIndex As Integer = 0 To FirstConnectionAudioPIDs(Index).Count - 1
                            If OutputPmt.ProgramDefinitions.GetAudio(AudioIndex).ElementaryPID <> FirstConnectionAudioPIDs(Index)(AudioIndex) Then
                                ' Jumps to the label just before Next, skipping the rest of this
                                ' PMT.
                                GoTo CheckNextPmt
                            End If
                        Next
                        Return OutputPmt
                    End If
                End If
            End If
CheckNextPmt:
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Builds the encoder's PAT entry, its PMT and, for DVB, a NIT service-list entry, all from
    ''' current board values. Program number is Index + 1 (index 1 gives program 2), and entries are
    ''' inserted at position Index and tagged From "Encoder".
    ''' </summary>
    Private Sub AddEncoderService(ByVal EncoderSetting As EncoderSetting, ByVal Index As Integer)

        '** PAT **
        Dim ProgramNumber As UShort = Index + 1
        ' All encoder services get PMT PID 821 whatever their index.
        Dim PmtPid As UShort = 821 'Fixed
        Dim NewPatAssociation As New PAT.ProgramAssociationCls(ProgramNumber, PmtPid)
        Dim NewPatTag = New OutputStreamView.ServiceTag
        NewPatTag.From = "Encoder"
        NewPatAssociation.Tag = NewPatTag
        If OutputSW.OutputStream.PAT Is Nothing Then OutputSW.OutputStream.PAT = New MyClasses.DTVStream.MPEGTables.PAT
        OutputSW.OutputStream.PAT.AssociationTable.Insert(Index, NewPatAssociation)

        '** PMT
        Dim NewPcrPid As UShort = EncoderSetting.PcrPidVariable.CurrentValue.Trim
        ' Visual Basic's implicit conversion turns the trimmed text into UShort, so text that is
        ' not numeric or is out of range throws.
        Dim NewVideoPid As UShort = EncoderSetting.VideoPidVariable.CurrentValue.Trim
        Dim VideoBr As Double = Double.Parse(EncoderSetting.VideoBrVariable.CurrentValue.Trim, New Globalization.CultureInfo("En-US"))
        Dim EnableDataSource As Boolean = EncoderSetting.TTxPidVariable IsNot Nothing
        Dim NovianHVttPid As UShort
        If EnableDataSource Then NovianHVttPid = EncoderSetting.TTxPidVariable.CurrentValue.Trim
        ' 8191 is the MPEG-TS null packet PID, so a teletext PID set to it means no data
        ' component. Without a teletext variable the PID stays 0 and EnableDataSource is already
        ' False.
        If NovianHVttPid = 8191 Then EnableDataSource = False

        Dim NewPmt As New PMT
        NewPmt.PID = PmtPid
        NewPmt.ProgramNumber = ProgramNumber
        NewPmt.PCR.PID = NewPcrPid

        ' The video definition is added only in TV mode, at the video rate times 1,000,000 (6 Mbps
        ' gives 6,000,000). ENSx sets MPEG-2 video and ENRx sets AVC; other board types leave the
        ' default stream type.
        If EncoderSetting.EncModeVariable.CurrentValue.Trim = "TV" Then
            Dim NewPmtVideoDef As New PMT.ProgramDefinition
            NewPmtVideoDef.ElementaryPID = NewVideoPid
            NewPmtVideoDef.Rate = VideoBr * 1000000
            Select Case _ParentBoardType
                Case BoardType.ENSx
                    NewPmtVideoDef.StreamType = DVBNetwork.DVBStreamType.MPEG2Video
                Case BoardType.ENRx
                    NewPmtVideoDef.StreamType = DVBNetwork.DVBStreamType.AVCVideo
            End Select

            NewPmt.ProgramDefinitions.Add(NewPmtVideoDef)
        End If

        ' Adds one MPEG-2 audio definition per audio PID variable, each with an "ita" ISO 639
        ' descriptor. ENRx settings have no audio variables, so their PMTs get no audio.
        For AudioIndex As Integer = 0 To EncoderSetting.AudioPidVariables.Count - 1
            Dim NewAudioPid As UShort = EncoderSetting.AudioPidVariables(AudioIndex).CurrentValue.Trim
            Dim AudioRate As Double = Double.Parse(EncoderSetting.AudioBrVariables.Item(AudioIndex).CurrentValue.Trim, New Globalization.CultureInfo("En-US"))
            Dim NewPmtAudioDef As New PMT.ProgramDefinition
            NewPmtAudioDef.ElementaryPID = NewAudioPid
            NewPmtAudioDef.StreamType = DVBNetwork.DVBStreamType.MPEG2Audio
            NewPmtAudioDef.Rate = AudioRate * 1024
            Dim NewPmtAudioDefIsoDescr As New Descriptors.ISO639LanguageDescriptor
            NewPmtAudioDefIsoDescr.Languages.Add(New ISO639LanguageDescriptor.Language("ita", 0))
            NewPmtAudioDef.Descriptors.Add(NewPmtAudioDefIsoDescr)
            NewPmt.ProgramDefinitions.Add(NewPmtAudioDef)
        Next

        If EncoderSetting.EncModeVariable.CurrentValue.Trim = "TV" Then
            If EnableDataSource Then
                Dim NewPmtDataDef As New PMT.ProgramDefinition
                NewPmtDataDef.ElementaryPID = NovianHVttPid
                ' Stream type 6 is MPEG-2 private PES data; the rate is fixed at 307,200 bps. The
                ' language descriptor is added only when the new-service dialog's data language
                ' box is not empty, yet it always writes "ita".
                NewPmtDataDef.StreamType = 6
                NewPmtDataDef.Rate = 307200
                If dlgNewService.txtDataLanguage.TextLength <> 0 Then
                    Dim NewPmtDataDefIsoDescr As New Descriptors.ISO639LanguageDescriptor
                    NewPmtDataDefIsoDescr.Languages.Add(New ISO639LanguageDescriptor.Language("ita", 0))
                    NewPmtDataDef.Descriptors.Add(NewPmtDataDefIsoDescr)
                End If
                NewPmt.ProgramDefinitions.Add(NewPmtDataDef)
            End If
        End If

        NewPmt.Tag = New PMT.PmtTag
        NewPmt.Tag.From = "Encoder"
        ' Inserting at Index keeps the PMT at the same position as its PAT entry.
        OutputSW.OutputStream.PMTs.Insert(Index, NewPmt)

        ' For DVB, ensures a NIT with at least one transport stream exists, then adds the service
        ' to the first transport stream's service list descriptor, creating one if none is found.
        ' ATSC adds nothing.
        Select Case OutputSW.Standard
            Case DTVStandard.DVB
                'update NIT
                If OutputSW.OutputStream.NIT Is Nothing Then OutputSW.OutputStream.NIT = New MyClasses.DTVStream.DVBTables.NIT
                If OutputSW.OutputStream.NIT.TransportStreams.Count = 0 Then
                    Dim NewTransportStream As New NIT.TransportStream
                    OutputSW.OutputStream.NIT.TransportStreams.Add(NewTransportStream)
                End If
                Dim NitServiceListDescriptor As ServiceListDescriptor
                ' If several service list descriptors exist, the last one found is used.
                For Each Descriptor As MyClasses.DTVStream.Descriptors.Descriptor In OutputSW.OutputStream.NIT.TransportStreams(0).Descriptors
                    If TypeOf Descriptor Is MyClasses.DTVStream.Descriptors.ServiceListDescriptor Then
                        NitServiceListDescriptor = CType(Descriptor, MyClasses.DTVStream.Descriptors.ServiceListDescriptor)
                    End If
                Next
                If NitServiceListDescriptor Is Nothing Then
                    NitServiceListDescriptor = New MyClasses.DTVStream.Descriptors.ServiceListDescriptor
                    OutputSW.OutputStream.NIT.TransportStreams(0).Descriptors.Add(NitServiceListDescriptor)
                End If
                Dim Type As Byte
                ' DVB service type 1 is digital television and 2 is digital radio.
                If EncoderSetting.EncModeVariable.CurrentValue.Trim = "TV" Then Type = 1 Else Type = 2
                Dim NitService As New Descriptors.ServiceListDescriptor.Service(ProgramNumber, Type)
                ' The tag ties the NIT entry to the PMT it describes.
                NitService.Tag = NewPmt
                NitServiceListDescriptor.Services.Add(NitService)
            Case DTVStandard.ATSC
        End Select

        'refresh streamview and table grid
        OutputSW.Refresh(NewPmt)
        OutputSW.PerformeAutoSizeOfColumn(4)
        RefreshRates()
        tstOutput.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads the encoder variables by name from the board in the parent slot. ENSx gives one
    ''' encoder with one audio pair and a teletext variable only if present and not hidden. ENRx
    ''' gives two encoders with only mode, PCR PID, video PID and video rate. Any other board type
    ''' gives an empty collection, so the loops over it do nothing.
    ''' </summary>
    Private Function GetEncodersSetting() As EncoderSettingCollection

        Dim ParentBoard As Board = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_ParentSlotPanel.BoardLocation)
        Dim EncodersSettings As New EncoderSettingCollection

        Select Case _ParentBoardType

            Case BoardType.ENSx

                Dim EncoderSetting As New EncoderSetting
                With EncoderSetting
                    .EncModeVariable = ParentBoard.Variables("Enc Mode")
                    .PcrPidVariable = ParentBoard.Variables("Enc PCR PID")
                    .VideoPidVariable = ParentBoard.Variables("Enc Video PID")
                    .AudioPidVariables.Add(ParentBoard.Variables("Enc Audio PID"))
                    .VideoBrVariable = ParentBoard.Variables("Video BR")
                    .AudioBrVariables.Add(ParentBoard.Variables("Audio BR"))
                    If ParentBoard.Variables("TTx PID") IsNot Nothing AndAlso Not ParentBoard.Variables("TTx PID").IsHidden Then
                        .TTxPidVariable = ParentBoard.Variables("TTx PID")
                    End If
                End With

                EncodersSettings.Add(EncoderSetting)

            Case BoardType.ENRx

                For EncoderIndex As Integer = 1 To 2

                    Dim EncoderSetting As New EncoderSetting
                    With EncoderSetting
                        .EncModeVariable = ParentBoard.Variables("Enc " & EncoderIndex & " Mode")
                        .PcrPidVariable = ParentBoard.Variables("Enc " & EncoderIndex & " Pcr Pid")
                        .VideoPidVariable = ParentBoard.Variables("Enc " & EncoderIndex & " Video Pid")
                        .VideoBrVariable = ParentBoard.Variables("Enc " & EncoderIndex & " Video BR")
                    End With

                    EncodersSettings.Add(EncoderSetting)

                Next

        End Select

        Return EncodersSettings

    End Function

    ''' <summary>
    ''' Builds a remap table for input InputIndex that passes out every PID between the bounds of
    ''' the "Enc Video PID" variable, then uploads it to a per-slot path named with the 1-based
    ''' remap number (input 0 in slot 3 goes to .../slot3/Remap1). Returns True on success and False
    ''' if the user cancels after an error.
    ''' </summary>
    Private Function UploadEncInputRemap(ByVal InputIndex As Byte) As Boolean

        Dim ParentBoard As Board = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_ParentSlotPanel.BoardLocation)

        Dim VideoPifBottomValue As UInt16 = Convert.ToUInt16(ParentBoard.Variables("Enc Video PID").ContinuousProperties.BottomValue)
        Dim VideoPifUpperValue As UInt16 = Convert.ToUInt16(ParentBoard.Variables("Enc Video PID").ContinuousProperties.UpperValue)

        Dim EncRemap As New Remap(InputIndex)
        ' Both bounds are included in the enabled range.
        For VideoPid As Integer = VideoPifBottomValue To VideoPifUpperValue
            EncRemap(VideoPid).EnablePacketOut = True
        Next
        Dim TableBytes() As Byte = EncRemap.CreateTable
        ' Leaves only after a successful upload or a Cancel answer; each Retry repeats the same
        ' upload.
        While True
            Try
                MFR.UploadData(TableBytes, "/tmp/user_ram/mux/slot" & _ParentSlotPanel.BoardLocation & "/Remap" & (InputIndex + 1).ToString, Nothing)
                Exit While
            Catch ex As Exception
                If MyControls.CMessageBox.Show("Error uploading Remap" & (InputIndex + 1) & " file: " + ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    Continue While
                End If
                Return False
            End Try
        End While

        Return True

    End Function

#End Region

End Class
