''' <summary>
''' Displays one PLP's bitrate as a value bar measured against a maximum, with a number label and an
''' optional configuration caption. Setting Bitrate or MaxBitrate both go through SetControl, which
''' widens the bar when the bitrate exceeds the maximum; disabling the item resets all three values.
''' </summary>
Public Class PlpBitrateItem

    Public Overloads Property Enabled As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(value As Boolean)
            MyBase.Enabled = value
            ' Bitrate is cleared before MaxBitrate, so the final SetControl sees 0 against a
            ' maximum of 0 and takes the in-range branch.
            If Not value Then
                Me.ConfigurationLabel = ""
                Me.Bitrate = 0d
                Me.MaxBitrate = 0

            End If
        End Set
    End Property

    Public Property PlpLabel As String
        Get
            Return Me.lblPlpNumber.Text
        End Get
        Set(value As String)
            Me.lblPlpNumber.Text = value
        End Set
    End Property
    Public Property ConfigurationLabel As String
        Get
            Return Me.MyPanel1.Text
        End Get
        Set(value As String)
            Me.MyPanel1.Text = value
            ' The caption panel is shown only while it has text.
            Me.MyPanel1.Visible = value.Length > 0
        End Set
    End Property

    Public Property UseLiteProfile As Boolean = False

    Private _MaxBitrate As Double
    Public Overloads Property MaxBitrate As Double
        Get
            Return Me._MaxBitrate
        End Get
        Set(value As Double)
            Me._MaxBitrate = value
            Me.lblMaxBitrate.Text = Format(value, "0.000") & " Mb/s"
            ' The current bar value is re-checked against the new maximum, e.g. a bar at 5 with a
            ' new maximum of 4 switches to the over-limit display.
            Me.SetControl(Me.ValueBar1.Value)

            ' With the lite profile on, a maximum above 4 Mb/s is shown in red.
            If Me._UseLiteProfile AndAlso value > 4 Then
                Me.lblMaxBitrate.ForeColor = Color.Red
            Else
                Me.lblMaxBitrate.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            End If
        End Set
    End Property

    Public Overloads Property Bitrate As Double
        Get
            Return Me.ValueBar1.Value
        End Get
        Set(value As Double)
            Me.SetControl(value)
        End Set
    End Property

    Private Sub SetControl(ByVal Bitrate As Double)
        ' Within the maximum, the bar scales to it and segment 2 starts at the top; above it, e.g.
        ' 12 against 10, the bar rescales to 12, segment 2 covers it from MinValue, and the text
        ' turns yellow.
        If Bitrate <= Me._MaxBitrate Then
            Me.ValueBar1.MaxValue = Me._MaxBitrate
            Me.ValueBar1.Value = Bitrate
            Me.ValueBar1.Segment2StartThreshold = Me.ValueBar1.MaxValue
            Me.ValueBar1.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
        Else
            Me.ValueBar1.MaxValue = Bitrate
            Me.ValueBar1.Value = Bitrate
            Me.ValueBar1.Segment2StartThreshold = Me.ValueBar1.MinValue
            Me.ValueBar1.ForeColor = Color.Yellow
        End If
    End Sub

End Class
