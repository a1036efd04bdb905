''' <summary>
''' Edits a system type (terrestrial or cable) and a transport stream id, and keeps the last applied
''' pair in OldSystemType and OldTransportStreamId. Every change to an option button or the number
''' box calls Verify. Verify enables Apply and OK only when the current values differ from that
''' saved pair and the form is not read-only. Apply copies the current values into the saved pair
''' and raises ValuesChanged; OK does the same through Apply, then hides the form and raises Closed.
''' Cancel restores the saved pair before hiding. Show takes a fresh snapshot of the values and
''' disables both buttons, so it should open each editing session.
''' </summary>
Public Class AtscOutputTables
    Public Event ValuesChanged()
    Public Event Closed()

    Private _ReadOnly As Boolean
    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get

        Set(value As Boolean)
            _ReadOnly = value
            ' Read-only only disables these buttons; the option buttons and the number box still
            ' accept edits.
            btnOK.Enabled = Not _ReadOnly
            btnApply.Enabled = Not _ReadOnly
        End Set
    End Property

    Public Enum SystemTypes
        NotYetDefined = 0
        Terrestrial = 1
        Cable = 2
    End Enum
    Public Property SystemType() As SystemTypes
        Get
            If rdbTerrestrial.Checked = True Then
                Return SystemTypes.Terrestrial
            ElseIf rdbCable.Checked = True Then
                Return SystemTypes.Cable
            Else
                Return SystemTypes.NotYetDefined
            End If
        End Get

        Set(value As SystemTypes)
            If value = SystemTypes.Terrestrial Then
                rdbTerrestrial.Checked = True
            ElseIf value = SystemTypes.Cable Then
                rdbCable.Checked = True
            End If
            ' For NotYetDefined neither option button is touched, but the saved type still becomes
            ' NotYetDefined.
            OldSystemType = value
        End Set
    End Property

    Public Property TransportStreamId() As UInt16
        Get
            If rdbTerrestrial.Checked = True OrElse rdbCable.Checked = True Then
                ' With neither option checked the id reads as 0 whatever the box holds, e.g.
                ' NotYetDefined with the box at 5 gives 0.
                Return CUShort(nudTransportStreamId.Value)
            Else
                Return 0
            End If
        End Get

        Set(value As UInt16)
            'Transport Stream Id's may not be 0
            If value <> 0 Then
                nudTransportStreamId.Value = value
                OldTransportStreamId = value
            End If
        End Set
    End Property

    Private OldSystemType As SystemTypes
    Private OldTransportStreamId As UInt16

    Public Shadows Sub Show()
        OldSystemType = SystemType
        OldTransportStreamId = TransportStreamId

        btnApply.Enabled = False
        btnOK.Enabled = False
        Me.Visible = True
    End Sub

    Public Shadows Sub Hide()
        Me.Visible = False
    End Sub

    Private Sub rdbTerrestrial_CheckedChanged(sender As Object, e As EventArgs) Handles rdbTerrestrial.CheckedChanged
        Verify()
    End Sub

    Private Sub rdbCable_CheckedChanged(sender As Object, e As EventArgs) Handles rdbCable.CheckedChanged
        Verify()
    End Sub

    Private Sub nudTransportStreamId_ValueChanged(sender As Object, e As EventArgs) Handles nudTransportStreamId.ValueChanged
        Verify()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Setting SystemType to NotYetDefined checks nothing, so both buttons are cleared here to
        ' return to the undefined state.
        If OldSystemType = SystemTypes.NotYetDefined Then
            rdbTerrestrial.Checked = False
            rdbCable.Checked = False
        End If

        Me.SystemType = OldSystemType
        ' A saved id of 0 is skipped by the setter, so the number box keeps its edited value.
        Me.TransportStreamId = OldTransportStreamId

        Me.Hide()
        RaiseEvent Closed()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        OldSystemType = SystemType
        OldTransportStreamId = TransportStreamId
        btnApply.Enabled = False
        RaiseEvent ValuesChanged()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' If Apply was already clicked it is disabled and PerformClick does nothing, but the
        ' values were saved then.
        btnApply.PerformClick()
        Hide()
        RaiseEvent Closed()
    End Sub

    Private Sub Verify()
        ' Example: the saved pair is Cable/100 and the box goes to 101, so the buttons enable;
        ' moving the box back to 100 disables them again.
        If OldSystemType <> SystemType OrElse OldTransportStreamId <> TransportStreamId Then
            btnApply.Enabled = Not _ReadOnly
            btnOK.Enabled = Not _ReadOnly
        Else
            btnApply.Enabled = False
            btnOK.Enabled = False
        End If
    End Sub
End Class
