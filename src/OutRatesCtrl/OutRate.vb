' Displays a caption, a rate in Mb/s and a percentage on one row. A tooltip appears when the mouse
' enters any part of the control and is hidden on the next timer tick after the mouse leaves,
' unless it re-enters first. Rate and percentage setters can be called from any thread because
' they marshal onto the UI thread.
Namespace OutRatesCtrl
Public Class OutRate
    Private _ToolTipText As String = ""
    Private _Rate As Decimal
    Private _Percentage As Decimal
    ''' <summary>
    ''' Keeps the tooltip from being shown again while it is already up.
    ''' </summary>
    Private TooltipShown As Boolean = False
    ''' <summary>
    ''' Set on leave and cleared on enter; the timer tick hides the tooltip only if it is still set.
    ''' </summary>
    Private CloseTooltip As Boolean = False
    Private PerfectLabelWidth As Integer

    Public Property Label As String
        Get
            Return lblLabel.Text
        End Get
        Set(value As String)
            ' Measures the text before assigning it and adds a 3-pixel margin, storing the result
            ' for PerfectWidth.
            Dim gr As Graphics = lblLabel.CreateGraphics
            Dim w As Integer = gr.MeasureString(value, lblLabel.Font).Width + 3
            PerfectLabelWidth = w
            gr.Dispose()
            lblLabel.Text = value
        End Set
    End Property

    Public ReadOnly Property PerfectWidth As Integer
        Get
            ' Example: a measured label of 50, text box 80 and percentage 40 give 50+3+80+1+40-1 =
            ' 173.
            Return PerfectLabelWidth + 3 + txtRate.Width + 1 + lblPercentage.Width - 1
        End Get
    End Property

    Public Property Rate As Decimal
        Get
            Return _Rate
        End Get
        Set(value As Decimal)
            SetRate(value)
        End Set
    End Property

    Public Property Percentage As Decimal
        Get
            Return _Percentage
        End Get
        Set(value As Decimal)
            SetPercentage(value)
        End Set
    End Property

    Public Property Color As Color
        Get
            Return txtRate.BackColor
        End Get
        Set(value As Color)
            txtRate.BackColor = value
        End Set
    End Property

    Public Property ToolTipText As String
        Get
            Return _ToolTipText
        End Get
        Set(value As String)
            _ToolTipText = value
        End Set
    End Property

    ''' <summary>
    ''' Also wired to the child controls, so moving between them causes a leave then an enter, which
    ''' clears CloseTooltip before the tick. The tooltip is shown above the control at the mouse's x
    ''' position for 5000 ms.
    ''' </summary>
    Private Sub OutRate_MouseEnter(sender As Object, e As EventArgs) Handles txtRate.MouseEnter, lblLabel.MouseEnter, lblPercentage.MouseEnter, MyBase.MouseEnter
        CloseTooltip = False
        If Not TooltipShown Then
            TooltipShown = True
            ToolTip1.Show(_ToolTipText, Me, Me.PointToClient(MousePosition).X, 0 - Me.Height, 5000)
        End If
    End Sub

    Private Sub OutRate_MouseLeave(sender As Object, e As EventArgs) Handles txtRate.MouseLeave, lblLabel.MouseLeave, lblPercentage.MouseLeave, MyBase.MouseLeave
        CloseTooltip = True
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stops at once, so each leave triggers at most one check.
        Timer1.Stop()
        If CloseTooltip Then
            ToolTip1.Hide(Me)
            TooltipShown = False
        End If
    End Sub

    Private Sub SetRate(value As Decimal)
        If Me.InvokeRequired Then
            ' BeginInvoke is asynchronous, so _Rate can still hold the old value right after a
            ' call from another thread.
            Me.BeginInvoke(New SetRateDelegate(AddressOf SetRate), {value})
        Else
            _Rate = value
            ' Example: 12.3456 is shown as "12.346 Mb/s".
            txtRate.Text = Format(_Rate, "0.000") & " Mb/s"
        End If
    End Sub

    Private Sub SetPercentage(value As Decimal)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New SetPercentageDelegate(AddressOf SetPercentage), {value})
        Else
            _Percentage = value
            ' Example: 45.67 is shown as "45.7 %".
            lblPercentage.Text = Format(value, "0.0") & " %"
        End If
    End Sub

    Private Delegate Sub SetRateDelegate(value As Decimal)

    Private Delegate Sub SetPercentageDelegate(value As Decimal)

End Class
End Namespace
