' Drives the interactive rules of the SI table panel: switching between terrestrial and satellite
' delivery, deriving and clamping network and transport stream IDs from the chosen country and
' Italian network type or region, keeping modulation options consistent, adding program tabs, and
' enabling blocks from the PAT/NIT/SDT checkboxes. The country, network type and region handlers
' form a chain, each calling the next directly so the ranges are recomputed in order. They share
' CountryCodes, ColourMap and RegionCodes, which must be indexed in the same order as the items of
' cmbCountries and cmbRegions. _Type and _ReadOnly decide which controls a new program or the
' current tab may edit.
Partial Public Class SiTablePanel
    Inherits System.Windows.Forms.UserControl

#Region "Private Var"
    'LISTA DEI CODICI NAZIONI
    'ELEMENTO PER LA GESTIONE DELLE REGIONI
    'ARRAY DI LISTE DI COLORI (per la gestione delle regioni italiane)
    'TIPO DI SCHEDA
    'VERSIONE DEL FIRMWARE
#End Region

#Region "Public Var"
    'LISTA DEI PAN DEI PROGRAMMI
#End Region

#Region "Controls"
#End Region

#Region "events and subs"

    'CHECK IL SATELLITE O IL TERRESTRIAL
    Private Sub rdbTerrestrial_CheckedChanged(sender As Object, e As EventArgs) Handles rdbTerrestrial.CheckedChanged
        'SE IL TERRESTRIAL E' CHECKED
        If sender.checked Then
            ' Index 0 of both zpnl1 and zpnl2 is paired with terrestrial delivery and index 1 with
            ' satellite, so the two must keep the same page order.
            zpnl1.SelectedIndex = 0
            zpnl2.SelectedIndex = 0
            Label19.Visible = True
            cmbCountries.Visible = True
        Else ' SATELLITE
            zpnl1.SelectedIndex = 1
            zpnl2.SelectedIndex = 1
            ' On satellite the country selector stays visible only for AMX boards whose
            ' MuxManagerVersion is at least 1.26; every other board hides it.
            If _Type = SlotPanel.BoardType.AMX AndAlso MuxManagerVersion.IsGreaterOrEqualsTo("1.26") Then
                Label19.Visible = True
                cmbCountries.Visible = True
            Else
                Label19.Visible = False
                cmbCountries.Visible = False
            End If
        End If
    End Sub

    'EVENTO PER LA SCELTA DELLA NAZIONE TERRESTRIALE
    Private Sub cmbCountries_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCountries.SelectedIndexChanged
        ' Clearing the selection raises this event with index -1, which must not be used to index
        ' CountryCodes.
        If cmbCountries.SelectedIndex <> -1 Then
            Dim Country As String = cmbCountries.SelectedItem
            ' The original network ID is 8192 plus the country code at the same index, e.g. a code
            ' of 380 gives 8572; the number is put into the Text property by implicit conversion.
            txtOriginalNetworkIdT.Text = 8192 + CountryCodes(cmbCountries.SelectedIndex).code
            Dim Found As Boolean = False
            ' Only ColourMap lists 0 to 6 are searched, and the first list holding the country
            ' wins. List i gives a 256-value window from 12289+256*i to 12544+256*i, e.g. i=2
            ' gives 12801 ÷ 13056. The current value is clamped into it, but Minimum and Maximum
            ' are left unchanged.
            For i As Integer = 0 To 6
                If ColourMap(i).Contains(Country) Then
                    Dim min As Decimal = 12289 + 256 * i
                    Dim max As Decimal = 12544 + 256 * i
                    lblNetIdRange.Enabled = True
                    txtNetIdRange.Text = min.ToString + " ÷ " + max.ToString
                    If nudNetworkIdT.Value > max Then nudNetworkIdT.Value = max
                    If nudNetworkIdT.Value < min Then nudNetworkIdT.Value = min
                    Found = True
                    Exit For
                End If
            Next
            ' With no matching list the network ID falls back to the full 1 ÷ 65535 bounds and the
            ' range label is cleared.
            If Not Found Then
                lblNetIdRange.Enabled = False
                txtNetIdRange.Text = ""
                nudNetworkIdT.Minimum = 1
                nudNetworkIdT.Maximum = 65535
            End If
            ' For ITALY the network type handler is called directly, so the transport stream ID
            ' range for the current type is applied at once without waiting for a change of type.
            If cmbCountries.SelectedItem = "ITALY" Then
                cmbNetworkType.Enabled = True
                lblNetworkType.Enabled = True
                txtTsIdRange.Enabled = True
                lblRange.Enabled = True
                cmbNetworkType_SelectedIndexChanged(Me, Nothing)
            Else
                ' For other countries all Italian controls are disabled and the transport stream
                ' ID gets back its full 1 ÷ 65535 bounds.
                cmbNetworkType.Enabled = False
                lblNetworkType.Enabled = False
                cmbRegions.Enabled = False
                lblRegion.Enabled = False
                txtTsIdRange.Enabled = False
                txtTsIdRange.Text = ""
                lblRange.Enabled = False
                nudTransportStreamIdT.Minimum = 1
                nudTransportStreamIdT.Maximum = 65535
            End If
        End If
    End Sub

    'EVENTO PER GLI ID DELLE NAZIONI ITALIANE
    Private Sub cmbNetworkType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNetworkType.SelectedIndexChanged
        ' Operator type allows 1 ÷ 1023; only the upper end is clamped here, the lower end is left
        ' to the control's own Minimum.
        If cmbNetworkType.SelectedIndex = 0 Then 'SCELTA DI OPERATOR
            cmbRegions.Enabled = False
            lblRegion.Enabled = False
            txtTsIdRange.Text = "1 ÷ 1023"
            If nudTransportStreamIdT.Value > 1023 Then nudTransportStreamIdT.Value = 1023
        Else ' SCELTA DI BROADCAST
            cmbRegions.Enabled = True
            lblRegion.Enabled = True
            ' For broadcast the first region whose range already contains the current transport
            ' stream ID is selected. If none contains it, the previous region stays selected. The
            ' region handler is then called to show that region's range and clamp the value.
            If RegionCodes.Length > 0 AndAlso cmbRegions.Items.Count > 0 Then
                For i As Integer = 0 To RegionCodes.Length - 1
                    If nudTransportStreamIdT.Value >= RegionCodes(i).Minimum AndAlso nudTransportStreamIdT.Value <= RegionCodes(i).Maximum Then
                        If nudTransportStreamIdT.Value < RegionCodes(i).Minimum Then nudTransportStreamIdT.Value = RegionCodes(i).Minimum
                        If nudTransportStreamIdT.Value > RegionCodes(i).Maximum Then nudTransportStreamIdT.Value = RegionCodes(i).Maximum
                        cmbRegions.SelectedIndex = i
                        Exit For
                    End If
                Next
                cmbRegions_SelectedIndexChanged(Me, Nothing)
            End If
        End If
    End Sub

    'EVENTO PER LE REGIONI ITALIANE
    Private Sub cmbRegions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRegions.SelectedIndexChanged
        ' Clamps the transport stream ID into the selected region, e.g. a range of 1024 ÷ 1100
        ' with a value of 900 sets 1024.
        If cmbRegions.SelectedIndex <> -1 Then
            Dim tmp As RegionCode = RegionCodes(cmbRegions.SelectedIndex)
            txtTsIdRange.Text = tmp.Minimum.ToString & " ÷ " & tmp.Maximum
            If nudTransportStreamIdT.Value < tmp.Minimum Then nudTransportStreamIdT.Value = tmp.Minimum
            If nudTransportStreamIdT.Value > tmp.Maximum Then nudTransportStreamIdT.Value = tmp.Maximum
        End If
    End Sub

    'SET LE INFO SUL COMBO hierar_cmb PER IL MODO 8k
    Private Sub cmbTxMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxMode.SelectedIndexChanged
        ' Tx mode index 1 resets the hierarchy to item 0, which runs the check below.
        If cmbTxMode.SelectedIndex = 1 AndAlso cmbHierarchyInfo.Items.Count > 0 Then
            cmbHierarchyInfo.SelectedIndex = 0
        End If
    End Sub

    'CONTROLLO INTERLEAVER NATIVE 8k
    Private Sub cmbHierarchyInfo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHierarchyInfo.SelectedIndexChanged
        ' With tx mode index 1, any hierarchy item whose text lacks "native" is refused with a
        ' message and replaced by item 0; that reset raises this handler again.
        If cmbTxMode.SelectedIndex = 1 AndAlso Not cmbHierarchyInfo.SelectedItem.ToString.Contains("native") Then
            Call MsgBox("When the Tx Mode indicates the use of 8k mode, only the native interleaver shall be signalled.", MsgBoxStyle.Information)
            cmbHierarchyInfo.SelectedIndex = 0
        End If
        ' Hierarchy items 0 and 4 disable the LP FEC selector; every other item enables it.
        If cmbHierarchyInfo.SelectedIndex = 0 Or cmbHierarchyInfo.SelectedIndex = 4 Then
            lblFecLp.Enabled = False
            cmbFecLP.Enabled = False
        Else
            lblFecLp.Enabled = True
            cmbFecLP.Enabled = True
        End If
    End Sub

    'ABILITA/DISABILITA IL ROLL OFF
    Private Sub cmbModulationSystem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbModulationSystem.SelectedIndexChanged
        ' Modulation system item 0 disables roll-off; any other item enables it.
        If cmbModulationSystem.SelectedIndex = 0 Then
            lblRollOff.Enabled = False
            cmbRollOff.Enabled = False
        Else
            lblRollOff.Enabled = True
            cmbRollOff.Enabled = True
        End If
    End Sub

    'CHECK IL TAB SELEZIONATO
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The tab is recognised by its caption, so renaming the "SI Tables" tab would change this
        ' rule; program tabs allow removal unless the panel is read-only.
        If TabControl1.SelectedTab.Text <> "SI Tables" Then
            tsbRemoveProgram.Enabled = Not _ReadOnly
        Else
            tsbRemoveProgram.Enabled = False
        End If
    End Sub

    'DOUBLE CLICK SU ORIGINAL NETWORK ID TS ABILITA LA MODIFICA
    Private Sub txtOriginalNetworkIdT_DoubleClick(sender As Object, e As EventArgs) Handles txtOriginalNetworkIdT.DoubleClick
        ' The box becomes editable only on double click, and its text is selected so typing
        ' replaces the derived value.
        txtOriginalNetworkIdT.ReadOnly = False
        txtOriginalNetworkIdT.SelectAll()
    End Sub

    'KEY PRESS SU ORIGINAL NETWORK ID TS
    Private Sub txtOriginalNetworkIdT_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtOriginalNetworkIdT.KeyPress
        ' Enter is swallowed here and handled in KeyUp; any character other than a digit or
        ' backspace is replaced so it is not typed.
        If Asc(e.KeyChar) = Keys.Enter Then e.Handled = True
        If Not e.KeyChar Like "[0-9]" And Not Asc(e.KeyChar) = Keys.Back Then e.KeyChar = ""
    End Sub

    'KEY UP SU ORIGINAL NETWORK ID TS (solo per il tasto ENTER)
    Private Sub txtOriginalNetworkIdT_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtOriginalNetworkIdT.KeyUp
        ' Moving focus to the network ID raises LostFocus on this box, which runs the reset below.
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Return Then
            nudNetworkIdT.Select()
        End If
    End Sub

    'RESET DEL TIPO DI RETE E DELLE REGIONI
    Private Sub txtOriginalNetworkIdT_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtOriginalNetworkIdT.LostFocus
        ' Once the box loses focus, network type and region are cleared and disabled and the
        ' transport stream ID is enabled, so the Italian range rules stop applying; the bounds set
        ' earlier on the transport stream ID are not reset here.
        cmbNetworkType.SelectedIndex = -1
        cmbNetworkType.Text = ""
        cmbNetworkType.Enabled = False
        cmbRegions.SelectedIndex = -1
        cmbRegions.Text = ""
        cmbRegions.Enabled = False
        Label15.Enabled = True
        nudTransportStreamIdT.Enabled = True
    End Sub
#End Region

#Region "Add Program"
    ''' <summary>
    ''' Counter is the 1-based number of the new program, and every default is offset from it. For
    ''' the third program this gives PMT 823, program number 3, video and PCR 303, audio 403 and
    ''' teletext 503. Carousel, stream event, LCN and AIT values start from ProgPanel's own defaults
    ''' and grow by Counter-1 or (Counter-1)*3, e.g. +6 for the third program's carousel IDs. Each
    ''' result must stay within the control's Maximum, because NumericUpDown throws when given a
    ''' value outside its range.
    ''' </summary>
    Private Sub AddProgram()
        Dim Counter As Integer = ProgPanels.Count + 1
        Dim ProgPan As New ProgPanel
        With ProgPan
            .Enabled = Not _ReadOnly
            .Dock = DockStyle.Fill
            .txtServiceName.Text = "Prog. " + Counter.ToString
            If Not chkSDT.Checked Then
                .lblServiceName.Enabled = False
                .txtServiceName.Enabled = False
                .lblProviderName.Enabled = False
                .txtProviderName.Enabled = False
            End If
            .chkEnable.Checked = True
            'PMT PID
            .nudPmtPID.Value = 820 + Counter

            'PROG.N.
            .nudProgN.Value = Counter

            'Video PID
            .nudVideoPID.Value = 300 + Counter

            'PCR PID
            .nudPcrPID.Value = 300 + Counter

            'Audio PID
            .nudAudioPID.Value = 400 + Counter

            'Teletext PID
            .nudTeletextPID.Value = 500 + Counter

            'CAROUSEL 1 BLOCK
            'CAROUSEL 1 PID
            .nudCarousel1PID.Value += Counter - 1

            'CAROUSEL 1 ID
            .nudCarousel1ID.Value += (Counter - 1) * 3

            'CAROUSEL 1 ASSOCIATION TAG
            .nudCarousel1AssociationTag.Value += (Counter - 1) * 3

            'CAROUSEL 2 BLOCK
            'CAROUSEL 2 PID
            .nudCarousel2PID.Value += Counter - 1

            'CAROUSEL 2 ID
            .nudCarousel2ID.Value += (Counter - 1) * 3

            'CAROUSEL 2 ASSOCIATION TAG
            .nudCarousel2AssociationTag.Value += (Counter - 1) * 3

            'CAROUSEL 3 BLOCK
            'CAROUSEL 3 PID
            .nudCarousel3PID.Value += Counter - 1

            'CAROUSEL 3 ID
            .nudCarousel3ID.Value += (Counter - 1) * 3

            'CAROUSEL 3 ASSOCIATION TAG
            .nudCarousel3AssociationTag.Value += (Counter - 1) * 3

            'STREAM EVENT 1 BLOCK
            'STREAM EVENT 1 PID
            .nudStreamEvent1PID.Value += (Counter - 1) * 3

            'STREAM EVENT 1 ASSOCIATION TAG
            .nudStreamEvent1AssociationTag.Value += (Counter - 1) * 3

            'STREAM EVENT 2 BLOCK
            'STREAM EVENT 2 PID
            .nudstreamEvent2PID.Value += (Counter - 1) * 3

            'STREAM EVENT 2 ASSOCIATION TAG
            .nudStreamEvent2AssociationTag.Value += (Counter - 1) * 3

            'STREAM EVENT 3 BLOCK
            'STREAM EVENT 3 PID
            .nudStreamEvent3PID.Value += (Counter - 1) * 3

            'STREAM EVENT 3 ASSOCIATION TAG
            .nudStreamEvent3AssociationTag.Value += (Counter - 1) * 3

            'LCN NUMBER
            .nudLcnNumber.Value += Counter - 1

            'AIT PID
            .nudAitPID.Value += Counter - 1

            'ONLY REFERENCE IN PAT
            If _Type = SlotPanel.BoardType.DVB_ASI AndAlso ProgPanels.Count > 8 Then
                ' ProgPanels.Count is taken before the add, so on DVB_ASI boards this forces and
                ' locks the option from the tenth program on.
                .chkOnlyRefInPAT.Checked = True
                .chkOnlyRefInPAT.Enabled = False
            End If

            ' PST boards get the program with all its PID and enable controls locked.
            If _Type = SlotPanel.BoardType.PST Then
                .pnlSx.Enabled = False
                .pnlDx.Enabled = False
                .chkEnable.Enabled = False
                .pnlPIDs.Enabled = False
                .lblPmtPID.Enabled = False
                .nudPmtPID.Enabled = False
                .chkOnlyRefInPAT.Enabled = False
            End If
        End With

        'AGGIUNGO IL PROG ALLA LISTA
        ProgPanels.Add(ProgPan)

        ' The caption uses the count after the add, so it matches the "Prog. N" service name set
        ' above.
        Dim tab As New TabPage
        With tab
            .UseVisualStyleBackColor = True
            .Text = "Prog. " + ProgPanels.Count.ToString
            .Controls.Add(ProgPanels(ProgPanels.Count - 1))
        End With
        Dim index As Integer = TabControl1.TabPages.Count
        ' The tab goes in just before the last tab, which keeps the current last tab at the end.
        TabControl1.TabPages.Insert(index - 1, tab)
    End Sub

#End Region

#Region "Check For Enables"
    'ABILITA TUTTI I BLOCCHI SE ALMENO UNA TABELLA E' ABILITATA
    Private Sub CheckForGeneral()
        ' The delivery selection and the general block are used by PAT, NIT and SDT, so they are
        ' enabled if any one of the three is checked.
        If chkPAT.Checked OrElse chkNIT.Checked OrElse chkSDT.Checked Then
            lblDelivery.Enabled = True
            rdbTerrestrial.Enabled = True
            rdbSatellite.Enabled = True
            gbxGeneral.Enabled = True
        Else
            lblDelivery.Enabled = False
            rdbTerrestrial.Enabled = False
            rdbSatellite.Enabled = False
            gbxGeneral.Enabled = False
        End If
    End Sub

    'ABILITA I BLOCCHI CON ORIGINAL NETWORK ID SE ALMENO UNA TABELLA E' ABILITATA
    Private Sub CheckForOrigNetId()
        ' The original network ID block is enabled if NIT or SDT is checked; PAT alone leaves it
        ' disabled.
        If chkNIT.Checked OrElse chkSDT.Checked Then
            gbxOrigNetId.Enabled = True
            lblOrigNetIdS.Enabled = True
            nudOriginalNetworkIdS.Enabled = True
        Else
            gbxOrigNetId.Enabled = False
            lblOrigNetIdS.Enabled = False
            nudOriginalNetworkIdS.Enabled = False
        End If
    End Sub

    'ABILITA IL BLOCCO CON NETWORK ID SE LA TABELLA NIT E' ABILITATA
    Private Sub CheckForNetId()
        ' The network ID block depends on NIT alone.
        If chkNIT.Checked Then
            gbxNetId.Enabled = True
            lblNetIdS.Enabled = True
            nudNetworkIdS.Enabled = True
        Else
            gbxNetId.Enabled = False
            lblNetIdS.Enabled = False
            nudNetworkIdS.Enabled = False
        End If
    End Sub
#End Region

End Class
