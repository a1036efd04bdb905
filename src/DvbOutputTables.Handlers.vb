' Edits the network and physical delivery settings (satellite or terrestrial) for a DVB output
' inside a user control, with option lists loaded from text files beside the application.
' LoadFiles fills the country, colour-map, region and channel data that the country, region and
' channel handlers later index into, so it must run before those lists are used. Show records the
' current values in the Old* fields and opens the control; SetPhysicalFromTable fills the controls
' from a received NIT; the Sat* properties turn combo selections back into descriptor values.
' Almost every control change ends in Verify, which re-checks the form.
Partial Public Class DvbOutputTables
    Inherits UserControl

    Public ReadOnly Property SatWestEast() As Byte
        Get
            ' With nothing chosen, SelectedIndex is -1, which cannot convert to Byte, so the Catch
            ' returns 0 instead.
            Try
                Return cmbWestEast.SelectedIndex
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property

    Public ReadOnly Property SatModulation() As MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor.ModulationTypes
        Get
            Try
                ' The combo's item order must match the enum's numbering, because the index is
                ' returned as the enum value.
                Return cmbModulationS.SelectedIndex
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property

    Public ReadOnly Property SatFEC() As Byte
        Get
            Try
                ' FEC codes are one higher than combo indexes: index 0 gives 1.
                ' SetPhysicalFromTable subtracts 1 on the way in. With nothing chosen, -1 + 1
                ' gives 0 with no exception.
                Return cmbFEC.SelectedIndex + 1
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property

    Public ReadOnly Property SatPolarization() As MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor.Polarizations
        Get
            Try
                Return cmbPolarization.SelectedIndex
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property

    Public ReadOnly Property SatModulationSystem() As MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor.ModulationSystems
        Get
            Try
                Return cmbModulationSystem.SelectedIndex
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property

    Public ReadOnly Property SatRollOff() As Byte
        Get
            ' The -1 (nothing chosen) case is handled directly rather than by a Try, so 0 is
            ' returned.
            If cmbRollOff.SelectedIndex = -1 Then
                Return 0
            Else
                Return cmbRollOff.SelectedIndex
            End If
        End Get
    End Property

    Public Sub LoadFiles()
        Dim text() As String

        ' Seven colour groups. The group index i later sets the network-id range in
        ' cmbCountries_SelectedIndexChanged.
        For i As Integer = 0 To 6 Step 1
            ColourMap(i) = New List(Of String)
        Next

        'colour map
        text = System.IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MfrManager\Control Panel\Function Panels\Mux\Files\ColourMap.txt"))
        For i As Integer = 0 To 6 Step 1
            ' A line of 8 characters or fewer ends the loading, leaving the remaining groups
            ' empty. Otherwise the text after column 10 is split on commas into trimmed country
            ' names.
            If text(i).Length <= 8 Then Exit For
            Dim stringlist() As String = text(i).Substring(Math.Min(10, text(i).Length)).Split(",")
            For Each country In stringlist
                ColourMap(i).Add(country.Trim)
            Next
        Next

        'country codes
        Dim CountryCodes As New List(Of String)
        ' Fixed-width file. Lines shorter than 89 characters are skipped, because the last field
        ' ends at column 88.
        text = System.IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MfrManager\Control Panel\Function Panels\Mux\Files\CountryCodes.txt"))
        For Each line In text
            If line.Length < 89 Then Continue For
            Dim entry As New CountryDef
            ' Columns: 0–47 name, 56–58 A3, 64–66 numeric code, 72–74 and 76–77 winter offset,
            ' 83–85 and 87–88 summer offset.
            entry.country = line.Substring(0, 48).Trim
            entry.A3 = line.Substring(56, 3)
            entry.code = line.Substring(64, 3)
            entry.WinterOffset = SiTablePanel.ParseOffset(line.Substring(72, 3), line.Substring(76, 2))
            entry.SummerOffset = SiTablePanel.ParseOffset(line.Substring(83, 3), line.Substring(87, 2))
            ' Entries go into Me.CountryCodes and cmbCountries in the same order, so a combo index
            ' is also a list index. SetCountry and cmbCountries_SelectedIndexChanged rely on that.
            Me.CountryCodes.Add(entry)
            cmbCountries.Items.Add(entry.country)
        Next

        'regions codes
        text = System.IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MfrManager\Control Panel\Function Panels\Mux\Files\RegionCodes.txt"))
        ' Exactly 20 lines are read, each as "Region:min-max". For example, "Name:100-200" gives
        ' Region "Name", Minimum 100 and Maximum 200. A file with fewer lines makes text(i) throw.
        For i As Integer = 0 To 19 Step 1
            RegionCodes(i) = New RegionCode
            Dim str As String = text(i).Split(":")(0)
            RegionCodes(i).Region = str
            RegionCodes(i).Minimum = text(i).Split(":")(1).Split("-")(0)
            RegionCodes(i).Maximum = text(i).Split(":")(1).Split("-")(1)
            ' The combo order matches the RegionCodes order, so cmbRegions_SelectedIndexChanged
            ' can index RegionCodes by SelectedIndex.
            cmbRegions.Items.Add(str)
        Next

        'channels
        text = System.IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MfrManager\Control Panel\Function Panels\Mux\Files\DVB-T_Channels.txt"))
        ' Each line becomes one channel entry. SetPhysicalFromTable matches entries by their "<n>
        ' MHz" text, and the bandwidth rule uses the entry position.
        Me.cmbChannelNumber.Items.AddRange(text)
    End Sub

    Public Shadows Sub Show()
        ' Records each setting as it stands when the control opens, before any edit in this
        ' session.
        OldSystemType = SystemType
        OldOrigNetworkId = OriginalNetworkId
        OldNetworkId = NetworkId
        OldTransportStreamId = TransportStreamId
        OldNetworkName = txtNetworkName.Text
        OldHierarchical = cmbHierarchical.SelectedItem
        OldHierarchyParameter = cmbHierarchyParameter.SelectedItem
        OldPriority = cmbPriority.SelectedItem
        OldChannelNumber = cmbChannelNumber.SelectedItem
        OldBW = cmbBW.SelectedItem
        OldModulationT = cmbModulationT.SelectedItem
        OldTxMode = cmbTxMode.SelectedItem
        OldFecHp = cmbFecHP.SelectedItem
        OldFecLp = cmbFecLP.SelectedItem
        OldGuardInterval = cmbGuardInterval.SelectedItem
        OldOtherFrequency = cmbOtherFrequency.SelectedItem

        OldFrequencyS = nudFrequencyS.Value
        OldSymbolRate = nudSymbolRate.Value
        OldOrbitalPosition = nudOrbitalPosition.Value
        OldWestEast = cmbWestEast.SelectedItem
        OldModulationS = cmbModulationS.SelectedItem
        OldFec = cmbFEC.SelectedItem
        OldPolarization = cmbPolarization.SelectedItem
        OldModulSystem = cmbModulationSystem.SelectedItem
        OldRollOff = cmbRollOff.SelectedItem

        ' Apply and OK start disabled each time the control opens.
        btnApply.Enabled = False
        btnOK.Enabled = False

        MyTabControl1.SelectedItem = mtbGeneral
        Label1.Visible = True
        rdbSatellite.Visible = True
        rdbTerrestrial.Visible = True

        ' Network name, network ids and the Delivery tab are usable only when _GenerateNIT is set.
        lblNetworkName.Enabled = _GenerateNIT
        txtNetworkName.Enabled = _GenerateNIT

        lblNetworkIdT.Enabled = _GenerateNIT
        nudNetworkIdT.Enabled = _GenerateNIT
        txtNetIdRange.Enabled = _GenerateNIT
        lblNetworkIdS.Enabled = _GenerateNIT
        nudNetworkIdS.Enabled = _GenerateNIT
        mtbDelivery.Visible = _GenerateNIT

        Me.Visible = True
    End Sub
    Public Shadows Sub Hide()
        Me.Visible = False
    End Sub
    Public Sub SetPhysicalFromTable(ByVal NIT As MyClasses.DTVStream.DVBTables.NIT)
        ' Called off the UI thread, it queues itself onto the UI thread with BeginInvoke and
        ' returns at once, so the controls are filled later and asynchronously.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New SetPhysicalFromTableDelegate(AddressOf SetPhysicalFromTable), NIT)
            Exit Sub
        End If

        'populate things here
        If NIT.NetworkDescriptors.Count > 0 Then
            ' If several network name descriptors are present, the last one wins.
            For Each desc As MyClasses.DTVStream.Descriptors.Descriptor In NIT.NetworkDescriptors
                If TypeOf desc Is MyClasses.DTVStream.Descriptors.NetworkNameDescriptor Then
                    Dim desc1 As MyClasses.DTVStream.Descriptors.NetworkNameDescriptor = CType(desc, MyClasses.DTVStream.Descriptors.NetworkNameDescriptor)
                    txtNetworkName.Text = desc1.NetworkName
                End If
            Next
        End If

        If NIT.TransportStreams.Count > 0 Then
            ' Only the first transport stream's delivery descriptors are applied.
            Dim ts As MyClasses.DTVStream.DVBTables.NIT.TransportStream = NIT.TransportStreams(0)

            For Each descriptor As MyClasses.DTVStream.Descriptors.Descriptor In ts.Descriptors
                If TypeOf descriptor Is MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor Then
                    Dim desc As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor = CType(descriptor, MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor)
                    ' The frequency is converted to MHz, and any comma decimal separator becomes a
                    ' point to match the list text. For example, 474000000 becomes "474", which
                    ' matches an entry containing "474 MHz". If no entry matches, the channel
                    ' selection is left as it was.
                    Dim mhz As String = (desc.CenterFrequency / 1000000).ToString.Replace(",", ".")
                    For Each st As String In Me.cmbChannelNumber.Items
                        If st.Contains(mhz & " MHz") Then
                            Me.cmbChannelNumber.SelectedItem = st
                            Exit For
                        End If
                    Next

                    ' The combo indexes are taken directly from the descriptor fields, so each
                    ' list's order must follow the field encoding.
                    cmbBW.SelectedIndex = desc.BandWidth
                    cmbModulationT.SelectedIndex = desc.Constellation
                    cmbTxMode.SelectedIndex = desc.TransmissionMode

                    ' HierarchyInformation 0 means non-hierarchical. Any other value selects
                    ' hierarchical with parameter index value - 1; for example, 2 gives index 1.
                    ' Priority and LP code rate are applied only in the hierarchical case.
                    If desc.HierarchyInformation = 0 Then
                        cmbHierarchical.SelectedIndex = 0
                    Else
                        cmbHierarchical.SelectedIndex = 1
                        cmbHierarchyParameter.SelectedIndex = desc.HierarchyInformation - 1
                        cmbPriority.SelectedIndex = desc.Priority
                        cmbFecLP.SelectedIndex = desc.CodeRateLPstream
                    End If

                    cmbFecHP.SelectedIndex = desc.CodeRateHPstream
                    cmbGuardInterval.SelectedIndex = desc.GuardInterval
                    cmbOtherFrequency.SelectedIndex = desc.OtherFrequencyFlag

                    ' SystemType is set after the controls. If the stream holds both descriptor
                    ' kinds, the later one in the list decides.
                    SystemType = SystemTypes.Terrestrial
                ElseIf TypeOf descriptor Is MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor Then
                    Dim desc As MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor = CType(descriptor, MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor)
                    nudFrequencyS.Value = desc.Frequency
                    nudSymbolRate.Value = desc.SymbolRate
                    nudOrbitalPosition.Value = desc.OrbitalPosition
                    cmbWestEast.SelectedIndex = desc.WestEastFlag
                    cmbModulationS.SelectedIndex = desc.ModulationType
                    ' This is the inverse of SatFEC: FEC 1 becomes index 0.
                    cmbFEC.SelectedIndex = desc.FEC - 1

                    cmbPolarization.SelectedIndex = desc.Polarization
                    cmbModulationSystem.SelectedIndex = desc.ModulationSystem
                    ' Roll-off is applied only for DVB-S2, matching
                    ' cmbModulationSystem_SelectedIndexChanged, which enables the roll-off combo
                    ' only for indexes other than 0.
                    If desc.ModulationSystem = MyClasses.DTVStream.Descriptors.SatelliteDeliverySystemDescriptor.ModulationSystems.DVB_S2 Then
                        cmbRollOff.SelectedIndex = desc.RollOff
                    End If

                    SystemType = SystemTypes.Satellite
                End If
            Next
        End If
    End Sub

    Public Sub SetCountry(ByVal countryCode As UInt16)
        ' A linear search by country code. The loop index is the combo index because of how
        ' LoadFiles fills both. No match leaves the selection unchanged.
        For i As Integer = 0 To CountryCodes.Count - 1 Step 1
            Dim v As CountryDef = CountryCodes(i)
            If v.code = countryCode Then
                cmbCountries.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    Public Shadows Sub Reset()
        rdbSatellite.Checked = False
        rdbTerrestrial.Checked = False
        ' Setting the index to -1 raises cmbCountries_SelectedIndexChanged if a country was
        ' selected, and that handler clears the dependent network and transport-stream fields.
        cmbCountries.SelectedIndex = -1
        pnlGeneralTerrestrial.Visible = False
        pnlGeneralSatellite.Visible = False
    End Sub

    Private Sub MyTabControl1_TabPageSelecting(e As MyControls.MyTabControl.MyTabPageSelectingEventArgs) Handles MyTabControl1.TabPageSelecting
        ' Tabs cannot be changed until a system type has been set, either by SetPhysicalFromTable
        ' or elsewhere.
        If SystemType = SystemTypes.NotYetDefined Then
            e.Cancel = True
        End If
    End Sub

    Private Sub rdbTerrestrial_CheckedChanged(sender As Object, e As EventArgs) Handles rdbTerrestrial.CheckedChanged
        If rdbTerrestrial.Checked Then
            ' Aligns the country combo with the terrestrial original-network-id box and puts its
            ' label 6 pixels to the left.
            cmbCountries.Left = pnlGeneralTerrestrial.Left + txtOriginalNetworkIdT.Left
            lblCountry.Left = cmbCountries.Left - lblCountry.Width - 6
            pnlGeneralTerrestrial.Visible = True
            pnlGeneralSatellite.Visible = False
            pnlDeliveryTerrestrial.Visible = True
            pnlDeliverySatellite.Visible = False
        End If
        ' Verify runs whether the button became checked or unchecked, so switching type triggers
        ' it from both radio handlers.
        Verify()
    End Sub

    Private Sub rdbSatellite_CheckedChanged(sender As Object, e As EventArgs) Handles rdbSatellite.CheckedChanged
        If rdbSatellite.Checked Then
            ' Satellite layout: the label is aligned with the satellite original-network-id label,
            ' and the combo is placed 6 pixels to its right.
            lblCountry.Left = pnlGeneralTerrestrial.Left + lblOriginalNetworkIdS.Left
            cmbCountries.Left = lblCountry.Left + lblCountry.Width + 6
            pnlGeneralTerrestrial.Visible = False
            pnlGeneralSatellite.Visible = True
            pnlDeliveryTerrestrial.Visible = False
            pnlDeliverySatellite.Visible = True
        End If
        Verify()
    End Sub

    Private Sub cmbCountries_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCountries.SelectedIndexChanged
        ' No country selected: show placeholder text, clear and disable the network-type, region
        ' and terrestrial ids, and reset the transport-stream and satellite ids to 1.
        If cmbCountries.SelectedIndex = (-1) Then
            cmbCountries.Text = "Choose the Country..."
            lblNetworkIdT.Enabled = False
            nudNetworkIdT.Enabled = False
            cmbNetworkType.Enabled = False
            lblNetworkType.Enabled = False
            cmbNetworkType.Text = ""
            txtOriginalNetworkIdT.Text = ""
            cmbRegions.Enabled = False
            lblRegion.Enabled = False
            cmbRegions.Text = ""

            nudTransportStreamIdT.Minimum = 1
            nudTransportStreamIdT.Value = 1

            txtTsIdRange.Text = ""
            nudOriginalNetworkIdS.Value = 1
            nudTransportStreamIdS.Value = 1
            lblTsId.Enabled = False
            nudTransportStreamIdT.Enabled = False
        Else
            Dim countryselected As String = cmbCountries.SelectedItem
            lblOrigNetId.Enabled = True
            txtOriginalNetworkIdT.Enabled = True
            ' The original network id is 8192 plus the country's numeric code. For example, code
            ' 380 gives 8572.
            txtOriginalNetworkIdT.Text = 8192 + CountryCodes(cmbCountries.SelectedIndex).code

            ' A country in colour group i limits the network id to 12289 + 256·i through 12544 +
            ' 256·i. For example, i = 2 gives 12801 ÷ 13056, and the current value is clamped into
            ' that range. Only the value is clamped; Minimum and Maximum are left as they are.
            For i As Integer = 0 To 6 Step 1
                If ColourMap(i).Contains(countryselected) Then
                    Dim decmin As Decimal = 12289 + 256 * i
                    Dim decmax As Decimal = 12544 + 256 * i
                    txtNetIdRange.Text = decmin.ToString & " ÷ " & decmax.ToString
                    If nudNetworkIdT.Value > decmax Then nudNetworkIdT.Value = decmax
                    If nudNetworkIdT.Value < decmin Then nudNetworkIdT.Value = decmin
                    txtNetIdRange.Visible = True
                    Exit For
                End If
                ' Reached only when none of the seven groups contains the country, because a match
                ' at i = 6 exits the loop first. The range hint is then hidden and any id from 1
                ' to 65535 is allowed.
                If i = 6 Then
                    txtNetIdRange.Visible = False
                    nudNetworkIdT.Minimum = 1
                    nudNetworkIdT.Maximum = 65535
                    lblNetworkIdT.Enabled = True
                    nudNetworkIdT.Enabled = True
                End If
            Next

            ' For Italy the transport-stream id stays disabled until a network type is chosen
            ' (and, for types other than the first, a region).
            If cmbCountries.SelectedItem = "ITALY" Then
                cmbNetworkType.Text = "Choose the Network Type..."
                cmbNetworkType.Enabled = True
                lblNetworkType.Enabled = True
                lblTsId.Enabled = False
                nudTransportStreamIdT.Enabled = False
                txtTsIdRange.Visible = True
            Else
                cmbNetworkType.Text = ""
                cmbNetworkType.SelectedIndex = (-1)
                cmbNetworkType.Enabled = False
                lblNetworkType.Enabled = False
                cmbRegions.Text = ""
                cmbRegions.Enabled = False
                lblRegion.Enabled = False
                txtTsIdRange.Text = ""

                ' Other countries get a free transport-stream id from 1 to 65535, with no range
                ' hint.
                nudTransportStreamIdT.Minimum = 1
                nudTransportStreamIdT.Maximum = 65535
                nudTransportStreamIdT.Enabled = True
                txtTsIdRange.Visible = False
                lblTsId.Enabled = True
            End If
            nudNetworkIdT.Enabled = True
            lblNetworkIdT.Enabled = True


            ' The derived id is read-only by default; double-clicking the box makes it editable.
            txtOriginalNetworkIdT.ReadOnly = True
            ErrorProvider1.Clear()
            Verify()
        End If
    End Sub

    Private Sub txtOriginalNetworkIdT_DoubleClick(sender As Object, e As EventArgs) Handles txtOriginalNetworkIdT.DoubleClick
        txtOriginalNetworkIdT.ReadOnly = False
        txtOriginalNetworkIdT.SelectAll()
    End Sub
    Private Sub txtOriginalNetworkIdT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtOriginalNetworkIdT.KeyPress
        ' Enter is swallowed here, and focus moves on in KeyUp. Any key other than a digit or
        ' Backspace is replaced with a null character, so only digits reach the text.
        If Asc(e.KeyChar) = Keys.Enter Then e.Handled = True
        If Not (e.KeyChar Like "[0-9]" Or Asc(e.KeyChar) = Keys.Back) Then
            e.KeyChar = Nothing
        End If
    End Sub

    Private Sub txtOriginalNetworkIdT_KeyUp(sender As Object, e As KeyEventArgs) Handles txtOriginalNetworkIdT.KeyUp
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Return Then
            nudNetworkIdT.Select()
        End If
    End Sub

    Private Sub txtOriginalNetworkIdT_LostFocus(sender As Object, e As EventArgs) Handles txtOriginalNetworkIdT.LostFocus
        ' Runs on any loss of focus, edited or not. It drops the network-type and region choices
        ' and re-enables a free transport-stream id.
        lblNetworkType.Enabled = False
        cmbNetworkType.SelectedIndex = (-1)
        cmbNetworkType.Text = ""
        cmbNetworkType.Enabled = False
        cmbRegions.SelectedIndex = (-1)
        cmbRegions.Text = ""
        cmbRegions.Enabled = False
        lblTsId.Enabled = True
        nudTransportStreamIdT.Enabled = True
        txtTsIdRange.Text = ""
    End Sub

    Private Sub nudNetworkIdT_ValueChanged(sender As Object, e As EventArgs) Handles nudNetworkIdT.ValueChanged
        Verify()
    End Sub

    Private Sub cmbNetworkType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNetworkType.SelectedIndexChanged
        If cmbNetworkType.SelectedIndex = (-1) Then
            cmbRegions.Text = ""
            cmbRegions.Enabled = False
            lblRegion.Enabled = False
            lblTsId.Enabled = False
            nudTransportStreamIdT.Enabled = False
        ElseIf cmbNetworkType.SelectedIndex = 0 Then
            cmbRegions.Text = ""
            cmbRegions.Enabled = False
            lblRegion.Enabled = False
            txtTsIdRange.Text = "1 ÷ 1023"
            lblTsId.Enabled = True
            nudTransportStreamIdT.Enabled = True
            nudTransportStreamIdT.Minimum = 1
            If nudTransportStreamIdT.Value > 1023 Then nudTransportStreamIdT.Value = 1023

            Verify()
        Else
            cmbRegions.Text = "Choose the Region..."
            cmbRegions.Enabled = True
            lblRegion.Enabled = True
            lblTsId.Enabled = False
            nudTransportStreamIdT.Enabled = False
        End If
    End Sub

    Private Sub cmbRegions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRegions.SelectedIndexChanged
        If cmbRegions.SelectedIndex = (-1) Then Exit Sub
        Dim reg As RegionCode = RegionCodes(cmbRegions.SelectedIndex)
        ' The transport-stream range comes from the region's Minimum and Maximum, and the current
        ' value is clamped into it.
        txtTsIdRange.Text = reg.Minimum.ToString & " ÷ " & reg.Maximum

        nudNetworkIdT.Enabled = True
        If nudTransportStreamIdT.Value < reg.Minimum Then nudTransportStreamIdT.Value = reg.Minimum
        If nudTransportStreamIdT.Value > reg.Maximum Then nudTransportStreamIdT.Value = reg.Maximum
        nudTransportStreamIdT.Enabled = True
        lblTsId.Enabled = True
        Verify()
    End Sub

    Private Sub nudTransportStreamIdT_ValueChanged(sender As Object, e As EventArgs) Handles nudTransportStreamIdT.ValueChanged
        Verify()
    End Sub

    Private Sub nudNetworkIdS_ValueChanged(sender As Object, e As EventArgs) Handles nudNetworkIdS.ValueChanged, nudOriginalNetworkIdS.ValueChanged
        Verify()
    End Sub

    Private Sub nudTransportStreamIdS_ValueChanged(sender As Object, e As EventArgs) Handles nudTransportStreamIdS.ValueChanged
        Verify()
    End Sub

    Private Sub cmbHierarchical_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHierarchical.SelectedIndexChanged
        ' Index 0 means non-hierarchical. Choosing it disables and clears the hierarchy parameter,
        ' priority and LP code rate. Choosing hierarchical does not enable the LP code rate;
        ' cmbPriority_SelectedIndexChanged does that when "Low" is chosen.
        Dim val As Boolean = If(cmbHierarchical.SelectedIndex = 0, False, True)

        lblHierarchyParameter.Enabled = val
        cmbHierarchyParameter.Enabled = val
        lblPriority.Enabled = val
        cmbPriority.Enabled = val
        If val = False Then
            cmbHierarchyParameter.Text = ""
            cmbPriority.Text = ""
            lblFecLp.Enabled = val
            cmbFecLP.Enabled = val
            cmbFecLP.Text = ""
        End If
        Verify()
    End Sub

    Private Sub cmbTxMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxMode.SelectedIndexChanged
        Verify()
    End Sub

    Private Sub cmbChannelNumber_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChannelNumber.SelectedIndexChanged
        ' The first 8 channel entries select bandwidth index 1, and all later entries select index
        ' 0.
        If cmbChannelNumber.SelectedIndex < 8 Then
            cmbBW.SelectedIndex = 1
        Else
            cmbBW.SelectedIndex = 0
        End If
        Verify()
    End Sub

    Private Sub cmbModulationSystem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbModulationSystem.SelectedIndexChanged
        ' Roll-off is disabled for modulation system index 0 and enabled for any other.
        If cmbModulationSystem.SelectedIndex = 0 Then
            lblRollOff.Enabled = False
            cmbRollOff.Enabled = False
        Else
            lblRollOff.Enabled = True
            cmbRollOff.Enabled = True
        End If
        Verify()
    End Sub

    Private Sub txtNetworkName_TextChanged(sender As Object, e As EventArgs) Handles txtNetworkName.TextChanged
        Verify()
    End Sub

    ''' <summary>
    ''' This and the similar handlers that follow only re-run Verify, so every satellite field
    ''' change re-checks the form.
    ''' </summary>
    Private Sub nudFrequencyS_ValueChanged(sender As Object, e As EventArgs) Handles nudFrequencyS.ValueChanged
        Verify()
    End Sub

    Private Sub nudSymbolRate_ValueChanged(sender As Object, e As EventArgs) Handles nudSymbolRate.ValueChanged
        Verify()
    End Sub

    Private Sub nudOrbitalPosition_ValueChanged(sender As Object, e As EventArgs) Handles nudOrbitalPosition.ValueChanged
        Verify()
    End Sub

    Private Sub cmbWestEast_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWestEast.SelectedIndexChanged
        Verify()
    End Sub

    Private Sub cmbModulationS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbModulationS.SelectedIndexChanged
        Verify()
    End Sub

    Private Sub cmbFEC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFEC.SelectedIndexChanged
        Verify()
    End Sub

    Private Sub cmbPolarization_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPolarization.SelectedIndexChanged
        Verify()
    End Sub

    Private Sub cmbRollOff_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRollOff.SelectedIndexChanged
        Verify()
    End Sub

    ''' <summary>
    ''' The same pattern as the other Verify-only handlers, but with no Handles clause, so it runs
    ''' only if it is attached elsewhere.
    ''' </summary>
    Private Sub nudFrequencyT_ValueChanged(sender As Object, e As EventArgs)
        Verify()
    End Sub

    Private Sub cmbBW_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBW.SelectedIndexChanged
        Verify()
    End Sub

    Private Sub cmbPriority_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPriority.SelectedIndexChanged
        ' The LP code rate applies only when priority "Low" is selected. Any other item, or no
        ' selection, disables it.
        If cmbPriority.SelectedItem = "Low" Then
            lblFecLp.Enabled = True
            cmbFecLP.Enabled = True
        Else
            lblFecLp.Enabled = False
            cmbFecLP.Enabled = False
        End If
        Verify()
    End Sub

    Private Sub cmbModulationT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbModulationT.SelectedIndexChanged
        Verify()
    End Sub

    ''' <summary>
    ''' The HP code rate is always editable, whether or not the signal is hierarchical, and only
    ''' re-runs Verify.
    ''' </summary>
    Private Sub cmbFecHP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFecHP.SelectedIndexChanged
        Verify()
    End Sub

    Private Sub cmbFecLP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFecLP.SelectedIndexChanged
        Verify()
    End Sub

    Private Sub cmbGuardInterval_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGuardInterval.SelectedIndexChanged
        Verify()
    End Sub

    ''' <summary>
    ''' The last of the terrestrial Verify-only handlers, so every delivery field change re-checks
    ''' the form.
    ''' </summary>
    Private Sub cmbOtherFrequency_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOtherFrequency.SelectedIndexChanged
        Verify()
    End Sub


End Class
