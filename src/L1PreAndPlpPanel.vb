Public Class L1PreAndPlpPanel

    Private Loaded As Boolean
    Private L1PreData() As Byte
    Private PLPData() As Byte
    Private SettingPanel As Boolean
    Private FreeCells As Integer

    Private _UseLiteProfile As Boolean = False

    Private _T2Frame As Double
    Private _T2FrameDuration As Double

    Private _Automatic As Boolean = True

    Private Clearing As Boolean


#Region "Properties"

    Public ReadOnly Property ParentT2SettingsPanel As T2SettingsPanel
        Get
            ' Assumes the T2SettingsPanel sits exactly three container levels up. Until then this
            ' returns Nothing.
            If Me.Parent IsNot Nothing AndAlso Me.Parent.Parent IsNot Nothing AndAlso Me.Parent.Parent.Parent IsNot Nothing Then
                Return Me.Parent.Parent.Parent
            End If
        End Get
    End Property

    ''' <summary>Gets the PLP at the specified index.</summary>
    ''' <param name="PlpNumber">The number of the PLP.</param>
    ''' <value>The PLP number.</value>
    ''' <returns>The PLP with the specified number</returns>
    Default Public ReadOnly Property Item(ByVal PlpNumber As Integer) As PlpItem
        Get
            Return GetControlByName("PlpItem" & PlpNumber)
        End Get
    End Property

    ''' <summary>Gets the duration of a T2 Frame.</summary>
    ''' <value>The duration of a T2 Frame.</value>
    ''' <returns>The duration of a T2 Frame.</returns>
    Public ReadOnly Property T2FrameDuration As Double
        Get
            Return _T2FrameDuration
        End Get
    End Property

    ''' <summary>Gets or sets a value indicating if the lite profile is used.</summary>
    ''' <value>A value indicating if the lite profile is used.</value>
    ''' <returns>A value indicating if the lite profile is used.</returns>
    Public Property UseLiteProfile As Boolean
        Get
            Return _UseLiteProfile
        End Get
        Set(ByVal value As Boolean)
            _UseLiteProfile = value
            If _UseLiteProfile Then
                SetAsLite()
            End If
        End Set
    End Property

    ''' <summary>Gets or sets a value indicating if the automatic mode is enabled.</summary>
    ''' <value>A value indicating if the automatic mode is enabled.</value>
    ''' <returns>A value indicating if the automatic mode is enabled.</returns>
    Public Property Automatic As Boolean
        Get
            Return _Automatic
        End Get
        Set(ByVal value As Boolean)
            _Automatic = value

            ' These controls are locked in automatic mode because OnFieldChanged and
            ' SetDataSymbolsPerFrameRange overwrite them.
            cmbPilotPattern.Enabled = Not value 'T2Frame
            nudT2FramesPerSuperframe.Enabled = Not value
            nudDataSymbolsPerFrame.Enabled = Not value
            nudSubslicesPerFrame.Enabled = Not value

            lblPlpBitrate.Visible = value

            'PLPS
            For i = 1 To 6
                DirectCast(GetControlByName("PlpItem" & i), PlpItem).Automatic = value
            Next
        End Set
    End Property

    ''' <summary>Gets the T2 Frame.</summary>
    ''' <value>The T2 Frame.</value>
    ''' <returns>The T2 Frame.</returns>
    Public ReadOnly Property T2Frame As Double
        Get
            Return _T2Frame
        End Get
    End Property

    ''' <summary>Gets a value indicating whether any value of this panel has been changed.</summary>
    ''' <value>A value indicating whether any value of this panel has been changed.</value>
    ''' <returns>A value indicating whether any value of this panel has been changed.</returns>
    Public ReadOnly Property IsChanged As Boolean
        Get
            ' The current controls are re-encoded and compared with the snapshot stored by
            ' SetPanel or GetData. Anything the encoding leaves out never counts as a change.
            Dim NewL1PreData() As Byte = GetL1PreData()
            Dim NewPLPData() As Byte = GetPLPData()

            If NewL1PreData.Length <> L1PreData.Length Then
                Return True
            End If
            If NewPLPData.Length <> PLPData.Length Then
                Return True
            End If
            ' This is reached only when both lengths match.
            For i = 0 To NewL1PreData.Length - 1
                If NewL1PreData(i) <> L1PreData(i) Then
                    Return True
                End If
            Next
            For i = 0 To NewPLPData.Length - 1
                If NewPLPData(i) <> PLPData(i) Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property

    ''' <summary>Gets a value indicating whether the number of used cells by the PLPs is not greater than the number of available data cells.</summary>
    ''' <value>A value indicating whether the number of used cells is OK.</value>
    ''' <returns>A value indicating whether the number of used cells is OK.</returns>
    Public ReadOnly Property IsUsedCellsOk As Boolean
        Get
            ' A negative value means the PLPs use more cells than the frame holds, even though the
            ' free cell box shows 0.
            Return FreeCells >= 0
        End Get
    End Property

    ''' <summary>Gets a value indicating whether the T2 Frame duration is OK.</summary>
    ''' <value>A value indicating whether the T2 Frame duration is OK.</value>
    ''' <returns>A value indicating whether the T2 Frame duration is OK.</returns>
    Public ReadOnly Property IsT2FrameDurationOk As Boolean
        Get
            'If frame duration is greater than 250 msec means an error occured, so the current value is not ok
            Return txtT2FrameDuration.BackColor <> Color.Red
        End Get
    End Property

    ''' <summary>Gets a value indicating whether the PLP IDs are OK.</summary>
    ''' <value>A value indicating whether the PLP IDs are OK.</value>
    ''' <returns>A value indicating whether the PLP IDs are OK.</returns>
    Public ReadOnly Property ArePlpIdsOk As Boolean
        Get
            ' Duplicate state exists only as the red colour set by CheckForPlpIds, so changing
            ' that colour changes this result.
            For i = 1 To 6
                'Check if the PLP ID has a red background, this would mean there is an problem with this ID
                If DirectCast(GetControlByName("PlpItem" & i), PlpItem).nudID.BackColor = Color.Red Then
                    Return False
                End If
            Next
            Return True
        End Get
    End Property

    ''' <summary>Gets the total data cells.</summary>
    ''' <value>The total data cells.</value>
    ''' <returns>The total data cells.</returns>
    Public ReadOnly Property TotalDataCells As Integer
        Get
            ' Any non-zero text length counts as True. Empty text, before the first
            ' CalculateTotCells, returns 0.
            If txtTotalCells.TextLength Then
                Return CInt(txtTotalCells.Text)
            Else
                Return 0
            End If
        End Get
    End Property


#End Region



#Region "Public Methods"

    ''' <summary>Set the input L1Pre and PLP data.</summary>
    ''' <param name="L1PreData">The L1Pre signaling data.</param>
    ''' <param name="PLPData">The PLP data.</param>
    Public Sub SetPanel(ByVal L1PreData() As Byte, ByVal PLPData() As Byte)
        ' SettingPanel makes the change handlers return early. Without it, loading would raise
        ' FieldChanged and automatic mode would overwrite the loaded values.
        SettingPanel = True

        'Set field changed event for all the PLPs (once: SetPanel runs on every load)
        Static HandlersAdded As Boolean
        For i = 1 To If(HandlersAdded, 0, 6)
            AddHandler DirectCast(GetControlByName("PlpItem" & i), PlpItem).PlpEnabledChanging, AddressOf PlpItem_PlpEnabledChanging
            AddHandler DirectCast(GetControlByName("PlpItem" & i), PlpItem).PlpEnabledChanged, AddressOf PlpItem_PlpEnabledChanged
            AddHandler DirectCast(GetControlByName("PlpItem" & i), PlpItem).FieldChanged, AddressOf PlpItem_FieldChanged
            AddHandler DirectCast(GetControlByName("PlpItem" & i), PlpItem).UsedCellsChanged, AddressOf PlpItem_UsedCellsChanged
        Next
        HandlersAdded = True

        ' Empty input falls back to the current control state.
        If L1PreData.Length = 0 Then L1PreData = GetL1PreData()
        If PLPData.Length = 0 Then PLPData = GetPLPData()

        Me.L1PreData = L1PreData
        Me.PLPData = PLPData

        If L1PreData.Length Then
            SetL1PreControls()
        End If

        If PLPData.Length Then
            SetPlpControls()
        End If

        ' The pilot pattern list must exist before CalculateTotCells reads it. Used cells must be
        ' summed before CalculateTotCells derives free cells from them.
        SetPilotPatternList()
        CalculateT2FrameDuration()
        CalculateUsedCells()
        CalculateTotCells()
        ' This runs while SettingPanel is still True, so automatic mode does not force the symbol
        ' count to the maximum.
        SetDataSymbolsPerFrameRange()

        SettingPanel = False
    End Sub

    ''' <summary>Gets the data of this panel.</summary>
    ''' <returns>The data.</returns>
    Public Function GetData() As Byte()
        ' The snapshot is refreshed here, so IsChanged returns False right after a call.
        L1PreData = GetL1PreData()
        PLPData = GetPLPData()

        Dim Data(287) As Byte

        ' The layout is bytes 0-31 for the L1 pre data and bytes 32-287 for six 32-byte PLP
        ' records.
        Array.Copy(L1PreData, Data, 32)
        Array.Copy(PLPData, 0, Data, 32, 256)

        Return Data
    End Function

    ''' <summary>Cancel all the changes of the L1Pre signaling.</summary>
    Public Sub CancelL1PreChanges()
        ' Clearing stops OnFieldChanged from applying automatic defaults while the stored values
        ' are restored.
        Clearing = True
        SetL1PreControls()
        Clearing = False
    End Sub

    ''' <summary>Cancel all the changes of the PLPs.</summary>
    Public Sub CancelPlpChanges()
        Clearing = True
        SetPlpControls()
        ' The restored IDs are checked again, as the handlers skip it while Clearing.
        CheckForPlpIds()
        Clearing = False
    End Sub

#End Region

#Region "Events"

    Public Event FieldChanged(ByVal RecalculateMaxBitrate As Boolean)
    Public Event PlpItemEnableChanged(ByVal PlpItem As PlpItem)
    Public Event FreeCellsChanged()
    Public Event T2FrameDurationChanged()

    Private Sub T2SettingsPanel_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Loaded keeps the combo handlers idle for selection changes made before the panel is
        ' first shown.
        FreeCells = 0
        Loaded = True
    End Sub

    Private Sub nudCellId_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudCellId.ValueChanged
        If SettingPanel Then Return
        OnFieldChanged()
        RaiseEvent FieldChanged(False)
    End Sub

    Private Sub nudNetworkId_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudNetworkId.ValueChanged
        If SettingPanel Then Return
        OnFieldChanged()
        RaiseEvent FieldChanged(False)
    End Sub

    Private Sub nudT2SystemId_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudT2SystemId.ValueChanged
        If SettingPanel Then Return
        OnFieldChanged()
        RaiseEvent FieldChanged(False)
    End Sub

    Private Sub cmbSystemMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSystemMode.SelectedIndexChanged
        If Loaded = False OrElse SettingPanel Then Return
        SetPilotPatternList()
        CalculateTotCells()
        OnFieldChanged()
        RaiseEvent FieldChanged(False)
    End Sub

    Private Sub cmbBandwidth_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbBandwidth.SelectedIndexChanged
        If Loaded = False OrElse SettingPanel Then Return
        SetDataSymbolsPerFrameRange()
        CalculateTotCells()
        CalculateT2FrameDuration()
        OnFieldChanged()
        RaiseEvent FieldChanged(False)
    End Sub

    Private Sub cmbPaprMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPaprMode.SelectedIndexChanged
        If SettingPanel Then Return
        OnFieldChanged()
        RaiseEvent FieldChanged(False)
    End Sub

    Private Sub cmbFftMode_SelectedIndexChanging(ByVal sender As Object, ByRef e As MyControls.ReadOnlyComboBox.SelectedIndexChangingEventArgs) Handles cmbFftMode.SelectedIndexChanging
        If Loaded = False OrElse SettingPanel Then Return
        ' The ByRef flag vetoes the change when no pilot pattern fits the FFT mode and guard
        ' interval.
        CheckPilotPatternList(e.Cancel)
    End Sub

    Private Sub cmbFftMode_SelectedIndexChanged(ByVal sender As Object, ByVal Byvale As EventArgs) Handles cmbFftMode.SelectedIndexChanged
        If Loaded = False OrElse SettingPanel Then Return
        ' The guard interval is kept if the new FFT mode still offers it. Otherwise the first
        ' allowed one is taken.
        Dim SelectedGuardIterval As String = cmbGuardInterval.SelectedItem
        cmbGuardInterval.Items.Clear()
        cmbGuardInterval.Items.AddRange(T2Tables.GetGuardIntervals(cmbFftMode.SelectedItem))
        If cmbGuardInterval.Items.Contains(SelectedGuardIterval) Then
            cmbGuardInterval.SelectedItem = SelectedGuardIterval
        Else
            cmbGuardInterval.SelectedIndex = 0
        End If

        ' The pilot pattern list depends on the rebuilt guard interval list, and the cell count
        ' depends on the pilot pattern, so this order matters. Automatic mode derives the PLP
        ' fields from the new cell count and duration, so OnFieldChanged comes after them.
        SetPilotPatternList()
        CalculateTotCells()
        CalculateT2FrameDuration()
        SetDataSymbolsPerFrameRange()
        OnFieldChanged()
        RaiseEvent FieldChanged(False)
    End Sub

    Private Sub cmbGuardInterval_SelectedIndexChanging(ByVal sender As Object, ByRef e As MyControls.ReadOnlyComboBox.SelectedIndexChangingEventArgs) Handles cmbGuardInterval.SelectedIndexChanging
        If Loaded = False OrElse SettingPanel Then Return
        CheckPilotPatternList(e.Cancel)
    End Sub

    Private Sub cmbGuardInterval_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbGuardInterval.SelectedIndexChanged
        If Loaded = False OrElse SettingPanel Then Return
        SetPilotPatternList()
        CalculateTotCells()
        CalculateT2FrameDuration()
        SetDataSymbolsPerFrameRange()
        OnFieldChanged()
        RaiseEvent FieldChanged(False)
    End Sub

    Private Sub cmbPilotPattern_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPilotPattern.SelectedIndexChanged
        If Loaded = False OrElse SettingPanel Then Return
        OnFieldChanged()
        CalculateTotCells()
        RaiseEvent FieldChanged(False)
    End Sub

    Private Sub nudT2FramesPerSuperframe_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudT2FramesPerSuperframe.ValueChanged
        If Loaded = False OrElse SettingPanel Then Return
        OnFieldChanged()
        RaiseEvent FieldChanged(False)
    End Sub

    Private Sub nudDataSymbolsPerFrame_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudDataSymbolsPerFrame.ValueChanged
        If Loaded = False OrElse SettingPanel Then Return
        CalculateTotCells()
        CalculateT2FrameDuration()
        OnFieldChanged()
        RaiseEvent FieldChanged(False)
    End Sub

    Private Sub nudSubslicesPerFrame_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudSubslicesPerFrame.ValueChanged
        If Loaded = False OrElse SettingPanel Then Return
        OnFieldChanged()
        RaiseEvent FieldChanged(False)
    End Sub


    Private Sub PlpItem_PlpEnabledChanging(ByVal sender As PlpItem, ByRef Cancel As Boolean)
        'Check if there is at least one PLP enabled
        If SettingPanel Then Return
        ' Any other enabled PLP lets the change through. Otherwise the sender is the last enabled
        ' PLP and its disabling is cancelled.
        For i = 1 To 6
            Dim PlpItem As PlpItem = DirectCast(GetControlByName("PlpItem" & i), PlpItem)
            If PlpItem IsNot sender AndAlso PlpItem.PlpEnabled Then
                Return
            End If
        Next
        MyControls.CMessageBox.Show("At least one PLP must be enabled.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Cancel = True
    End Sub

    Private Sub PlpItem_PlpEnabledChanged(ByVal sender As PlpItem)
        RaiseEvent PlpItemEnableChanged(sender)
    End Sub

    Private Sub PlpItem_FieldChanged(ByVal sender As PlpItem)
        If SettingPanel Then Return
        If Clearing = False Then
            OnFieldChanged()
            CheckForPlpIds()
        End If
        ' PLP changes always request a maximum bitrate recalculation, even while restoring. L1 pre
        ' fields pass False.
        RaiseEvent FieldChanged(True)
    End Sub

    Private Sub PlpItem_UsedCellsChanged(ByVal sender As PlpItem)
        If Loaded = False OrElse SettingPanel Then Return
        CalculateUsedCells()
        CalculateFreeCells()
    End Sub

    Private Sub OnFieldChanged()
        ' Outside automatic mode, while restoring, or before the panel is nested under a
        ' T2SettingsPanel, no defaults are forced. Otherwise every field change resets these
        ' controls.
        If ParentT2SettingsPanel Is Nothing OrElse Clearing OrElse Not _Automatic Then Return

        cmbPilotPattern.SelectedIndex = 0
        nudT2FramesPerSuperframe.Value = 2
        nudSubslicesPerFrame.Value = 1 '1 Subslice per T2 Frame

        For i As Integer = 1 To 6
            Dim PlpItem As PlpItem = DirectCast(GetControlByName("PlpItem" & i), PlpItem)
            If PlpItem.PlpEnabled = False Then Continue For
            PlpItem.cmbBbHeaderType.SelectedItem = "High Eff"
            PlpItem.cmbNullPacketDeletion.SelectedItem = "Disabled"
            PlpItem.cmbISSY.SelectedItem = "Long"
            PlpItem.cmbRotation.SelectedItem = "Normal"
            ' The longest FEC frame the profile has: 64k, or 16k in lite profile, which has no 64k.
            PlpItem.cmbFecType.SelectedIndex = PlpItem.cmbFecType.Items.Count - 1
            PlpItem.cmbTiType.SelectedItem = "Single"
        Next
        RecalculateBitrates()
    End Sub

    Private Sub RecalculateBitrates()
        Dim RightPanel As L1PreAndPlpPanel
        ' A base panel also recalculates the lite panel's PLPs, and a lite panel the base panel's.
        ' The caller has already checked that ParentT2SettingsPanel is not Nothing.
        If Not _UseLiteProfile Then
            RightPanel = ParentT2SettingsPanel.LiteL1PreAndPlpPanel
        Else
            RightPanel = ParentT2SettingsPanel.BaseL1PreAndPlpPanel
        End If

        For i As Integer = 1 To 6
            Dim PlpItem As PlpItem = DirectCast(GetControlByName("PlpItem" & i), PlpItem)
            'Calculate PLP fields for this panel
            If PlpItem.PlpEnabled Then
                PlpItem.CalculateFieldsByBitrate()
            End If
            'Calculate PLP fields for right panel
            If RightPanel(i).PlpEnabled Then
                RightPanel(i).CalculateFieldsByBitrate()
            End If
        Next
    End Sub


    Private Sub tpgPlp_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tpgPlp.SizeChanged
        Dim height As Integer = tpgPlp.Height
        ' Each PLP column is stretched to the full tab page height.
        PlpItem1.Height = height
        PlpItem2.Height = height
        PlpItem3.Height = height
        PlpItem4.Height = height
        PlpItem5.Height = height
        PlpItem6.Height = height
    End Sub

#End Region

#Region "Setter Methods"

    Private Sub SetAsLite()
        _UseLiteProfile = True

        'Remove Not available FFT Modes (1k, 32k, 32k Extended) and Pilot Patterns (PP8)
        cmbFftMode.Items.Remove("1k")
        cmbFftMode.Items.Remove("32k")
        cmbFftMode.Items.Remove("32k Extended")
        cmbPilotPattern.Items.Remove("PP8")

        'For every PLP set it as lite
        For i = 1 To 6
            DirectCast(GetControlByName("PlpItem" & i), PlpItem).SetAsLite()
        Next
    End Sub

    Private Sub SetL1PreControls()
        Dim GuardIntervalStr As String
        If L1PreData Is Nothing Then L1PreData = GetL1PreData()

        ' Fields are packed least significant bit first and may span bytes. Byte 0 holds PAPR in
        ' bits 0-3 and bandwidth in bits 4-7. Byte 1 holds system mode in bit 0, FFT size in bits
        ' 2-4, the extended flag in bit 5 and the low two guard interval bits in bits 6-7.
        Dim PAPR_MODE As Integer = L1PreData(0) And 15
        Dim BANDWIDTH As Integer = (L1PreData(0) And 240) >> 4
        Dim SYSTEM_MODE As Integer = L1PreData(1) And 1
        Dim FFT_SIZE As Byte = (L1PreData(1) And 28) >> 2
        Dim FFT_EXTENDED As Byte = (L1PreData(1) And 32) >> 5
        Dim GI_FRACTION As Byte = ((L1PreData(2) And 1) << 2) Or ((L1PreData(1) And 192) >> 6)
        Dim PILOT_PATTERN As Integer = ((L1PreData(3) And 1) << 3) Or ((L1PreData(2) And 224) >> 5)
        ' The 12-bit symbol count takes its low 7 bits from byte 3 bits 1-7 and its high 5 bits
        ' from byte 4 bits 0-4. Example: bytes 88 and 2 give (2 << 7) Or 44 = 300.
        Dim NUM_DATA_SYMBOLS As Integer = ((L1PreData(4) And 31) << 7) Or ((L1PreData(3) And 254) >> 1)
        Dim FRAMES_PER_SUPERFRAME As Byte = ((L1PreData(5) And 31) << 3) Or ((L1PreData(4) And 224) >> 5)
        ' The 15-bit subslice count takes 3 bits from byte 5, all of byte 6 and 4 bits from byte
        ' 7. The three 16-bit IDs below each use a high nibble, one full byte and the next low
        ' nibble.
        Dim SUBSLICES_PER_FRAME As Integer = ((L1PreData(7) And 15) << 11) Or (CInt(L1PreData(6)) << 3) Or ((L1PreData(5) And 224) >> 5)
        Dim CELL_ID As Integer = ((L1PreData(9) And 15) << 12) Or (CInt(L1PreData(8)) << 4) Or ((L1PreData(7) And 240) >> 4)
        Dim NETWORK_ID As Integer = ((L1PreData(11) And 15) << 12) Or (CInt(L1PreData(10)) << 4) Or ((L1PreData(9) And 240) >> 4)
        Dim T2_SYSTEM_ID As Integer = ((L1PreData(13) And 15) << 12) Or (CInt(L1PreData(12)) << 4) Or ((L1PreData(11) And 240) >> 4)

        nudCellId.Value = CELL_ID
        nudT2SystemId.Value = T2_SYSTEM_ID
        nudNetworkId.Value = NETWORK_ID
        cmbSystemMode.SelectedIndex = SYSTEM_MODE
        cmbBandwidth.SelectedIndex = BANDWIDTH
        cmbPaprMode.SelectedIndex = PAPR_MODE
        If FFT_SIZE < 3 Then
            ' SetAsLite removes "1k", which shifts every remaining FFT entry down one index. That
            ' is why one is subtracted in lite mode. Example: 16k Extended is code 4 with the flag
            ' set, so index 6, or 5 in lite mode.
            cmbFftMode.SelectedIndex = FFT_SIZE - IIf(_UseLiteProfile, 1, 0)
        Else
            If FFT_EXTENDED = 0 Then
                Select Case FFT_SIZE
                    Case 3
                        cmbFftMode.SelectedIndex = 3 - IIf(_UseLiteProfile, 1, 0)
                    Case 4
                        cmbFftMode.SelectedIndex = 5 - IIf(_UseLiteProfile, 1, 0)
                    Case 5
                        cmbFftMode.SelectedIndex = 7 - IIf(_UseLiteProfile, 1, 0)
                End Select
            Else
                Select Case FFT_SIZE
                    Case 3
                        cmbFftMode.SelectedIndex = 4 - IIf(_UseLiteProfile, 1, 0)
                    Case 4
                        cmbFftMode.SelectedIndex = 6 - IIf(_UseLiteProfile, 1, 0)
                    Case 5
                        cmbFftMode.SelectedIndex = 8 - IIf(_UseLiteProfile, 1, 0)
                End Select
            End If
        End If

        ' This code-to-text table must stay identical to the one in GetL1PreData.
        Select Case GI_FRACTION
            Case 0 : GuardIntervalStr = "1/32"
            Case 1 : GuardIntervalStr = "1/16"
            Case 2 : GuardIntervalStr = "1/8"
            Case 3 : GuardIntervalStr = "1/4"
            Case 4 : GuardIntervalStr = "1/128"
            Case 5 : GuardIntervalStr = "19/128"
            Case 6 : GuardIntervalStr = "19/256"
        End Select
        cmbGuardInterval.SelectedItem = GuardIntervalStr
        ' The pilot pattern code is zero based, so code 0 selects "PP1". GetL1PreData strips "PP"
        ' and subtracts 1.
        cmbPilotPattern.SelectedItem = "PP" & PILOT_PATTERN + 1
        nudT2FramesPerSuperframe.Value = FRAMES_PER_SUPERFRAME
        Label213.CausesValidation = (SUBSLICES_PER_FRAME <> 0)
        ' The range is set before the value because NumericUpDown rejects values outside Minimum
        ' and Maximum, and the range depends on the FFT, guard interval and bandwidth decoded
        ' above.
        SetDataSymbolsPerFrameRange()
        nudDataSymbolsPerFrame.Value = NUM_DATA_SYMBOLS
        nudSubslicesPerFrame.Value = SUBSLICES_PER_FRAME
    End Sub

    Private Sub SetPlpControls()
        If PLPData Is Nothing Then PLPData = GetPLPData()

        Dim i As Integer = 0
        For p As Integer = 1 To 6
            Dim PlpItemData(31) As Byte
            ' PLPData needs at least 192 bytes for six 32-byte records at offsets 0, 32, ..., 160,
            ' or Array.Copy throws. GetPLPData leaves bytes 192-255 zero.
            Array.Copy(PLPData, i, PlpItemData, 0, 32)
            DirectCast(GetControlByName("PlpItem" & p), PlpItem).SetItem(PlpItemData)
            i += 32
        Next
    End Sub

#End Region

#Region "Getter Methods"

    Private Function GetL1PreData() As Byte()
        Dim Data(31) As Byte
        Dim Misc_FFT_SIZE As Byte
        Dim Misc_GI_FRACTION As Byte

        Data(0) = (cmbPaprMode.SelectedIndex And 15) Or ((cmbBandwidth.SelectedIndex << 4) And 240)

        Dim L1PostExtension As Byte = 0
        If cmbFftMode.SelectedItem.ToString().Contains("Extended") Then
            L1PostExtension = 1
        End If

        Dim Misc_FFT_SIZE_Numerical As Integer
        Select Case cmbFftMode.SelectedItem
            Case "1k" : Misc_FFT_SIZE_Numerical = 0
            Case "2k" : Misc_FFT_SIZE_Numerical = 1
            Case "4k" : Misc_FFT_SIZE_Numerical = 2
            Case "8k" : Misc_FFT_SIZE_Numerical = 3
            Case "8k Extended" : Misc_FFT_SIZE_Numerical = 4
            Case "16k" : Misc_FFT_SIZE_Numerical = 5
            Case "16k Extended" : Misc_FFT_SIZE_Numerical = 6
            Case "32k" : Misc_FFT_SIZE_Numerical = 7
            Case "32k Extended" : Misc_FFT_SIZE_Numerical = 8
        End Select

        If Misc_FFT_SIZE_Numerical < 3 Then
            Misc_FFT_SIZE = CByte(Misc_FFT_SIZE_Numerical)
        Else
            ' For 8k and above the size code is log2 of the number before "k": 8k gives 3, 16k
            ' gives 4 and 32k gives 5. The extended variants share that code and set bit 5
            ' instead.
            Misc_FFT_SIZE = CByte(Math.Log10(CDbl(cmbFftMode.SelectedItem.ToString().Split("k"c)(0))) / Math.Log10(2))
        End If

        Select Case cmbGuardInterval.SelectedItem
            Case "1/32" : Misc_GI_FRACTION = 0
            Case "1/16" : Misc_GI_FRACTION = 1
            Case "1/8" : Misc_GI_FRACTION = 2
            Case "1/4" : Misc_GI_FRACTION = 3
            Case "1/128" : Misc_GI_FRACTION = 4
            Case "19/128" : Misc_GI_FRACTION = 5
            Case "19/256" : Misc_GI_FRACTION = 6
        End Select

        Data(1) = (cmbSystemMode.SelectedIndex) Or ((Misc_FFT_SIZE << 2) And 28) Or ((L1PostExtension << 5) And 32) Or ((Misc_GI_FRACTION << 6) And 192)

        Dim Misc_REGEN_FLAG As Byte = CByte(CDbl(cmbPilotPattern.SelectedItem.ToString().Substring(2)) - 1)

        ' Bit 1 of byte 2 is always written as 1, and SetL1PreControls ignores it. Bytes 14 to 31
        ' stay zero.
        Data(2) = ((Misc_GI_FRACTION >> 2) And 1) Or ((Misc_REGEN_FLAG << 5) And 224) Or 2
        ' This must mirror the decoding in SetL1PreControls. Example: 300 symbols give (600 And
        ' 254) = 88 in byte 3 and (300 >> 7) = 2 in byte 4.
        Data(3) = ((Misc_REGEN_FLAG >> 3) And 1) Or ((nudDataSymbolsPerFrame.Value << 1) And 254)
        Data(4) = ((nudDataSymbolsPerFrame.Value >> 7) And 31) Or ((nudT2FramesPerSuperframe.Value << 5) And 224)
        Data(5) = ((nudT2FramesPerSuperframe.Value >> 3) And 31) Or ((nudSubslicesPerFrame.Value << 5) And 224)
        Data(6) = ((nudSubslicesPerFrame.Value >> 3) And 255)
        Data(7) = ((nudSubslicesPerFrame.Value >> 11) And 15) Or ((nudCellId.Value << 4) And 240)
        Data(8) = ((nudCellId.Value >> 4) And 255)
        Data(9) = ((nudCellId.Value >> 12) And 15) Or ((nudNetworkId.Value << 4) And 240)
        Data(10) = ((nudNetworkId.Value >> 4) And 255)
        Data(11) = ((nudNetworkId.Value >> 12) And 15) Or ((nudT2SystemId.Value << 4) And 240)
        Data(12) = ((nudT2SystemId.Value >> 4) And 255)
        Data(13) = ((nudT2SystemId.Value >> 12) And 15)

        Return Data
    End Function

    Private Function GetPLPData() As Byte()
        Dim Data(255) As Byte
        For i = 0 To 5
            Array.Copy(DirectCast(GetControlByName("PlpItem" & i + 1), PlpItem).GetData(), 0, Data, 32 * i, 32)
        Next
        Return Data
    End Function

#End Region

#Region "Help Methods"

    Private Sub CheckPilotPatternList(ByRef cancel As Boolean)
        Dim items() As String
        If cmbSystemMode.SelectedItem = "SISO" Then
            items = T2Tables.GetSisoPilotPatterns(cmbFftMode.SelectedItem, cmbGuardInterval.SelectedItem, _UseLiteProfile)
        Else
            items = T2Tables.GetMisoPilotPatterns(cmbFftMode.SelectedItem, cmbGuardInterval.SelectedItem, _UseLiteProfile)
        End If
        If items.Length = 0 Then
            MyControls.CMessageBox.Show("FFT Mode and Guard Interval combination not valid.", "")
            cancel = True
        End If
    End Sub

    Private Sub SetPilotPatternList()
        Dim items() As String
        If cmbSystemMode.SelectedItem = "SISO" Then
            items = T2Tables.GetSisoPilotPatterns(cmbFftMode.SelectedItem, cmbGuardInterval.SelectedItem, _UseLiteProfile)
        Else
            items = T2Tables.GetMisoPilotPatterns(cmbFftMode.SelectedItem, cmbGuardInterval.SelectedItem, _UseLiteProfile)
        End If

        Dim SelectedPP As String = cmbPilotPattern.SelectedItem
        cmbPilotPattern.Items.Clear()
        cmbPilotPattern.Items.AddRange(items)
        If cmbPilotPattern.Items.Contains(SelectedPP) Then
            cmbPilotPattern.SelectedItem = SelectedPP
        Else
            cmbPilotPattern.SelectedIndex = 0
        End If
        If cmbPilotPattern.SelectedIndex = -1 Then cmbPilotPattern.SelectedItem = cmbPilotPattern.Items(0)
    End Sub

    Private Sub SetDataSymbolsPerFrameRange()

        ' 32k allows a minimum of 3 data symbols. Every other mode allows 7.
        If CStr(cmbFftMode.SelectedItem).Contains("32k") Then nudDataSymbolsPerFrame.Minimum = 3 Else nudDataSymbolsPerFrame.Minimum = 7

        Dim Max_Frame_Length As Integer
        ' Parsing uses en-US so that "1.7" reads the same under any user locale.
        Dim BandwidthInMHz As Double = Double.Parse(cmbBandwidth.SelectedItem.ToString().Split(" ")(0), Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"))
        If BandwidthInMHz = 1.7 Then
            Max_Frame_Length = T2Tables.GetMaxFrameLengthFor1p7MHzBandwidth(cmbFftMode.SelectedItem, cmbGuardInterval.SelectedItem)
        Else
            ' The 8 MHz limit scales linearly with bandwidth and rounds down. Example: a limit of
            ' 100 at 7 MHz gives floor(87.5) = 87.
            Max_Frame_Length = Math.Floor(T2Tables.GetMaxFrameLengthFor8MHzBandwidth(cmbFftMode.SelectedItem, cmbGuardInterval.SelectedItem) * BandwidthInMHz / 8)
        End If
        Dim Np2 As Integer = T2Tables.GetNp2(cmbFftMode.SelectedItem)

        nudDataSymbolsPerFrame.Maximum = Max_Frame_Length - Np2

        ' Automatic mode always pins the symbol count to the largest allowed value.
        If _Automatic AndAlso Not SettingPanel Then nudDataSymbolsPerFrame.Value = nudDataSymbolsPerFrame.Maximum

        lblDataSymbolsPerFrameRange.Text = "[" & nudDataSymbolsPerFrame.Minimum & "÷" & nudDataSymbolsPerFrame.Maximum & "]"
    End Sub

    Private Sub CheckForPlpIds()
        ' PlpChecked holds the indexes already found in a duplicate pair, so a later non-matching
        ' comparison cannot reset their red colour. Example: IDs 5, 5, 7 mark items 1 and 2 red
        ' and reset item 3.
        Dim PlpChecked As New List(Of Integer)

        For i = 1 To 6
            Dim PlpItem As PlpItem = DirectCast(GetControlByName("PlpItem" & i), PlpItem)
            ' Disabled PLPs are neither compared nor recoloured.
            If PlpItem.PlpEnabled = False Then Continue For
            ' Each enabled ID starts unmarked, so one with no enabled PLP left to compare with
            ' loses the red of a former duplicate.
            If Not PlpChecked.Contains(i) Then
                PlpItem.nudID.BackColor = SystemColors.Window
                PlpItem.nudID.ForeColor = SystemColors.WindowText
            End If
            For x = 1 To 6
                'Go on with the iteration if:
                ' this ID was checked or the current ID is the same ID (comparing index)
                If x = i OrElse PlpChecked.Contains(x) Then Continue For

                Dim PlpItem2 As PlpItem = DirectCast(GetControlByName("PlpItem" & x), PlpItem)
                If PlpItem2.PlpEnabled = False Then Continue For

                'Check if two enabled PLPs have the same ID
                If PlpItem2.nudID.Value = PlpItem.nudID.Value Then
                    'The current iterated ID is duplicated
                    'So set a red background to this ID
                    PlpItem.nudID.BackColor = Color.Red
                    PlpItem.nudID.ForeColor = Color.Yellow
                    'And it has to be colored too the previous checked duplicated ID
                    PlpItem2.nudID.BackColor = Color.Red
                    PlpItem2.nudID.ForeColor = Color.Yellow
                    'Then we add to the list the checked indexes
                    If Not PlpChecked.Contains(i) Then PlpChecked.Add(i)
                    If Not PlpChecked.Contains(x) Then PlpChecked.Add(x)
                Else
                    'If the current iterated ID has not been previously checked, so set the back color as it hasn't duplicated IDs
                    If Not PlpChecked.Contains(i) Then
                        PlpItem.nudID.BackColor = SystemColors.Window
                        PlpItem.nudID.ForeColor = SystemColors.WindowText
                    End If
                    'And the previous one random checked ID can be re-updated back setting the same back color
                    If Not PlpChecked.Contains(x) Then
                        PlpItem2.nudID.BackColor = SystemColors.Window
                        PlpItem2.nudID.ForeColor = SystemColors.WindowText
                    End If
                End If
            Next
        Next
    End Sub

    Private Sub CalculateUsedCells()
        Dim UsedDataCells As Integer = 0
        For i = 1 To 6
            ' UsedCells is summed for all six items without checking PlpEnabled.
            UsedDataCells += DirectCast(GetControlByName("PlpItem" & i), PlpItem).UsedCells
        Next

        pbtbUsedCells.Value = UsedDataCells
    End Sub

    Private Sub CalculateTotCells()
        Dim Cp2 As Integer = T2Tables.GetCp2(cmbFftMode.SelectedItem, cmbSystemMode.SelectedIndex)
        Dim Np2 As Integer = T2Tables.GetNp2(cmbFftMode.SelectedItem)
        ' This needs a selected pilot pattern, so SetPilotPatternList must run first.
        Dim Cdata As Integer = T2Tables.GetCdata(cmbFftMode.SelectedItem, cmbPilotPattern.SelectedItem.ToString().Substring(2))
        Dim Cfc As Integer = T2Tables.GetCfc(cmbFftMode.SelectedItem, cmbPilotPattern.SelectedItem.ToString().Substring(2))

        Dim Total As Integer
        If Cfc Then
            ' When the frame-closing symbol carries Cfc cells, it replaces one ordinary data
            ' symbol. Example: Np2 = 1, Cp2 = 1000, 10 symbols, Cdata = 500, Cfc = 400 gives 1000
            ' + 9 * 500 + 400 = 5900. Without Cfc the result is 6000.
            Total = Np2 * Cp2 + (nudDataSymbolsPerFrame.Value - 1) * Cdata + Cfc
        Else
            Total = Np2 * Cp2 + nudDataSymbolsPerFrame.Value * Cdata
        End If
        txtTotalCells.Text = CStr(Total)
        ' When the used cells exceed this maximum, the bar shows its over-range colours.
        pbtbUsedCells.MaxValue = Total

        CalculateFreeCells()
    End Sub

    Private Sub CalculateFreeCells()
        ' txtTotalCells must already hold a number from CalculateTotCells. The field keeps the
        ' unclamped value, so it can go negative, while the text box shows at least 0.
        Dim FreeCells As Integer = txtTotalCells.Text - pbtbUsedCells.Value
        Me.FreeCells = FreeCells
        If FreeCells < 0 Then FreeCells = 0
        txtFreeCells.Text = FreeCells
        RaiseEvent FreeCellsChanged()
    End Sub

    Private Sub CalculateT2FrameDuration()
        Dim Np2 As Integer = T2Tables.GetNp2(cmbFftMode.SelectedItem)

        Dim Ts As Integer = nudDataSymbolsPerFrame.Value + Np2

        ' log2 of the number before "k", plus 10, gives the FFT exponent: 16k gives 14, so 16384
        ' samples.
        Dim Nfft As Integer = CInt(Math.Log10(cmbFftMode.SelectedItem.ToString().Split("k"c)(0)) / Math.Log10(2) + 10)
        Dim Nfft_d As Double = 2 ^ Nfft

        Dim GuardIntervals() As String = cmbGuardInterval.SelectedItem.ToString().Split("/")
        ' This is the samples per symbol including the guard. Example: 16384 * (1 + 1/16) = 17408.
        Dim Tg As Double = Nfft_d * (1 + CDbl(GuardIntervals(0)) / CDbl(GuardIntervals(1)))


        Dim BandwidthInMHz As Double = Double.Parse(cmbBandwidth.SelectedItem.ToString().Split(" ")(0), Globalization.NumberStyles.Any, New Globalization.CultureInfo("En-US"))
        Dim T_ As Double

        If BandwidthInMHz = 1.7 Then
            T_ = 5.419847328244275E-07
        Else
            ' For 8 MHz this gives 1 / (64 * 8/7 * 0.125e6) = 109.375 ns per sample.
            T_ = 1 / (64 * (BandwidthInMHz / 7) * 0.125 * 10 ^ 6)
        End If

        ' Example: 16k, 1/16, 8 MHz, 41 data symbols and Np2 = 1 give 42 * 17408 + 2048 = 733184
        ' samples, which at 109.375 ns is 80.2 ms.
        _T2Frame = Ts * Tg + 2048 'Length of a T2 Frame (in samples)
        _T2FrameDuration = _T2Frame * T_


        txtT2FrameDuration.Text = Format(_T2FrameDuration * 1000, "0.0")
        ' IsT2FrameDurationOk reads this colour, so the colour is the only record of the 250 ms
        ' check.
        If _T2FrameDuration * 1000 > 250 Then
            txtT2FrameDuration.BackColor = Color.Red
            txtT2FrameDuration.ForeColor = Color.Yellow
        Else
            txtT2FrameDuration.BackColor = SystemColors.Control
            txtT2FrameDuration.ForeColor = SystemColors.WindowText
        End If
        RaiseEvent T2FrameDurationChanged()
    End Sub

    Private Function GetControlByName(ByVal Name As String) As Control
        ' Every lookup by number resolves to the instance field named "_" plus the control name,
        ' matched without regard to case. Renaming PlpItem1 to PlpItem6 breaks all numbered
        ' access. An unknown name, such as PlpItem7, returns Nothing.
        Dim Ctr As Reflection.FieldInfo = Me.GetType.GetField("_" & Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        If Ctr Is Nothing Then
            Return Nothing
        Else
            Return DirectCast(Ctr.GetValue(Me), Control)
        End If
    End Function

#End Region

End Class
