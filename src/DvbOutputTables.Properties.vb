' Exposes the control's DVB network and delivery settings as typed properties that read from and
' write to its form controls. The rdbTerrestrial and rdbSatellite radio buttons decide which set
' of controls each getter reads. With neither button checked, the shared getters return zero or
' NotYetDefined. Setters push values into the controls and record some of them in OldSystemType,
' OldOrigNetworkId and OldTransportStreamId. What OriginalNetworkId, NetworkId and
' TransportStreamId do when set depends on the system type already selected, and for terrestrial
' also on the chosen country.
Partial Public Class DvbOutputTables
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Setting this flag disables OK and Apply when True and enables them when False. The getter
    ''' returns only the stored flag, not the buttons' current state.
    ''' </summary>
    Public Property [ReadOnly] As Boolean
        Get
            Return _ReadOnly
        End Get
        Set
            _ReadOnly = Value
            Me.btnOK.Enabled = Not _ReadOnly
            Me.btnApply.Enabled = Not _ReadOnly
        End Set
    End Property

#Region "Properties"

    Public ReadOnly Property CountryInfo As CountryDef
        Get
            ' Linear search for the first CountryCodes entry whose country equals the selected
            ' combo item. The result is Nothing when no country is selected or none matches.
            For Each def In CountryCodes
                If def.country = Me.cmbCountries.SelectedItem Then Return def
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Defaults to True and is not tied to any control here.
    ''' </summary>
    Public Property GenerateNIT As Boolean = True

    ''' <summary>
    ''' The getter follows the checked radio button. The setter checks only the matching button, so
    ''' NotYetDefined leaves both buttons as they were but is still stored in OldSystemType.
    ''' </summary>
    Public Property SystemType As SystemTypes
        Get
            If rdbTerrestrial.Checked Then
                Return SystemTypes.Terrestrial
            ElseIf rdbSatellite.Checked Then
                Return SystemTypes.Satellite
            Else
                Return SystemTypes.NotYetDefined
            End If
        End Get
        Set
            If Value = SystemTypes.Terrestrial Then
                rdbTerrestrial.Checked = True
            ElseIf Value = SystemTypes.Satellite Then
                rdbSatellite.Checked = True
            End If
            Me.OldSystemType = Value
        End Set
    End Property

    Public Property OriginalNetworkId As UInt16
        Get
            If rdbTerrestrial.Checked Then
                ' The text box content is converted implicitly to UInt16.
                Return Me.txtOriginalNetworkIdT.Text
            ElseIf rdbSatellite.Checked Then
                Return Me.nudOriginalNetworkIdS.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As UInt16)
            If Me.SystemType = SystemTypes.Terrestrial Then
                ' Zero resets the terrestrial panel: placeholder country text, an error on the id
                ' box, and the network type, region and TS id controls disabled and blanked. Exit
                ' Property skips the OldOrigNetworkId update.
                If value = 0 Then
                    Me.cmbCountries.Text = "Choose the Country..."
                    Me.txtOriginalNetworkIdT.Text = "0"
                    Me.ErrorProvider1.SetError(Me.txtOriginalNetworkIdT, "The Original Network Id field must be greater than 0.")
                    Me.cmbNetworkType.Enabled = False
                    Me.cmbNetworkType.Text = ""
                    Me.cmbRegions.Enabled = False
                    Me.cmbRegions.Text = ""
                    Me.nudTransportStreamIdT.Enabled = False
                    Me.lblTsId.Enabled = False
                    Me.txtTsIdRange.Text = ""
                    Exit Property
                Else
                    ' With no country chosen, ITALY becomes the default, then the first country
                    ' whose code equals value minus &H2000 replaces it. For example, &H2005
                    ' selects the entry with code 5. If none matches, ITALY stays.
                    If Me.cmbCountries.SelectedIndex = -1 Then
                        Me.cmbCountries.SelectedItem = "ITALY"
                        For Each def In CountryCodes
                            If def.code = value - &H2000 Then
                                Me.cmbCountries.SelectedItem = def.country
                                Exit For
                            End If
                        Next
                    End If

                    Me.lblOrigNetId.Enabled = True
                    Me.txtOriginalNetworkIdT.Enabled = True
                    Me.txtOriginalNetworkIdT.Text = value
                    ' Calls the lost-focus handler directly so its processing runs as if the user
                    ' had left the box.
                    Me.txtOriginalNetworkIdT_LostFocus(Me, Nothing)

                End If
            ElseIf Me.SystemType = SystemTypes.Satellite Then
                ' The satellite id ignores zero: the box and OldOrigNetworkId keep their previous
                ' values.
                If value <> 0 Then
                    Me.nudOriginalNetworkIdS.Value = value
                Else
                    Exit Property
                End If
            End If
            ' Also reached when no system type is set, so the stored value changes without
            ' touching any control.
            Me.OldOrigNetworkId = value
        End Set
    End Property

    Public Property NetworkId As UInt16
        Get
            If rdbTerrestrial.Checked Then
                Return Me.nudNetworkIdT.Value
            ElseIf rdbSatellite.Checked Then
                Return Me.nudNetworkIdS.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As UInt16)
            ' Does nothing while the system type is undefined. Otherwise the terrestrial radio
            ' button alone picks the target box.
            If Me.SystemType <> SystemTypes.NotYetDefined Then
                If rdbTerrestrial.Checked Then
                    Me.nudNetworkIdT.Value = value
                Else
                    Me.nudNetworkIdS.Value = value
                End If
            End If
        End Set
    End Property

    Public Property TransportStreamId As UInt16
        Get
            If rdbTerrestrial.Checked Then
                Return Me.nudTransportStreamIdT.Value
            ElseIf rdbSatellite.Checked Then
                Return Me.nudTransportStreamIdS.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As UInt16)
            ' Zero is ignored entirely, leaving both boxes and OldTransportStreamId unchanged.
            If value <> 0 Then
                ' Only for Italian terrestrial with original network id text "8572" are network
                ' type and region derived from the id. 1–1023 selects network type 0, for example
                ' 500. 1024–&HB7FF selects type 1, for example 2000. Anything higher leaves no
                ' type selected. After each selection the change handler is invoked directly.
                If (Me.SystemType = SystemTypes.Terrestrial) AndAlso
                   (Me.cmbCountries.SelectedItem = "ITALY") AndAlso
                   (Me.txtOriginalNetworkIdT.Text = "8572") Then
                    Me.cmbNetworkType.SelectedIndex = -1
                    If (value > 0) AndAlso (value <= 1023) Then
                        Me.cmbNetworkType.SelectedIndex = 0
                        cmbNetworkType_SelectedIndexChanged(Me.cmbNetworkType, EventArgs.Empty)
                    ElseIf (value > 1023) AndAlso (value <= &HB7FF) Then
                        Me.cmbNetworkType.SelectedIndex = 1
                        cmbNetworkType_SelectedIndexChanged(Me.cmbNetworkType, EventArgs.Empty)
                    End If
                    ' The region is derived only while the combo still shows its placeholder. The
                    ' first RegionCodes entry whose Minimum..Maximum range contains the value
                    ' wins. With no match, no region is selected.
                    If Me.cmbRegions.Text = "Choose the Region..." Then
                        Me.cmbRegions.SelectedIndex = -1
                        For r As Integer = 0 To RegionCodes.Length - 1
                            If value >= RegionCodes(r).Minimum AndAlso value <= RegionCodes(r).Maximum Then
                                Me.cmbRegions.SelectedIndex = r
                                Exit For
                            End If
                        Next
                    End If
                End If
                ' A NumericUpDown throws when given a value outside its Minimum..Maximum.
                ' Swallowing that here lets the satellite box and OldTransportStreamId still be
                ' updated.
                Try
                    Me.nudTransportStreamIdT.Value = value
                Catch ex As Exception
                End Try
                Me.nudTransportStreamIdS.Value = value
                Me.OldTransportStreamId = value
            End If
        End Set
    End Property

    Public ReadOnly Property PhysicalOk As Boolean
        Get
            ' Delegates to IsPhysicalOk, evaluated on every read.
            Return Me.IsPhysicalOk()
        End Get
    End Property

    Public Property NetworkName As String
        Get
            Return Me.txtNetworkName.Text
        End Get
        Set(ByVal value As String)
            Me.txtNetworkName.Text = value
        End Set
    End Property

    Public ReadOnly Property TerFrequency As Decimal
        Get
            Dim s As String = Me.cmbChannelNumber.SelectedItem
            ' Drops the first 4 and last 5 characters of the selected channel text and parses the
            ' rest as a decimal. For example, a 15-character item yields the 6 characters starting
            ' at index 4.
            Return MyClasses.MyMath.CDecimal(s.Substring(4, s.Length - 9))
        End Get
    End Property

    Public ReadOnly Property TerBW As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.BandWidthEnum
        Get
            ' The combo index is cast straight to the enum, so item order must match the enum's
            ' numeric values. No selection gives 0. The other terrestrial combos below use the
            ' same mapping.
            If cmbBW.SelectedIndex = -1 Then Return 0
            Return Me.cmbBW.SelectedIndex
        End Get
    End Property

    Public ReadOnly Property TerPriority As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.PriorityEnum
        Get
            If cmbPriority.SelectedIndex = -1 Then Return 0
            Return Me.cmbPriority.SelectedIndex
        End Get
    End Property

    Public ReadOnly Property TerConstellation As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.ConstellationEnum
        Get
            If cmbModulationT.SelectedIndex = -1 Then Return 0
            Return Me.cmbModulationT.SelectedIndex
        End Get
    End Property

    Public ReadOnly Property TerTxMode As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.TransmissionModeEnum
        Get
            If cmbTxMode.SelectedIndex = -1 Then Return 0
            Return Me.cmbTxMode.SelectedIndex
        End Get
    End Property

    Public ReadOnly Property TerHierarchyInfo As Byte
        Get
            ' Index 0 of cmbHierarchical means non-hierarchical and gives 0. Otherwise the
            ' parameter index plus one is returned, so index 2 gives 3, and no parameter selection
            ' (-1) also gives 0.
            If Me.cmbHierarchical.SelectedIndex = 0 Then Return 0
            Return Me.cmbHierarchyParameter.SelectedIndex + 1
        End Get
    End Property

    Public ReadOnly Property TerFecHp As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.CodeRate
        Get
            If cmbFecHP.SelectedIndex = -1 Then Return 0
            Return Me.cmbFecHP.SelectedIndex
        End Get
    End Property

    Public ReadOnly Property TerFecLp As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.CodeRate
        Get
            If Me.cmbFecLP.SelectedIndex = -1 Then Return 0
            Return Me.cmbFecLP.SelectedIndex
        End Get
    End Property

    Public ReadOnly Property TerGuardInterval As MyClasses.DTVStream.Descriptors.TerrestrialDeliverySystemDescriptor.GuardIntervalEnum
        Get
            If Me.cmbGuardInterval.SelectedIndex = -1 Then Return 0
            Return Me.cmbGuardInterval.SelectedIndex
        End Get
    End Property

    Public ReadOnly Property TerOtherFrequency As Byte
        Get
            If Me.cmbOtherFrequency.SelectedIndex = -1 Then Return 0
            ' The selected index itself is the value, 0 when nothing is selected.
            Return Me.cmbOtherFrequency.SelectedIndex
        End Get
    End Property


    Public ReadOnly Property SatFrequency As Decimal
        Get
            ' Returned as the numeric box holds it, in whatever units that control is set up with.
            Return Me.nudFrequencyS.Value
        End Get
    End Property

    Public Property SatSymbolRate As Decimal
        Get
            Return Me.nudSymbolRate.Value
        End Get
        Set(value As Decimal)
            ' Values outside the box's Minimum..Maximum make NumericUpDown throw; nothing here
            ' catches that.
            Me.nudSymbolRate.Value = value
        End Set
    End Property

    Public ReadOnly Property SatOrbitalPosition As Decimal
        Get
            ' Read directly from the numeric box, with no dependence on the system type radio
            ' buttons.
            Return Me.nudOrbitalPosition.Value
        End Get
    End Property

#End Region


End Class
