' Holds two sets of six PLP bitrate items, Base and Lite, each driven by its own L1PreAndPlpPanel.
' Changes to the enable flags, or events from either L1 panel, recompute maximum bitrates,
' configuration labels and tab images in step. RefreshTextFileFields copies the board's "In State"
' variables into the bitrate items. Bitrate items are found by name through reflection, so the
' field names and the PLP numbers 1 to 6 must stay in that form.
Imports MyClasses
Imports MyControls
Imports System.Reflection
Imports System.Globalization

Public Class T2SettingsPanel
    Public ReadOnly Property BaseT2SettingsPanel As L1PreAndPlpPanel
        Get
            Return Me.BaseL1PreAndPlpPanel
        End Get
    End Property

    Public ReadOnly Property LiteT2SettingsPanel As L1PreAndPlpPanel
        Get
            Return Me.LiteL1PreAndPlpPanel
        End Get
    End Property

    Private _BaseEnabled As Boolean = True
    Public Property BaseEnabled As Boolean
        Get
            Return _BaseEnabled
        End Get

        Set(value As Boolean)
            ' Change records whether the flag really flips; the tab's Enabled state and the tab
            ' selection are applied every time, but the heavier refresh runs only on a real
            ' change.
            Dim Change As Boolean = False
            If value <> _BaseEnabled Then
                Change = True
            End If

            _BaseEnabled = value
            Me.tbpBase.Enabled = value

            If Change Then
                SetBaseTabImage()

                ' Me(a) is the default Item property, so this targets the Base bitrate items; each
                ' is enabled only when both the side and that PLP are enabled.
                For a As Integer = 1 To 6
                    Me(a).Enabled = value And BaseL1PreAndPlpPanel(a).PlpEnabled
                Next

                ' Both sides are recomputed because the share of frames given to each side depends
                ' on whether the other side is enabled.
                CalculatePlpMaxBitrates()
                SetBaseConfLabels()
            End If

            ' With Base off and Lite on, the second tab is selected so the user is not left on a
            ' disabled tab.
            If Not value And LiteEnabled Then
                Me.TabControl.SelectedItem = Me.TabControl.Items(1)
            End If
        End Set
    End Property

    Private _LiteEnabled As Boolean = True
    Public Property LiteEnabled As Boolean
        Get
            Return _LiteEnabled
        End Get
        Set(value As Boolean)
            Dim Change As Boolean = False
            If value <> _LiteEnabled Then
                Change = True
            End If

            _LiteEnabled = value
            Me.tbpLite.Enabled = value

            If Change Then
                SetLiteTabImage()
                For a As Integer = 1 To 6
                    Me.LitePlpBitrateItem(a).Enabled = value And LiteL1PreAndPlpPanel(a).PlpEnabled
                Next

                CalculatePlpMaxBitrates()
                SetLiteConfLabels()
            End If

            If Not value And BaseEnabled Then
                Me.TabControl.SelectedItem = Me.TabControl.Items(0)
            End If
        End Set
    End Property
    Public ReadOnly Property ParentSlotPanel As SlotPanel
        Get
            ' The direct parent must be a TableOutPanel, otherwise CType throws an
            ' InvalidCastException.
            Return CType(Me.Parent, TableOutPanel).ParentSlotPanel
        End Get
    End Property

    ''' <summary>
    ''' Every item is checked, enabled or not; any Base or Lite bitrate above its maximum fails, and
    ''' any Lite maximum above 4.0 fails too, e.g. a Lite maximum of 4.5 fails even with a bitrate
    ''' of 1.
    ''' </summary>
    Public ReadOnly Property AreBitratesOk As Boolean
        Get
            Dim Ok As Boolean = True
            For a As Integer = 1 To 6
                Dim bitrate As PlpBitrateItem = CType(GetControlByName("BasePlpBitrateItem" & a), PlpBitrateItem)
                If bitrate.Bitrate > bitrate.MaxBitrate Then
                    Ok = False
                    Exit For
                End If
            Next

            For a As Integer = 1 To 6
                Dim bitrate As PlpBitrateItem = CType(GetControlByName("LitePlpBitrateItem" & a), PlpBitrateItem)
                If bitrate.Bitrate > bitrate.MaxBitrate Then
                    Ok = False
                    Exit For
                End If

                If bitrate.MaxBitrate > 4.0 Then
                    Ok = False
                    Exit For
                End If
            Next

            Return Ok
        End Get
    End Property

    ''' <summary>
    ''' Valid PLP numbers are 1 to 6; a number with no matching field yields Nothing.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal PlpNumber As Integer) As PlpBitrateItem
        Get
            Return GetControlByName("BasePlpBitrateItem" & PlpNumber)
        End Get
    End Property

    Public ReadOnly Property LitePlpBitrateItem(ByVal PlpNumber As Integer) As PlpBitrateItem
        Get
            Return GetControlByName("LitePlpBitrateItem" & PlpNumber)
        End Get
    End Property

    Public Sub SetBaseConfLabels()
        For a As Integer = 0 To 5
            Dim PlpItem As PlpItem = BaseL1PreAndPlpPanel(a + 1)
            Dim bitrate As PlpBitrateItem = GetControlByName("BasePlpBitrateItem" & (a + 1))
            ' The label joins the selected constellation and code rate with " - "; a disabled side
            ' or PLP gets an empty label.
            If Me.BaseEnabled And PlpItem.PlpEnabled Then
                bitrate.ConfigurationLabel = PlpItem.cmbConstellation.SelectedItem & " - " & PlpItem.cmbCodeRate.SelectedItem
            Else
                bitrate.ConfigurationLabel = ""
            End If
        Next
    End Sub

    Public Sub SetLiteConfLabels()
        For a As Integer = 0 To 5
            Dim PlpItem As PlpItem = LiteL1PreAndPlpPanel(a + 1)
            Dim bitrate As PlpBitrateItem = GetControlByName("LitePlpBitrateItem" & (a + 1))
            If Me.LiteEnabled And PlpItem.PlpEnabled Then
                bitrate.ConfigurationLabel = PlpItem.cmbConstellation.SelectedItem & " - " & PlpItem.cmbCodeRate.SelectedItem
            Else
                bitrate.ConfigurationLabel = ""
            End If
        Next
    End Sub

    Public Sub CalculatePlpMaxBitrates()
        ' A side whose T2Frame is zero or less is skipped entirely, so its items keep their
        ' previous MaxBitrate, as do disabled PLPs.
        If BaseL1PreAndPlpPanel.T2Frame > 0 Then
            For PlpNumber As Integer = 1 To 6
                Dim PlpItem As PlpItem = BaseL1PreAndPlpPanel(PlpNumber)
                If BaseEnabled And PlpItem.PlpEnabled Then
                    ' The maximum is FEC bits per block for the chosen FEC type and code rate,
                    ' times the FEC block count, rounded to an integer by Convert.ToInt32, then
                    ' divided by the frame duration and by 1,000,000; e.g. 10000 bits × 20 blocks
                    ' / 0.2 / 1e6 = 1.0.
                    Dim Max As Double = (Convert.ToInt32((T2Tables.GetFecBits(PlpItem.cmbFecType.SelectedItem, PlpItem.cmbCodeRate.SelectedIndex)) * PlpItem.nudFecBlocks.Value)) / BaseL1PreAndPlpPanel.T2FrameDuration / 1000000
                    ' When both sides run they share the frames, so the maximum is scaled by this
                    ' side's share; with Base 3 and Lite 1 frames, Base gets 3/4. VB's / operator
                    ' divides as floating point, so no integer truncation occurs.
                    If BaseEnabled And LiteEnabled Then
                        Max *= (BaseL1PreAndPlpPanel.T2Frame / (BaseL1PreAndPlpPanel.T2Frame + LiteT2SettingsPanel.T2Frame))
                    End If

                    CType(GetControlByName("BasePlpBitrateItem" & PlpNumber), PlpBitrateItem).MaxBitrate = Max
                End If
            Next
        End If

        If LiteL1PreAndPlpPanel.T2Frame > 0 Then
            For PlpNumber As Integer = 1 To 6
                Dim PlpItem As PlpItem = LiteL1PreAndPlpPanel(PlpNumber)
                If LiteEnabled And PlpItem.PlpEnabled Then
                    Dim Max As Double = (Convert.ToInt32((T2Tables.GetFecBits(PlpItem.cmbFecType.SelectedItem, PlpItem.cmbCodeRate.SelectedIndex)) * PlpItem.nudFecBlocks.Value)) / LiteL1PreAndPlpPanel.T2FrameDuration / 1000000
                    If BaseEnabled And LiteEnabled Then
                        ' Same share as Base but from Lite's side; with Base 3 and Lite 1 frames,
                        ' Lite gets 1/4.
                        Max *= (LiteL1PreAndPlpPanel.T2Frame / (LiteL1PreAndPlpPanel.T2Frame + BaseL1PreAndPlpPanel.T2Frame))
                    End If
                    CType(GetControlByName("LitePlpBitrateItem" & PlpNumber), PlpBitrateItem).MaxBitrate = Max
                End If
            Next
        End If
    End Sub

    Public Sub RefreshTextFileFields(FirstTime As Boolean)
        ' The board is found through the slot panel's manager and mainframe at the slot's board
        ' location.
        Dim Board As Mainframe.Board = Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(Me.ParentSlotPanel.BoardLocation)

        Dim Change As Boolean = False

        'BASE
        For PlpNumber As Integer = 1 To 6
            Dim bitrate As PlpBitrateItem = CType(GetControlByName("BasePlpBitrateItem" & PlpNumber), PlpBitrateItem)
            ' Disabled items are left untouched and never count as a change.
            If bitrate.Enabled Then
                Dim in_state As String = Board.Variables("BASE In State " & PlpNumber).CurrentValue.Trim
                Dim DblValue As Double
                ' A value with a space-separated suffix is cut to its first token before parsing;
                ' en-US culture makes "." the decimal separator whatever the system culture is. A
                ' failed parse sets DblValue to 0.
                If in_state.Trim.Split(" ").Length > 1 Then
                    Double.TryParse(in_state.Split(" ")(0), NumberStyles.Any, New CultureInfo("En-US"), DblValue)
                Else
                    Double.TryParse(in_state, NumberStyles.Any, New CultureInfo("En-US"), DblValue)
                End If

                ' Differences up to 0.05 do not count as a change, e.g. 3.00 against 3.04, though
                ' the new value is still stored.
                If Math.Abs(bitrate.Bitrate - DblValue) > 0.05 Then Change = True
                bitrate.Bitrate = DblValue
            End If
        Next

        For a As Integer = 1 To 6
            Dim bitrate As PlpBitrateItem = CType(GetControlByName("LitePlpBitrateItem" & a), PlpBitrateItem)
            If bitrate.Enabled Then
                Dim in_state As String = Board.Variables("LITE In State " & a).CurrentValue.Trim
                Dim DblValue As Double
                If in_state.Trim.Split(" ").Length > 1 Then
                    Double.TryParse(in_state.Split(" ")(0), NumberStyles.Any, New CultureInfo("En-US"), DblValue)
                Else
                    Double.TryParse(in_state, NumberStyles.Any, New CultureInfo("En-US"), DblValue)
                End If

                If Math.Abs(bitrate.Bitrate - DblValue) > 0.05 Then Change = True
                bitrate.Bitrate = DblValue
            End If
        Next

        ' PlpBitrateChanged is raised only when FirstTime is set and at least one Base or Lite
        ' item moved by more than 0.05.
        If Change Then
            If FirstTime Then
                RaiseEvent PlpBitrateChanged()
            End If
        End If
    End Sub

    Public Sub SetBaseTabImage()
        If Not BaseEnabled Then
            Me.tbpBase.ImageIndex = 0
        Else
            ' Image 0 marks a disabled side, 1 a side whose used cells and frame duration are both
            ' ok, and 2 any other case.
            Me.tbpBase.ImageIndex = IIf(BaseL1PreAndPlpPanel.IsUsedCellsOk And BaseL1PreAndPlpPanel.IsT2FrameDurationOk, 1, 2)
        End If
    End Sub

    Public Sub SetLiteTabImage()
        If Not LiteEnabled Then
            Me.tbpLite.ImageIndex = 0
        Else
            Me.tbpLite.ImageIndex = IIf(LiteL1PreAndPlpPanel.IsUsedCellsOk And LiteL1PreAndPlpPanel.IsT2FrameDurationOk, 1, 2)
        End If
    End Sub

    Private Function GetControlByName(ByVal Name As String) As Control
        ' VB stores WithEvents control fields in a backing field prefixed with an underscore, so
        ' the lookup adds "_" and ignores case across public and non-public instance fields; a
        ' name with no such field returns Nothing, and callers that cast and use the result would
        ' then fail.
        Dim prop As System.Reflection.FieldInfo = Me.[GetType]().GetField("_" & Name, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Public)

        If prop Is Nothing Then
            Return Nothing
        Else
            Return prop.GetValue(Me)
        End If
    End Function

    Private Sub pnlBaseT2Settings_FieldChanged() Handles BaseL1PreAndPlpPanel.FieldChanged
        ' Both sides' maximums are recomputed because Base frame counts change Lite's share; only
        ' Base labels are refreshed before FieldChanged is forwarded.
        CalculatePlpMaxBitrates()
        SetBaseConfLabels()
        RaiseEvent FieldChanged()
    End Sub

    Private Sub pnlLiteT2Settings_FieldChanged() Handles LiteL1PreAndPlpPanel.FieldChanged
        CalculatePlpMaxBitrates()
        SetLiteConfLabels()
        RaiseEvent FieldChanged()
    End Sub

    Private Sub BaseL1PreAndPlpPanel_PlpItemEnableChanged(PlpItem As PlpItem) Handles BaseL1PreAndPlpPanel.PlpItemEnableChanged
        ' Keeps the bitrate item's enabled state tied to both the PLP flag and the side flag.
        CType(GetControlByName("BasePlpBitrateItem" & PlpItem.PlpNumber), PlpBitrateItem).Enabled = PlpItem.PlpEnabled And BaseEnabled
    End Sub

    Private Sub LiteL1PreAndPlpPanel_PlpItemEnableChanged(PlpItem As PlpItem) Handles LiteL1PreAndPlpPanel.PlpItemEnableChanged
        CType(GetControlByName("LitePlpBitrateItem" & PlpItem.PlpNumber), PlpBitrateItem).Enabled = PlpItem.PlpEnabled And LiteEnabled
    End Sub

    ''' <summary>
    ''' A change in free cells may alter the used-cells check, so the tab image is refreshed.
    ''' </summary>
    Private Sub BaseL1PreAndPlpPanel_UsedCellsChanged() Handles BaseL1PreAndPlpPanel.FreeCellsChanged
        SetBaseTabImage()
    End Sub

    Private Sub LiteL1PreAndPlpPanel_UsedCellsChanged() Handles LiteL1PreAndPlpPanel.FreeCellsChanged
        SetLiteTabImage()
    End Sub

    ''' <summary>
    ''' A frame duration change may alter the duration check shown by the tab image.
    ''' </summary>
    Private Sub BaseL1PreAndPlpPanel_T2FrameDurationChanged() Handles BaseL1PreAndPlpPanel.T2FrameDurationChanged
        SetBaseTabImage()
    End Sub

    Private Sub LiteL1PreAndPlpPanel_T2FrameDurationChanged() Handles LiteL1PreAndPlpPanel.T2FrameDurationChanged
        SetLiteTabImage()
    End Sub

    ''' <summary>
    ''' FieldChanged is forwarded from either L1 panel; PlpBitrateChanged comes only from
    ''' RefreshTextFileFields.
    ''' </summary>
    Public Event FieldChanged()
    Public Event PlpBitrateChanged()
End Class
