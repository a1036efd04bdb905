' Keeps four knobs in step with the board's "Azimuth", "Elevation", "Azimuth Ofs" and "Elevation
' Ofs" variables and sends the user's knob moves back to those variables. SetPanel copies board
' values into the knobs unless a drag has frozen refreshing. Each drag handler restarts the freeze
' timer and sends at most one value per SnmpInterval, parking the rest in PendingSets. The timer
' tick then sends what is parked and lifts the freeze. PanKnob is a round knob drawn from tick
' marks and two marker shapes.
Imports MyClasses.Mainframe.TextFile

Public Class HeadPanel
    Private board As MyClasses.Mainframe.Board
    ''' <summary>
    ''' Set to True only while SetPanel writes the knobs itself.
    ''' </summary>
    Private [Internal] As Boolean
    ''' <summary>
    ''' True from the first drag until tmrFreeze ticks, so values read from the board do not
    ''' overwrite a knob the user is moving.
    ''' </summary>
    Private FreezeRefresh As Boolean
    Private LastSnmpSetDate As Date
    ''' <summary>
    ''' Knob values held back by the rate limit, sent when the freeze ends.
    ''' </summary>
    Private PendingSets As New Dictionary(Of String, Double)
    ''' <summary>
    ''' Minimum gap between two direct sends from the drag handlers.
    ''' </summary>
    Private SnmpInterval As TimeSpan = TimeSpan.FromMilliseconds(800)

    Public Sub SetPanel(ByVal board As MyClasses.Mainframe.Board)
        ' Only the first board is kept. The reads below use the parameter, which shadows the
        ' field, so they take values from the board passed in this call.
        If Me.board Is Nothing Then Me.board = board


        If Not FreezeRefresh Then
            [Internal] = True

            ' Parsing with the en-US culture expects '.' as the decimal point on any machine
            ' locale. Text that is not a number makes Double.Parse throw.
            Dim panc = Double.Parse(board.Variables("Azimuth").CurrentValue.Trim(), New System.Globalization.CultureInfo("En-US"))
            knbPan.Value = panc

            Dim tiltc = Double.Parse(board.Variables("Elevation").CurrentValue.Trim(), New System.Globalization.CultureInfo("En-US"))
            knbTilt.Value = tiltc

            Dim pano = Double.Parse(board.Variables("Azimuth Ofs").CurrentValue.Trim(), New System.Globalization.CultureInfo("En-US"))
            knbPanOffset.Value = pano

            Dim tilto = Double.Parse(board.Variables("Elevation Ofs").CurrentValue.Trim(), New System.Globalization.CultureInfo("En-US"))
            knbTiltOffset.Value = tilto

            [Internal] = False
        End If
    End Sub

#Region "Wheel Drag Events"

    ''' <summary>
    ''' The four drag handlers differ only in knob and variable name. Calling Stop and then Start
    ''' restarts the countdown, so the freeze ends one full timer interval after the last drag.
    ''' </summary>
    Private Sub knbPan_WheelDrag(sender As Object, e As MyControls.KnobEventHandlerArgs) Handles knbPan.WheelDrag
        RaiseEvent KnobValueChanged()

        FreezeRefresh = True
        tmrFreeze.Stop()
        tmrFreeze.Start()

        ' With a send at 0 ms, a drag at 500 ms parks its value, and a drag at 900 ms sends
        ' directly and drops the parked one. A drag at exactly 800 ms still parks, because the
        ' test is strict.
        If LastSnmpSetDate + SnmpInterval < Now Then
            LastSnmpSetDate = Now
            board.Variables("Azimuth").Set(knbPan.Value, False)
            PendingSets.Remove("Azimuth")
        Else
            PendingSets("Azimuth") = knbPan.Value
        End If
    End Sub

    Private Sub knbTilt_WheelDrag(sender As Object, e As MyControls.KnobEventHandlerArgs) Handles knbTilt.WheelDrag
        RaiseEvent KnobValueChanged()

        FreezeRefresh = True
        tmrFreeze.Stop()
        tmrFreeze.Start()

        If LastSnmpSetDate + SnmpInterval < Now Then
            LastSnmpSetDate = Now
            board.Variables("Elevation").Set(knbTilt.Value, False)
            PendingSets.Remove("Elevation")
        Else
            PendingSets("Elevation") = knbTilt.Value
        End If
    End Sub

    Private Sub knbPanOffset_WheelDrag(sender As Object, e As MyControls.KnobEventHandlerArgs) Handles knbPanOffset.WheelDrag
        RaiseEvent KnobValueChanged()

        FreezeRefresh = True
        tmrFreeze.Stop()
        tmrFreeze.Start()

        If LastSnmpSetDate + SnmpInterval < Now Then
            LastSnmpSetDate = Now
            board.Variables("Azimuth Ofs").Set(knbPanOffset.Value, False)
            PendingSets.Remove("Azimuth Ofs")
        Else
            PendingSets("Azimuth Ofs") = knbPanOffset.Value
        End If
    End Sub

    Private Sub knbTiltOffset_WheelDrag(sender As Object, e As MyControls.KnobEventHandlerArgs) Handles knbTiltOffset.WheelDrag
        RaiseEvent KnobValueChanged()

        FreezeRefresh = True
        tmrFreeze.Stop()
        tmrFreeze.Start()

        If LastSnmpSetDate + SnmpInterval < Now Then
            LastSnmpSetDate = Now
            board.Variables("Elevation Ofs").Set(knbTiltOffset.Value, False)
            PendingSets.Remove("Elevation Ofs")
        Else
            PendingSets("Elevation Ofs") = knbTiltOffset.Value
        End If
    End Sub

    ''' <summary>
    ''' Flushes the newest parked value of each variable. It clears the dictionary only after the
    ''' loop, since changing a dictionary while enumerating it throws.
    ''' </summary>
    Private Sub tmrFreeze_Tick(sender As System.Object, e As System.EventArgs) Handles tmrFreeze.Tick
        tmrFreeze.Stop()
        For Each kv As KeyValuePair(Of String, Double) In PendingSets
            board.Variables(kv.Key).Set(kv.Value, False)
        Next
        ' The send time moves only if something was sent, so an idle freeze does not delay the
        ' next drag.
        If PendingSets.Count > 0 Then LastSnmpSetDate = Now
        PendingSets.Clear()
        ' Cleared last, so SetPanel refreshes again only once the parked values have gone out.
        FreezeRefresh = False
    End Sub

#End Region

#Region "Close"

    ''' <summary>
    ''' Raised on every drag, including drags whose value is parked rather than sent.
    ''' </summary>
    Public Event KnobValueChanged()

    Public Event CloseButtonClick()

    Private Sub imbClose_Click(sender As System.Object, e As System.EventArgs) Handles imbClose.Click
        RaiseEvent CloseButtonClick()
    End Sub

#End Region
End Class

''' <summary>
''' Ticks run from -180 to 180 degrees, with 8 major ticks and 2 minor ticks per major tick.
''' </summary>
Public Class PanKnob
    Inherits MyControls.CircleControl

    Public Sub New()
        MyBase.New()

        Size = New Size(40, 40)

        CircleMode = ReferenceMode.CustomPoint
        TickStartAngle = -180
        TickEndAngle = 180
        MajorTicks = 8
        MajorTickSize = 0.15
        MajorTickStart = 0.85
        MajorTickThickness = 1
        MinorTickSize = 0.08
        MinorTicksPerMajorTick = 2
        MinorTickStart = 0.85
        MinorTickThickness = 1

        Dim s As MyControls.CircleControl.MarkerSet

        MarkerSets.Clear()

        'Add hat
        s = New MyControls.CircleControl.MarkerSet
        Dim arr As New ArrayList

        ' Builds an octagon of half-width a around (0.5, 0). Its corners sit at ±a and ±a/2 on
        ' each axis, and the first point (0.35, 0) is repeated at the end to close it. It is the
        ' only marker set given the left mouse button.
        Dim [RefPoint] As New PointF(0.5, 0)
        Dim a As Single = 0.15
        arr.Add(New PointF(RefPoint.X - a, RefPoint.Y + 0))

        arr.Add(New PointF(RefPoint.X - a, RefPoint.Y + a / 2))
        arr.Add(New PointF(RefPoint.X - a / 2, RefPoint.Y + a))
        arr.Add(New PointF(RefPoint.X + a / 2, RefPoint.Y + a))
        arr.Add(New PointF(RefPoint.X + a, RefPoint.Y + a / 2))
        arr.Add(New PointF(RefPoint.X + a, RefPoint.Y - a / 2))
        arr.Add(New PointF(RefPoint.X + a / 2, RefPoint.Y - a))
        arr.Add(New PointF(RefPoint.X - a / 2, RefPoint.Y - a))
        arr.Add(New PointF(RefPoint.X - a, RefPoint.Y - a / 2))
        arr.Add(New PointF(RefPoint.X - a, RefPoint.Y + 0))

        s.Add(SystemColors.ControlLight, _
              SystemColors.ActiveBorder, _
              1, _
              arr.ToArray(GetType(PointF)), _
              0, _
              MouseButtons.Left, _
              True)
        MarkerSets.Add(s)



        'Add hemispheres
        a = 0.75R

        arr.Clear()

        ' Traces a radius-0.75 circle around the origin. The upper half runs left to right, and
        ' the lower half runs back. For example, i = 0.45 gives j = √(0.5625 − 0.2025) = 0.6.
        For i As Single = -a To +a Step 0.01
            Dim j As Single = Math.Sqrt(a ^ 2 - i ^ 2)
            arr.Add(New PointF(i, j))
        Next
        For i As Single = +a To -a Step -0.01
            Dim j As Single = -Math.Sqrt(a ^ 2 - i ^ 2)
            arr.Add(New PointF(i, j))
        Next

        s = New MyControls.CircleControl.MarkerSet
        s.Add(Drawing2D.LinearGradientMode.ForwardDiagonal, _
              SystemColors.Control, _
              SystemColors.ControlDark, _
              SystemColors.ActiveBorder, _
              1, _
              arr.ToArray(GetType(PointF)), _
              0, _
              MouseButtons.None, _
              True)
        MarkerSets.Add(s)
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'PanKnob
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Name = "PanKnob"
        Me.ResumeLayout(False)

    End Sub
End Class
