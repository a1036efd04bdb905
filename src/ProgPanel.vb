''' <summary>
''' Keeps one program's settings panel consistent by enabling or disabling its controls as check
''' boxes and combo boxes change, and it titles the enclosing tab after the service name. The AIT
''' check box gates the first carousel and first stream-event boxes, and each numbered carousel or
''' stream-event box gates the next one. Clearing a box early in a chain therefore unchecks and
''' disables the later boxes through their own CheckedChanged handlers. Handlers that read
''' sender.checked or sender.text use late binding, so they work only when wired to controls that
''' expose those members.
''' </summary>
Public Class ProgPanel

    Private Sub chkEnable_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkEnable.CheckedChanged
        pnlMain.Enabled = sender.checked
    End Sub

    Private Sub chkOnlyRefInPAT_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkOnlyRefInPAT.CheckedChanged
        ' Referencing only in the PAT disables the three PID-related panels, and clearing the box
        ' re-enables them.
        pnlSx.Enabled = Not sender.checked
        pnlPIDs.Enabled = Not sender.checked
        pnlDx.Enabled = Not sender.checked
    End Sub

    Private Sub cmbServiceType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbServiceType.SelectedIndexChanged
        ' Index 1 of the service type list leaves no video or teletext. Unchecking chkTtxEnable
        ' here runs its handler, which disables the teletext PID and descriptor fields. Leaving
        ' index 1 re-enables the check box but does not check it again.
        If cmbServiceType.SelectedIndex = 1 Then
            lblVideoPID.Enabled = False
            nudVideoPID.Enabled = False
            chkTtxEnable.Checked = False
            chkTtxEnable.Enabled = False
        Else
            lblVideoPID.Enabled = True
            nudVideoPID.Enabled = True
            chkTtxEnable.Enabled = True
        End If
    End Sub

    'Menage PSI/SI Panels ON/OFF
    Private Sub chkCarousel1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkCarousel1.CheckedChanged
        gbxCarousel1.Enabled = sender.checked
        If sender.checked Then
            chkCarousel2.Enabled = True
        Else
            ' Unchecking before disabling means that, if chkCarousel2 was checked, its own handler
            ' runs and disables its group and chkCarousel3, so the rest of the chain clears.
            chkCarousel2.Checked = False
            chkCarousel2.Enabled = False
        End If
    End Sub
    Private Sub chkCarousel2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkCarousel2.CheckedChanged
        gbxCarousel2.Enabled = sender.checked
        If sender.checked Then
            chkCarousel3.Enabled = True
        Else
            chkCarousel3.Checked = False
            chkCarousel3.Enabled = False
        End If
    End Sub
    Private Sub chkCarousel3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkCarousel3.CheckedChanged
        gbxCarousel3.Enabled = sender.checked
    End Sub

    Private Sub cmbLcnFlag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLcnFlag.SelectedIndexChanged
        ' Index 2 of the LCN flag list disables the channel number input, and any other index
        ' enables it.
        If cmbLcnFlag.SelectedIndex = 2 Then
            nudLcnNumber.Enabled = False
        Else
            nudLcnNumber.Enabled = True
        End If
    End Sub

    Private Sub chkAIT_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAIT.CheckedChanged
        gbxAIT.Enabled = sender.checked
        If sender.checked Then
            chkCarousel1.Enabled = True
            chkStreamEvent1.Enabled = True
        Else
            ' Clearing both first-level boxes lets their handlers cascade the clearing down the
            ' carousel and stream-event chains.
            chkCarousel1.Checked = False
            chkCarousel1.Enabled = False
            chkStreamEvent1.Checked = False
            chkStreamEvent1.Enabled = False
        End If
    End Sub
    Private Sub chkStreamEvent1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkStreamEvent1.CheckedChanged
        gbxStreamEvent1.Enabled = sender.checked
        If sender.checked Then
            chkStreamEvent2.Enabled = True
        Else
            chkStreamEvent2.Checked = False
            chkStreamEvent2.Enabled = False
        End If
    End Sub
    Private Sub chkStreamEvent2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkStreamEvent2.CheckedChanged
        gbxStreamEvent2.Enabled = sender.checked
        If sender.checked Then
            chkStreamEvent3.Enabled = True
        Else
            chkStreamEvent3.Checked = False
            chkStreamEvent3.Enabled = False
        End If
    End Sub
    Private Sub chkStreamEvent3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkStreamEvent3.CheckedChanged
        gbxStreamEvent3.Enabled = sender.checked
    End Sub

    Private Sub txtServiceName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtServiceName.TextChanged
        ' The text box must sit three container levels below a TabPage. If that third parent is
        ' Nothing, the tab caption is left unchanged.
        Dim myTab As TabPage = sender.parent.parent.parent
        If myTab IsNot Nothing Then
            If txtServiceName.Text = "" Then
                ' An empty name falls back to a 1-based default caption: the tab at index 1
                ' becomes "Prog. 2". This step relies on the page's parent being a TabControl.
                Dim i As Integer = CType(myTab.Parent, TabControl).TabPages.IndexOf(myTab)
                myTab.Text = "Prog. " & (i + 1).ToString
            Else
                myTab.Text = sender.text
            End If
        End If
    End Sub

    Private Sub chkTtxEnable_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkTtxEnable.CheckedChanged
        ' All four teletext controls follow the check box's state, including when cmbServiceType
        ' clears it.
        lblTTxPID.Enabled = chkTtxEnable.Checked
        nudTeletextPID.Enabled = chkTtxEnable.Checked
        lblTTxDesc.Enabled = chkTtxEnable.Checked
        txtTTxDescriptor.Enabled = chkTtxEnable.Checked
    End Sub

End Class
