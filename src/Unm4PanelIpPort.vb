''' <summary>
''' A user control for one SFP port that passes its Enabled state to an inner panel, shows an
''' output-active marker and stamps its port number into its label and bound variable names. It
''' restyles itself whenever the mode value is set, and it reorders its pieces horizontally when the
''' right-to-left setting changes.
''' </summary>
Public Class Unm4PanelIpPort
    Private _OutputActive As Boolean = False

    'Enables Port to be deactivated
    Public Shadows Property Enabled As Boolean
        Get
            Return pnlInterface.Enabled
        End Get
        Set(value As Boolean)
            pnlInterface.Enabled = value
        End Set
    End Property

    Public Property OutputActive As Boolean
        Get
            Return _OutputActive
        End Get
        Set(value As Boolean)
            ' The marker panel is only touched when the value really changes, so setting the same
            ' value again leaves its visibility as it is.
            Dim fChanged = Not value = _OutputActive
            _OutputActive = value
            If fChanged Then pnlOutputActive.Visible = value
        End Set
    End Property

    Public Property SfpIndex As Integer
        Get
            If pnlPort IsNot Nothing Then
                ' Relies on the "SFP n" text the setter writes: skipping four characters of "SFP
                ' 3" leaves "3", giving 3.
                Return CInt(pnlPort.Text.Substring(4))
            Else
                Return -1
            End If
        End Get
        Set(value As Integer)
            If pnlPort IsNot Nothing Then
                pnlPort.Text = "SFP " & value
                ' For example, index 2 binds the labels to "R2 BR", "T2 BR" and "P2 mode".
                slbRxBR.VarName = "R" & value & " BR"
                slbTxBR.VarName = "T" & value & " BR"
                slbMode.VarName = "P" & value & " mode"
            End If
        End Set
    End Property

    Private Sub slbMode_AfterSet() Handles slbMode.AfterSet
        ' Link down shows a down or error icon, cage empty hides the icon, and any other text is
        ' taken as the link speed.
        If slbMode.Text = "Link Down" Then
            If slbMode.IsErrored Then
                pctState.Image = My.Resources.rj45_ko
            Else
                pctState.Image = My.Resources.rj45_down
            End If
            pctState.Visible = True
            lblSpeed.Text = ""
            lblOutput.Visible = True
            Label2.Visible = True
            slbRxBR.Visible = True
            slbTxBR.Visible = True
            slbMode.Visible = False
        ElseIf slbMode.Text = "cage empty" Then
            pctState.Visible = False
            lblSpeed.Text = ""
            ' With an empty cage, the bit-rate labels stay visible only while the mode value is
            ' not errored.
            lblOutput.Visible = Not slbMode.IsErrored
            Label2.Visible = Not slbMode.IsErrored
            slbRxBR.Visible = Not slbMode.IsErrored
            slbTxBR.Visible = Not slbMode.IsErrored
            slbMode.Visible = True
        Else
            pctState.Image = My.Resources.rj45_ok
            pctState.Visible = True
            lblSpeed.Text = slbMode.Text
            lblOutput.Visible = True
            Label2.Visible = True
            slbRxBR.Visible = True
            slbTxBR.Visible = True
            slbMode.Visible = False
        End If
    End Sub

    Private Sub SetButton1_Click(sender As Object, e As EventArgs) Handles SetButton1.Click
        RaiseEvent SetButtonClick(Me)
    End Sub

    Public Event SetButtonClick(sender As Unm4PanelIpPort)


    Private Sub Unm4PanelIpPort_RightToLeftChanged(sender As Object, e As EventArgs) Handles Me.RightToLeftChanged
        ' Each Left is taken from the Right of the control placed just before it, so these steps
        ' must keep this order.
        If Me.RightToLeft = Windows.Forms.RightToLeft.Yes Then
            'Interface mode from right to left
            shpRightLine.Left = 0
            pnlInterface.Left = shpRightLine.Right
            shpLeftLine.Left = pnlInterface.Right
            pnlPort.Left = shpLeftLine.Right
        Else
            'Interface mode from left to right
            pnlPort.Left = 0
            shpLeftLine.Left = pnlPort.Right
            pnlInterface.Left = shpLeftLine.Right
            shpRightLine.Left = pnlInterface.Right
        End If
        SetButton1.Left = pnlInterface.Left + 4
    End Sub
End Class
