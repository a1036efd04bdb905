''' <summary>
''' Edits one PLP's signalling fields in a user control. SetItem unpacks a PLP byte record into
''' combo and numeric boxes, and GetData packs the same controls back into a 32-byte record using
''' the mirrored bit layout. Control change handlers raise FieldChanged. Changes to constellation,
''' FEC type, FEC blocks, TI length or the enabled state call CalculateUsedCells, which feeds
''' UsedCellsChanged, the minimum TI length and the TI efficiency. A bitrate typed into nudBitrate
''' runs CalculateFieldsByBitrate, which reads sibling PLPs and frame figures through the parent
''' panel to pick constellation, code rate and block count. The Setting and Internal flags mute
''' handlers during programmatic loads, and SetAsLite changes the item lists that stored indexes
''' refer to.
''' </summary>
Public Class PlpItem

    Private _PlpEnabled As Boolean = False
    ''' <summary>
    ''' True while SetItem loads and while nudTiLength_ValueChanged recalculates; handlers and
    ''' CalculateMinTiLength check it to skip recalculation and value writes.
    ''' </summary>
    Private Setting As Boolean
    ''' <summary>
    ''' Keeps the computed cell count even for a disabled PLP, whose text box shows 0.
    ''' </summary>
    Private _UsedCells As Integer

    ''' <summary>
    ''' Set only by SetAsLite; it picks which panel's frame CalculateFieldsByBitrate reads and turns
    ''' on the 256QAM checks in the changing handlers.
    ''' </summary>
    Private UseLiteProfile As Boolean = False
    Private _Automatic As Boolean = True
    ''' <summary>
    ''' True only inside SetBitrate, so a programmatic bitrate does not trigger
    ''' CalculateFieldsByBitrate.
    ''' </summary>
    Private Internal As Boolean = False

    Enum Profile
        Base
        Lite
    End Enum

    Private Property ParentL1PreAndPlpPanel As L1PreAndPlpPanel
        Get
            ' Casts the control three parents up, so the item must sit at that depth below an
            ' L1PreAndPlpPanel; the setter ignores its value.
            Return Me.Parent.Parent.Parent
        End Get
        Set(ByVal value As L1PreAndPlpPanel)

        End Set
    End Property

    Public Property Automatic As Boolean
        Get
            Return _Automatic
        End Get
        Set(ByVal value As Boolean)
            _Automatic = value

            ' With automatic on, the height reaches the bitrate box, otherwise the used-cells box,
            ' each plus 3 pixels and the header height.
            Me.Height = IIf(value, nudBitrate.Bottom + 3 + pnlTop.Height, txtUsedCells.Bottom + 3 + pnlTop.Height)
            cmbBbHeaderType.Enabled = Not value
            cmbNullPacketDeletion.Enabled = Not value
            cmbISSY.Enabled = Not value

            cmbConstellation.Enabled = Not value
            cmbRotation.Enabled = Not value
            cmbCodeRate.Enabled = Not value
            cmbFecType.Enabled = Not value
            nudFecBlocks.Enabled = Not value
            cmbTiType.Enabled = Not value
            nudTiLength.Enabled = Not value
        End Set
    End Property

    Public Property PlpNumber As Integer
        Get
            ' Reads the number back from the header text, so "PLP 5" yields "5", converted
            ' implicitly to Integer; the header must keep the form written by the setter.
            Return pnlTop.Text.Substring(4)
        End Get
        Set(value As Integer)
            pnlTop.Text = "PLP " & value
            ' Setting nudID raises its ValueChanged handler and so FieldChanged.
            nudID.Value = value
        End Set
    End Property

    Public Property PlpEnabled As Boolean
        Get
            Return _PlpEnabled
        End Get
        Set(ByVal value As Boolean)
            _PlpEnabled = value

            If value Then
                pnlTop.BackColor = Color.LightYellow
                pnlTop.BackColor2 = Color.Khaki
                pnlTop.BorderColor = Color.Khaki
            Else
                pnlTop.BackColor = Color.Khaki
                pnlTop.BackColor2 = Color.DarkKhaki
                pnlTop.BorderColor = SystemColors.Control
                nudID.BackColor = SystemColors.Window
                nudID.ForeColor = SystemColors.WindowText
            End If

            ' CalculateUsedCells runs before PlpEnabledChanged, so listeners see the used-cell
            ' count already updated, 0 when disabled.
            pnlTop.Invalidate()
            pnlFields.Enabled = value

            CalculateUsedCells()
            RaiseEvent PlpEnabledChanged(Me)
        End Set
    End Property

    Public ReadOnly Property UsedCells As Integer
        Get
            ' Returns the displayed text as Integer, so a disabled PLP reports 0 and siblings
            ' summing UsedCells count only enabled PLPs.
            Return txtUsedCells.Text
        End Get
    End Property

    Public Sub SetAsLite()
        ' Call before loading data: the FEC type list loses "64k" and the last two code rates
        ' become "1/3" and "2/5", which changes what each stored index selects in SetItem and
        ' GetData.
        UseLiteProfile = True
        cmbFecType.Items.Remove("64k")
        cmbCodeRate.Items.RemoveAt(cmbCodeRate.Items.Count - 1)
        cmbCodeRate.Items.RemoveAt(cmbCodeRate.Items.Count - 1)
        cmbCodeRate.Items.Add("1/3")
        cmbCodeRate.Items.Add("2/5")
    End Sub

    Public Sub SetItem(ByVal PLPData As Byte())
        ' Setting stops the constellation, fec type, fec block and TI length handlers from
        ' recalculating or raising FieldChanged while fields load. The other handlers still raise
        ' it. It also lets a lite 256QAM code rate load while the other field still holds the
        ' previous PLP's value.
        Setting = True

        ' Fields straddle byte boundaries: PLPData(0) = &H07 and PLPData(1) = &H01 give enabled,
        ' low ID bits 3 and ID bit 7 set, so PlpId = 131.
        Dim PlpEnabled As Boolean = (PLPData(0) And &H1) <> 0
        Dim PlpId As Byte = ((PLPData(1) And &H1) << 7) Or ((PLPData(0) And &HFE) >> 1)
        Dim ConstellationGroupID As Byte = ((PLPData(2) And &H1) << 7) Or ((PLPData(1) And &HFE) >> 1)
        Dim PlpType As Integer = (PLPData(2) And &HE) >> 1
        Dim PlpCodeRate As Integer = (PLPData(2) And &H70) >> 4
        ' Bit 7 of byte 2 becomes bit 0 and bits 0-1 of byte 3 become bits 1-2, so &H80 and &H01
        ' give 3.
        Dim PlpConstellation As Integer = ((PLPData(3) And &H3) << 1) Or ((PLPData(2) And &H80) >> 7)
        Dim PlpFecType As Integer = (PLPData(3) And &H4) >> 2
        Dim PlpRotation As Integer = (PLPData(3) And &H8) >> 3
        ' Ten-bit count: a high nibble of &H5 in byte 3 and &H02 in byte 4 give (2 << 4) Or 5 =
        ' 37.
        Dim PlpNumFecBlocksMax As Integer = ((PLPData(4) And &H3F) << 4) Or ((PLPData(3) And &HF0) >> 4)
        Dim TiLength As Integer = ((PLPData(5) And &H3F) << 2) Or ((PLPData(4) And &HC0) >> 6)
        Dim PlpTiMode As Integer = (PLPData(5) And &H40) >> 6

        ' Byte 7 bit 7 loads cmbBbHeaderType and byte 8 bit 0 loads cmbNullPacketDeletion,
        ' matching where GetData writes them.
        Dim NullPacketDeletion As Integer = (PLPData(7) And &H80) >> 7


        Dim PlpInbSwitching As Integer = (PLPData(8) And &H1)
        Dim PlpInbEnabled As Boolean = ((PLPData(8) And &H2) >> 1) <> 0
        Dim PlpIssya As Byte = (PLPData(8) And &H4) >> 2


        ' Assigning PlpEnabled raises PlpEnabledChanged even while Setting is True.
        Me.PlpEnabled = PlpEnabled
        nudID.Value = PlpId
        nudGroupID.Value = ConstellationGroupID
        cmbType.SelectedIndex = PlpType
        cmbCodeRate.SelectedIndex = PlpCodeRate
        cmbConstellation.SelectedIndex = PlpConstellation
        cmbFecType.SelectedIndex = PlpFecType
        cmbRotation.SelectedIndex = PlpRotation
        nudFecBlocks.Value = PlpNumFecBlocksMax
        ' This call sets nudTiLength.Minimum from the loaded blocks before the stored TI length is
        ' assigned; with Setting True it leaves the value alone.
        CalculateUsedCells()
        nudTiLength.Value = TiLength
        cmbTiType.SelectedIndex = PlpTiMode

        cmbBbHeaderType.SelectedIndex = NullPacketDeletion

        cmbNullPacketDeletion.SelectedIndex = PlpInbSwitching

        ' Index 0 means ISSY off; indexes 1 and 2 carry the ISSY bit plus one, reversed in
        ' GetData.
        If (Not PlpInbEnabled) Then
            cmbISSY.SelectedIndex = 0
        Else
            cmbISSY.SelectedIndex = PlpIssya + 1
        End If

        ' Recomputes with every field loaded, so used cells and efficiency match the final state.
        CalculateUsedCells()

        Setting = False
    End Sub

    Public Function GetData() As Byte()
        ' Dim Data(31) gives 32 bytes; bytes 9 to 31 stay zero.
        Dim Data(31) As Byte

        If PlpEnabled Then
            ' Decimal values go through Convert.ToInt64 so they can be shifted; the masks keep
            ' each byte in range, and ID bit 7 moves to bit 0 of the next byte.
            Data(0) = 1 Or ((Convert.ToInt64(nudID.Value) << 1) And &HFE) 'ID, enabled
        Else
            Data(0) = (Convert.ToInt64(nudID.Value) << 1) And &HFE 'ID
        End If

        Data(1) = (Convert.ToInt64(nudID.Value) >> 7) Or ((Convert.ToInt64(nudGroupID.Value) << 1) And &HFE) 'ID, constellation group

        Data(2) = (Convert.ToInt64(nudGroupID.Value) >> 7) Or ((cmbType.SelectedIndex << 1) And &HE) Or ((cmbCodeRate.SelectedIndex << 4) And &H70) Or ((cmbConstellation.SelectedIndex << 7) And &H80) 'constellation group, plp type, plp code rate, plp constellation

        ' And binds tighter than Or, so constellation bits 1-2 are masked into bits 0-1 before the
        ' other fields are combined.
        Data(3) = (cmbConstellation.SelectedIndex >> 1) And &H3 Or ((cmbFecType.SelectedIndex << 2) And &H4) Or ((cmbRotation.SelectedIndex << 3) And &H8) Or ((Convert.ToInt64(nudFecBlocks.Value) << 4) And &HF0) 'plp constellation, plp fec type, plp rotation, plp num fec max blocks

        Data(4) = (Convert.ToInt64(nudFecBlocks.Value) >> 4) Or ((Convert.ToInt64(nudTiLength.Value) << 6) And &HC0) 'plp num fec max blocks, ti length

        ' Bit 7 of byte 5 and bit 3 of byte 8 are always set.
        Data(5) = ((Convert.ToInt64(nudTiLength.Value) >> 2) And &H3F) Or ((cmbTiType.SelectedIndex << 6) And &H40) Or &H80 'ti length, ti mode, unused

        Data(6) = 0 'unused

        Data(7) = cmbBbHeaderType.SelectedIndex << 7 'plp bb header type

        ' ISSY_Used and ISSY reverse SetItem's mapping: index 2 gives used 1 and ISSY 1, index 0
        ' gives both 0.
        Dim ISSY_Used As Byte
        If (cmbISSY.SelectedIndex = 0) Then
            ISSY_Used = 0
        Else
            ISSY_Used = 1
        End If

        Dim ISSY As Byte
        If (cmbISSY.SelectedIndex = 0) Then
            ISSY = 0
        Else
            ISSY = cmbISSY.SelectedIndex - 1
        End If

        Data(8) = (cmbNullPacketDeletion.SelectedIndex And &H1) Or ((ISSY_Used << 1) And &H2) Or ((ISSY << 2) And &H4) Or &H8 'null packet deletion, issy used, issy, reserved

        Return Data
    End Function

    Public Sub SetBitrate(ByVal Bitrate As Double)
        ' Internal stops nudBitrate_ValueChanged from recalculating fields while the value is set.
        Internal = True
        nudBitrate.Value = Bitrate
        Internal = False
    End Sub

    Public Sub CalculateFieldsByBitrate()
        'Calculate PLP cells...
        Dim L1PostExtensionCells As Double
        ' Not lite reads the lite panel's T2Frame and lite reads the base panel's, so the other
        ' profile's frame is used.
        If Not UseLiteProfile Then
            L1PostExtensionCells = ParentL1PreAndPlpPanel.ParentT2SettingsPanel.LiteL1PreAndPlpPanel.T2Frame
        Else
            L1PostExtensionCells = ParentL1PreAndPlpPanel.ParentT2SettingsPanel.BaseL1PreAndPlpPanel.T2Frame
        End If

        ' The Mbit/s value is scaled by 1,000,000 and the frame duration; with both profiles on it
        ' grows by (own frame + other frame) / own frame, so 200 and 50 give a factor of 1.25.
        Dim BitrateCells As Integer = (nudBitrate.Value * 1000000) * ParentL1PreAndPlpPanel.T2FrameDuration
        If ParentL1PreAndPlpPanel.ParentT2SettingsPanel.BaseEnabled And ParentL1PreAndPlpPanel.ParentT2SettingsPanel.LiteEnabled Then
            BitrateCells = BitrateCells * ((ParentL1PreAndPlpPanel.T2Frame + L1PostExtensionCells) / ParentL1PreAndPlpPanel.T2Frame)
        End If


        'For the others PLPs, calculate used cells...
        Dim PlpsUsedCells As Integer
        ' Sums the displayed cells of PLPs 1 to 6 through the parent's indexer, skipping this one;
        ' disabled siblings add 0.
        For i As Integer = 1 To 6
            If i <> PlpNumber Then
                PlpsUsedCells += ParentL1PreAndPlpPanel(i).UsedCells()
            End If
        Next

        'Calculate fec blocks
        Dim BitrateFecBlocks As Integer

        Dim ConstelationIndex As Integer
        Dim CodeRateIndex As Integer
        ' Tries constellations in list order and, within each, code rates in list order; the first
        ' pair whose block count times cells per block fits the data cells left by the other PLPs
        ' is kept.
        For ConstelationIndex = 0 To cmbConstellation.Items.Count - 1
            For CodeRateIndex = 0 To cmbCodeRate.Items.Count - 1

                Dim FecBits As Integer = T2Tables.GetFecBits(cmbFecType.SelectedItem, CodeRateIndex)
                ' The division result is rounded to Integer and capped at 1023, the largest value
                ' the 10-bit block field in GetData holds.
                BitrateFecBlocks = BitrateCells / FecBits
                If BitrateFecBlocks > 1023 Then BitrateFecBlocks = 1023


                Dim UsedCellsForOneFecBlock As Integer
                UsedCellsForOneFecBlock = T2Tables.GetUsedCellsForOneFecBlock(ConstelationIndex, Me.cmbFecType.SelectedItem)


                Dim PlpUsedCells As Integer = BitrateFecBlocks * UsedCellsForOneFecBlock
                If (PlpUsedCells <= ((ParentL1PreAndPlpPanel.TotalDataCells) - PlpsUsedCells)) Then
                    GoTo lbl_Success
                End If
            Next
        Next
        ' If no pair fits, both For counters end one past their last index, so decrementing
        ' selects the last constellation and code rate with the last computed block count.
        ConstelationIndex -= 1
        CodeRateIndex -= 1

lbl_Success:
        ' These assignments pass through the controls' changing and changed handlers, which may
        ' recalculate used cells and raise FieldChanged.
        cmbConstellation.SelectedIndex = ConstelationIndex
        cmbCodeRate.SelectedIndex = CodeRateIndex
        nudFecBlocks.Value = BitrateFecBlocks
    End Sub

    Private Sub pnlTop_MouseEnter(sender As Object, e As EventArgs) Handles pnlTop.MouseEnter
        ' While disabled, hovering previews the enabled colours and MouseLeave restores the
        ' disabled ones; the tooltip shows 4 px right of and 28 px above the pointer for 3
        ' seconds.
        If (Not PlpEnabled) Then
            pnlTop.BackColor = Color.LightYellow
            pnlTop.BackColor2 = Color.Khaki
            pnlTop.Invalidate()

            ToolTip1.Show("Click to enable PLP", Me, Me.PointToClient(MousePosition) + New Size(4, -28), 3000)
        Else
            ToolTip1.Show("Click to disable PLP", Me, Me.PointToClient(MousePosition) + New Size(4, -28), 3000)
        End If
    End Sub

    Private Sub pnlTop_MouseLeave(sender As Object, e As EventArgs) Handles pnlTop.MouseLeave
        If (Not PlpEnabled) Then
            pnlTop.BackColor = Color.Khaki
            pnlTop.BackColor2 = Color.DarkKhaki
            pnlTop.Invalidate()
            ToolTip1.Hide(Me)
        End If
    End Sub

    Private Sub pnlTop_MouseClick(sender As Object, e As MouseEventArgs) Handles pnlTop.MouseClick
        Dim Cancel As Boolean = False

        ' A subscriber can set Cancel ByRef to veto the toggle; otherwise the state flips and
        ' FieldChanged follows.
        RaiseEvent PlpEnabledChanging(Me, Cancel)

        If (Not Cancel) Then
            PlpEnabled = Not PlpEnabled
            RaiseEvent FieldChanged(Me)
        End If
    End Sub

    Private Sub nudID_ValueChanged(sender As Object, e As EventArgs) Handles nudID.ValueChanged
        RaiseEvent FieldChanged(Me)
    End Sub

    Private Sub nudGroupID_ValueChanged(sender As Object, e As EventArgs) Handles nudGroupID.ValueChanged
        RaiseEvent FieldChanged(Me)
    End Sub

    Private Sub cmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbType.SelectedIndexChanged
        RaiseEvent FieldChanged(Me)
    End Sub

    Private Sub cmbBbHeaderType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBbHeaderType.SelectedIndexChanged
        RaiseEvent FieldChanged(Me)
    End Sub

    Private Sub cmbNullPacketDeletion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNullPacketDeletion.SelectedIndexChanged
        RaiseEvent FieldChanged(Me)
    End Sub

    Private Sub cmbISSY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbISSY.SelectedIndexChanged
        RaiseEvent FieldChanged(Me)
    End Sub

    Private Sub cmbConstellation_SelectedIndexChanging(sender As Object, ByRef e As MyControls.ReadOnlyComboBox.SelectedIndexChangingEventArgs) Handles cmbConstellation.SelectedIndexChanging
        ' Skipped during SetItem; cancels when lite and the boxes currently hold 256QAM with 2/3
        ' or 3/4.
        If Not Setting And UseLiteProfile And cmbConstellation.SelectedItem = "256QAM" And (cmbCodeRate.SelectedItem = "2/3" Or cmbCodeRate.SelectedItem = "3/4") Then
            MyControls.CMessageBox.Show("Lite profile allows a maximum code rate value of 3/5 for the 256QAM constellation.", "")
            e.Cancel = True
        End If
    End Sub

    Private Sub cmbConstellation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbConstellation.SelectedIndexChanged
        If PlpEnabled And Not Setting Then
            If UseLiteProfile Then
                ' In lite, a constellation change resets rotation to Normal, which passes through
                ' the rotation handlers.
                cmbRotation.SelectedItem = "Normal"
            End If


            CalculateUsedCells()
            RaiseEvent FieldChanged(Me)
        End If
    End Sub

    Private Sub cmbRotation_SelectedIndexChanging(sender As Object, ByRef e As MyControls.ReadOnlyComboBox.SelectedIndexChangingEventArgs) Handles cmbRotation.SelectedIndexChanging
        ' This check has no Setting guard, so it also applies during SetItem.
        If UseLiteProfile And cmbConstellation.SelectedItem = "256QAM" And cmbRotation.SelectedItem = "Rotated" Then
            MyControls.CMessageBox.Show("Lite profile do not allows rotated 256QAM constellation.", "")
            e.Cancel = True
        End If
    End Sub

    Private Sub cmbRotation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRotation.SelectedIndexChanged
        RaiseEvent FieldChanged(Me)
    End Sub

    Private Sub cmbCodeRate_SelectedIndexChanging(sender As Object, ByRef e As MyControls.ReadOnlyComboBox.SelectedIndexChangingEventArgs) Handles cmbCodeRate.SelectedIndexChanging
        If Not Setting And UseLiteProfile And cmbConstellation.SelectedItem = "256QAM" And (cmbCodeRate.SelectedItem = "2/3" Or cmbCodeRate.SelectedItem = "3/4") Then
            MyControls.CMessageBox.Show("Lite profile allows a maximum code rate value of 3/5 for the 256QAM constellation.", "")
            e.Cancel = True
        End If
    End Sub

    Private Sub cmbCodeRate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCodeRate.SelectedIndexChanged
        RaiseEvent FieldChanged(Me)
    End Sub

    Private Sub cmbFecType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFecType.SelectedIndexChanged
        ' Only an enabled PLP recalculates here; a disabled one is refreshed when PlpEnabled is
        ' set.
        If PlpEnabled And Not Setting Then
            CalculateUsedCells()
            RaiseEvent FieldChanged(Me)
        End If
    End Sub

    Private Sub nudFecBlocks_ValueChanged(sender As Object, e As EventArgs) Handles nudFecBlocks.ValueChanged
        If PlpEnabled And Not Setting Then
            CalculateUsedCells()
            RaiseEvent FieldChanged(Me)
        End If
    End Sub

    Private Sub cmbTiType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTiType.SelectedIndexChanged
        RaiseEvent FieldChanged(Me)
    End Sub

    Private Sub nudTiLength_ValueChanged(sender As Object, e As EventArgs) Handles nudTiLength.ValueChanged
        If PlpEnabled And Not Setting Then
            ' Setting is raised around the recalculation so CalculateMinTiLength does not write
            ' nudTiLength.Value from inside its own ValueChanged handler.
            Setting = True
            CalculateUsedCells()
            Setting = False
            RaiseEvent FieldChanged(Me)
        End If
    End Sub

    Private Sub nudBitrate_ValueChanged(sender As Object, e As EventArgs) Handles nudBitrate.ValueChanged
        If (Not Internal) Then
            CalculateFieldsByBitrate()
        End If
    End Sub

    Private Sub CalculateUsedCells()
        ' Recomputes only while the FEC index is below the item count.
        If cmbFecType.SelectedIndex < cmbFecType.Items.Count Then
            Dim UsedCellsForOneFecBlock As Integer = T2Tables.GetUsedCellsForOneFecBlock(cmbConstellation.SelectedIndex, Me.cmbFecType.SelectedItem)

            ' Cells per FEC block for the selected constellation and FEC type times the block
            ' count, so 100 per block and 37 blocks give 3700.
            _UsedCells = UsedCellsForOneFecBlock * nudFecBlocks.Value

            If (_PlpEnabled) Then
                txtUsedCells.Text = _UsedCells
                RaiseEvent UsedCellsChanged(Me)
            Else
                ' A disabled PLP shows 0 and raises UsedCellsChanged only if the box held
                ' something else; an enabled one raises it every time.
                Dim Changed As Boolean = txtUsedCells.Text <> "0"
                txtUsedCells.Text = "0"
                If Changed Then RaiseEvent UsedCellsChanged(Me)
            End If

            CalculateMinTiLength()
            CalculateTiEfficiency()
        End If
    End Sub

    Private Sub CalculateMinTiLength()
        'To avoid errors, the timeinterleaver length cannot be less than the minimum for all constellations.
        Dim TiLength As Integer = Math.Ceiling(_UsedCells / &H88000)

        ' For 600,000 cells, 600000 / &H88000 (557,056) rounds up to a minimum of 2.
        nudTiLength.Minimum = TiLength
        ' Raising the minimum above the value lifts the value to it; a longer chosen length is
        ' kept.
        If (Not Setting) AndAlso TiLength > nudTiLength.Value Then
            nudTiLength.Value = TiLength
        End If
    End Sub

    Private Sub CalculateTiEfficiency()
        Dim Efficiency As Double
        ' A zero length yields 0 % instead of dividing by zero; 600,000 cells with length 2 give
        ' 600000 / 1114112, shown as 53.9 %.
        If (nudTiLength.Value > 0) Then
            Efficiency = _UsedCells / (&H88000 * Convert.ToDouble(nudTiLength.Value)) * 100
        Else
            Efficiency = 0
        End If

        txtTiEfficiency.Text = Format(Efficiency, "0.0") & " %"
    End Sub

    ''' <summary>
    ''' Cancel is ByRef so a handler can veto the enable toggle in pnlTop_MouseClick.
    ''' </summary>
    Public Delegate Sub PlpEnabledChangingEventHandler(sender As PlpItem, ByRef Cancel As Boolean)
    Public Event PlpEnabledChanging As PlpEnabledChangingEventHandler

    Public Delegate Sub PlpEnabledChangedEventHandler(sender As PlpItem)
    Public Event PlpEnabledChanged As PlpEnabledChangedEventHandler

    Public Delegate Sub FieldChangedEventHandler(sender As PlpItem)
    Public Event FieldChanged As FieldChangedEventHandler

    Public Delegate Sub UsedCellsChangedEventHandler(sender As PlpItem)
    Public Event UsedCellsChanged As UsedCellsChangedEventHandler

    Private Sub PlpItem_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ' Panels stretch to the control, and every field is placed at the margin that centres
        ' nudID's width, so width 200 and nudID 120 give 40.
        pnlTop.Width = Width
        pnlFields.Width = Width
        pnlFields.Height = Height - pnlTop.Height

        Dim Margin As Integer = (Width - nudID.Width) / 2
        For Each Ctrl As Control In pnlFields.Controls
            Ctrl.Left = Margin
        Next
    End Sub
End Class
