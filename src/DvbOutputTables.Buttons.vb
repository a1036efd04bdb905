' Implements the dialog's buttons: Apply copies the editable network and transmission settings
' into a set of Old* fields, Cancel writes that snapshot back into the controls, and OK applies
' and then hides. Verify compares the controls with the snapshot to decide whether Apply and OK
' are enabled. IsPhysicalOk checks that every combo needed for the chosen system type has a
' selection. The Old* fields are the shared state, so Cancel and Verify only make sense against
' the most recent Apply. Closing raises Closed, and applying raises ValuesChanged.
Imports ZedGraph
Imports MyClasses.DTVStream.DVBTables
Imports System.Runtime.InteropServices
Imports MyToolStrip
Imports MyClasses
Imports ComboBoxResizable

Partial Public Class DvbOutputTables
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' One country's settings; because the fields are declared with Dim inside a Structure, they
    ''' are public.
    ''' </summary>
    Public Structure CountryDef

        Dim country As String ' Country name
        Dim code As UShort ' Code to be appended to region as Descriptor Content
        Dim A3 As String ' Principal Alpha-3 code according to ISO 3166
        Dim WinterOffset As TimeSpan 'UTC Offset during Winter
        Dim SummerOffset As TimeSpan 'UTC Offset during Summer

    End Structure

    ''' <summary>
    ''' Pairs a region name with the Minimum and Maximum codes it may use.
    ''' </summary>
    Private Structure RegionCode
        Dim Region As String ' Region
        Dim Minimum As UShort ' Minimum code
        Dim Maximum As UShort ' Maximum code
    End Structure

    ''' <summary>
    ''' NotYetDefined is 0, the enum default, so a system type that was never set reads as
    ''' NotYetDefined; btnCancel_Click relies on this to detect that nothing was ever applied.
    ''' </summary>
    Public Enum SystemTypes As Integer
        NotYetDefined = 0
        Terrestrial = 1
        Satellite = 2
    End Enum

    ''' <summary>
    ''' Neither event carries arguments, so handlers must read the new state from the control's
    ''' properties.
    ''' </summary>
    Public Delegate Sub ValuesChangedEventHandler()
    Public Delegate Sub ClosedEventHandler()
    Private Delegate Sub SetPhysicalFromTableDelegate(NIT As MyClasses.DTVStream.DVBTables.NIT)


    ''' <summary>
    ''' Restores the snapshot from the last Apply. If no Apply has happened yet, it first blanks the
    ''' type radios, panels, country and ID fields, because the snapshot holds nothing meaningful to
    ''' restore.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        If OldSystemType = SystemTypes.NotYetDefined Then
            rdbSatellite.Checked = False
            rdbTerrestrial.Checked = False
            pnlGeneralTerrestrial.Visible = False
            pnlGeneralSatellite.Visible = False

            cmbCountries.SelectedIndex = -1
            ' Moves the country combo under the network name box and puts its label 6 pixels to
            ' the left of the combo.
            cmbCountries.Left = txtNetworkName.Left
            lblCountry.Left = cmbCountries.Left - 6 - lblCountry.Width

            txtOriginalNetworkIdT.Text = ""
            txtNetIdRange.Text = ""
            txtTsIdRange.Text = ""
            cmbNetworkType.SelectedIndex = -1
        End If

        SystemType = OldSystemType
        OriginalNetworkId = OldOrigNetworkId
        NetworkId = OldNetworkId
        TransportStreamId = OldTransportStreamId
        txtNetworkName.Text = OldNetworkName

        cmbHierarchical.SelectedItem = OldHierarchical
        ' Hierarchy parameter and priority are restored only when the second hierarchical entry is
        ' selected.
        If cmbHierarchical.SelectedIndex = 1 Then
            cmbHierarchyParameter.SelectedItem = OldHierarchyParameter
            cmbPriority.SelectedItem = OldPriority
            cmbFecLP.SelectedItem = OldFecLp
        End If
        cmbChannelNumber.SelectedItem = OldChannelNumber
        cmbBW.SelectedItem = OldBW
        cmbModulationT.SelectedItem = OldModulationT
        cmbTxMode.SelectedItem = OldTxMode
        cmbFecHP.SelectedItem = OldFecHp
        cmbFecLP.SelectedItem = OldFecLp
        cmbGuardInterval.SelectedItem = OldGuardInterval
        cmbOtherFrequency.SelectedItem = OldOtherFrequency
        nudFrequencyS.Value = OldFrequencyS
        nudSymbolRate.Value = OldSymbolRate
        nudOrbitalPosition.Value = OldOrbitalPosition
        cmbWestEast.SelectedItem = OldWestEast
        cmbModulationS.SelectedItem = OldModulationS
        cmbFEC.SelectedItem = OldFec
        cmbPolarization.SelectedItem = OldPolarization
        cmbModulationSystem.SelectedItem = OldModulSystem
        cmbRollOff.SelectedItem = OldRollOff
        ' The control is hidden before Closed is raised, so handlers already see it closed.
        Me.Hide()
        RaiseEvent Closed()
    End Sub

    ''' <summary>
    ''' Makes the current control values the new baseline for Verify and Cancel. Apply is disabled
    ''' because nothing differs from the snapshot any more.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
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
        btnApply.Enabled = False
        RaiseEvent ValuesChanged()
    End Sub

    ''' <summary>
    ''' Enables Apply and OK only when the input is complete, something differs from the snapshot,
    ''' and the control is not read-only.
    ''' </summary>
    Private Sub Verify()

        If SystemType = SystemTypes.Terrestrial AndAlso cmbCountries.SelectedIndex = -1 Then
            btnApply.Enabled = False
            btnOK.Enabled = False
            Exit Sub
        End If

        Dim TerrestrialChanged, SatelliteChanged As Boolean

        ' Without NIT generation the physical settings are not compared: both change flags are
        ' forced True, so the buttons stay enabled whenever the control is not read-only.
        If _GenerateNIT Then
            If Not PhysicalOk Then
                btnApply.Enabled = False
                btnOK.Enabled = False
                Exit Sub
            End If

            ' Only the fields of the selected system are compared; the satellite branch also runs
            ' when neither radio is checked.
            If rdbTerrestrial.Checked Then
                If txtNetworkName.Text <> OldNetworkName OrElse
                    cmbHierarchical.SelectedItem <> OldHierarchical OrElse
                    cmbHierarchyParameter.SelectedItem <> OldHierarchyParameter OrElse
                    cmbChannelNumber.SelectedItem <> OldChannelNumber OrElse
                    cmbBW.SelectedItem <> OldBW OrElse
                    cmbPriority.SelectedItem <> OldPriority OrElse
                    cmbModulationT.SelectedItem <> OldModulationT OrElse
                    cmbTxMode.SelectedItem <> OldTxMode OrElse
                    cmbFecHP.SelectedItem <> OldFecHp OrElse
                    cmbFecLP.SelectedItem <> OldFecLp OrElse
                    cmbGuardInterval.SelectedItem <> OldGuardInterval OrElse
                    cmbOtherFrequency.SelectedItem <> OldOtherFrequency Then TerrestrialChanged = True
            Else
                If txtNetworkName.Text <> OldNetworkName OrElse
                    nudFrequencyS.Value <> OldFrequencyS OrElse
                    nudSymbolRate.Value <> OldSymbolRate OrElse
                    nudOrbitalPosition.Value <> OldOrbitalPosition OrElse
                    cmbWestEast.SelectedItem <> OldWestEast OrElse
                    cmbModulationS.SelectedItem <> OldModulationS OrElse
                    cmbFEC.SelectedItem <> OldFec OrElse
                    cmbPolarization.SelectedItem <> OldPolarization OrElse
                    cmbModulationSystem.SelectedItem <> OldModulSystem OrElse
                    cmbRollOff.SelectedItem <> OldRollOff Then SatelliteChanged = True
            End If

        Else
            TerrestrialChanged = True
            SatelliteChanged = True
        End If

        ' A change of system type or of any ID enables the buttons even when no physical field
        ' changed.
        If OldSystemType <> SystemType OrElse
           OldOrigNetworkId <> OriginalNetworkId OrElse
           OldNetworkId <> NetworkId OrElse
           OldTransportStreamId <> TransportStreamId OrElse
           TerrestrialChanged OrElse
           SatelliteChanged Then
            ' In read-only mode the buttons stay disabled even when values differ.
            btnApply.Enabled = Not _ReadOnly
            btnOK.Enabled = Not _ReadOnly
        Else
            btnApply.Enabled = False
            btnOK.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Terrestrial needs every combo selected, but FEC LP, hierarchy parameter and priority only
    ''' when hierarchical is "Yes". Satellite needs roll-off only when modulation system index is 1,
    ''' because And binds tighter than OrElse. Example: modulation system index 0 with no roll-off
    ''' still returns True.
    ''' </summary>
    Private Function IsPhysicalOk() As Boolean
        If rdbTerrestrial.Checked Then 'Most restrictive
            If cmbHierarchical.SelectedIndex = -1 OrElse (cmbHierarchical.SelectedItem = "Yes" _
                And (cmbHierarchyParameter.SelectedIndex = -1 Or cmbPriority.SelectedIndex = -1)) _
                OrElse cmbTxMode.SelectedIndex = -1 OrElse cmbChannelNumber.SelectedIndex = -1 _
                OrElse cmbBW.SelectedIndex = -1 OrElse cmbModulationT.SelectedIndex = -1 _
                OrElse cmbFecHP.SelectedIndex = -1 OrElse (cmbHierarchical.SelectedItem = "Yes" _
                And cmbFecLP.SelectedIndex = -1) OrElse cmbGuardInterval.SelectedIndex = -1 _
                OrElse cmbOtherFrequency.SelectedIndex = -1 Then Return False Else Return True
        Else
            If cmbWestEast.SelectedIndex = -1 OrElse cmbModulationS.SelectedIndex = -1 OrElse
                cmbFEC.SelectedIndex = -1 OrElse cmbPolarization.SelectedIndex = -1 OrElse
                cmbModulationSystem.SelectedIndex = -1 OrElse cmbModulationSystem.SelectedIndex = 1 And cmbRollOff.SelectedIndex = -1 Then
                Return False
            End If
        End If
        Return True
    End Function


    ''' <summary>
    ''' Reuses the Apply handler through PerformClick so the snapshot is saved and ValuesChanged
    ''' fires before the control is hidden and Closed is raised.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        btnApply.PerformClick()
        Me.Hide()
        RaiseEvent Closed()
    End Sub


End Class
