' Two circular gauge controls show an antenna's pan and tilt angles, each by moving the base
' control's primary marker. Setting Angle with smoothing on fills a buffer of evenly spaced steps
' from the current angle to the target and starts a 50 ms timer. Each tick then plays one step
' through SetAngle until the buffer is used up. The pan control also wraps angles to the -180..180
' range and raises its limit alarms when the value leaves the band between its two limits, while
' the tilt control interpolates in a straight line over a buffer whose length can be changed.
Imports MyControls

Public Class PanControl
    Inherits CircleControl

    Private _Angle As Single
    ''' <summary>
    ''' NaN means the last value was inside the limit band; otherwise it holds the marker angle
    ''' recorded when the value first left the band, and SetAngle compares each new value against
    ''' it.
    ''' </summary>
    Private LastValueOutsideBand As Single = Single.NaN
    Private WithEvents tmrBuffer As Timer

    ''' <summary>
    ''' Sixteen slots played at 50 ms each give a 0.8 second move.
    ''' </summary>
    Private AngleBuffer(15) As Single
    Private BufferIndex As Integer
    Private _MovementSmoothingEnable As Boolean = True

    Public Sub New()
        tmrBuffer = New Timer
        tmrBuffer.Interval = 50

        MyBase.CircleMode = ReferenceMode.AngularDisplacement
        MyBase.SizeMode = SizeAspect.AutoSquare
        MyBase.MajorTicks = 8
        MyBase.MajorTickSize = 8
        MyBase.MajorTickStart = 33
        MyBase.MajorTickThickness = 1
        MyBase.MinorTickSize = 5
        MyBase.MinorTicksPerMajorTick = 10
        MyBase.MinorTickStart = 33
        MyBase.MinorTickThickness = 1

        MyBase.Arcs.Add(33, 1, 0, 360, Color.Black)

        MyBase.TextItems.Add(MyBase.Font, Brushes.Black, "0", 46, 0, 0)
        MyBase.TextItems.Add(MyBase.Font, Brushes.Black, "90", 48, 90, 0)
        MyBase.TextItems.Add(MyBase.Font, Brushes.Black, "180", 48, 180, 0)
        MyBase.TextItems.Add(MyBase.Font, Brushes.Black, "270", 50, -90, 0)

        ' Order matters: ClockWiseLimit reads Limits(0) and CounterClockWiseLimit reads Limits(1).
        MyBase.Limits.Add(Color.Black, Color.Red, 170, 33, 8, 2, Limit.GradientMode.Stepped, 25)
        MyBase.Limits.Add(Color.Black, Color.Red, -170, 33, 8, 2, Limit.GradientMode.Fade, 25)

        ClockWiseLimit.Visible = False
        CounterClockWiseLimit.Visible = False

    End Sub

    Public Property Angle() As Single
        Get
            ' Reads the marker rather than _Angle, so during smoothing this is the step shown now,
            ' not the target.
            Return If(MyBase.PrimaryMarkerSet Is Nothing, 0, MyBase.PrimaryMarkerSet.Angle)
        End Get
        Set(ByVal value As Single)
            ' Without a marker set there is nothing to move, so only the value is kept.
            If MyBase.PrimaryMarkerSet Is Nothing Then
                _Angle = value
                Exit Property
            End If

            If tmrBuffer IsNot Nothing Then

                If _MovementSmoothingEnable = True Then
                    ' Stopping first means a new target replaces any playback still running, and
                    ' no tick can read the buffer while it is rebuilt.
                    tmrBuffer.Stop()
                    'Calculate the difference between the two angles. That difference over the buffer length = the amount to add to the last angle every 0.05 seconds
                    Dim StartAngle = _Angle 'set the angle to somewhere between -180 and +180 so it matches the format given to us (-180 to +180)
                    ' Brings the start angle into (-180, 180]; for example 190 becomes -170, and
                    ' -180 becomes 180.
                    Do
                        If StartAngle > 180 Then
                            StartAngle -= 360
                        ElseIf StartAngle <= -180 Then
                            StartAngle += 360
                        End If
                    Loop While StartAngle > 180 Or StartAngle < -180 'if it doesn't make it to the point then try again

                    Dim difference = value - StartAngle
                    Dim AngleChangePerState As Single
                    ' Steps go the short way round. Example: start 170 and target -170 give a
                    ' difference of -340, so each step is +20/16 = +1.25 and the needle runs up
                    ' through 180 to 190 rather than back across 0. A difference of exactly 180
                    ' or -180 steps +11.25.
                    If difference > -180 And difference < 180 Then : AngleChangePerState = (difference) / AngleBuffer.Length
                    ElseIf difference > 180 Then : AngleChangePerState = -(360 - Math.Abs(difference)) / AngleBuffer.Length
                    Else : AngleChangePerState = (360 - Math.Abs(difference)) / AngleBuffer.Length
                    End If

                    ' Slot 0 holds the first step past the start angle, and each later slot is one more step.
                    For i = 0 To AngleBuffer.Length - 1 'set the angles
                        ' Steps may pass beyond 180 (for example up to 190), and SetAngle receives
                        ' these unwrapped values.
                        AngleBuffer(i) = StartAngle + (AngleChangePerState * (i + 1))
                    Next
                    ' Playback restarts at slot 0, so the first tick moves one step away from the
                    ' start angle.
                    BufferIndex = 0
                    tmrBuffer.Start()
                Else
                    ' With smoothing off, the value goes straight to the marker with no
                    ' interpolation or wrapping.
                    SetAngle(value)
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property ClockWiseLimit() As Limit
        Get
            Return MyBase.Limits(0)
        End Get
    End Property
    Public ReadOnly Property CounterClockWiseLimit() As Limit
        Get
            Return MyBase.Limits(1)
        End Get
    End Property
    Public Property MovementSmoothingEnable As Boolean
        Get
            Return _MovementSmoothingEnable
        End Get
        Set(value As Boolean)
            _MovementSmoothingEnable = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces any existing marker sets with the two built ones; Angle and SetAngle work through
    ''' the base PrimaryMarkerSet.
    ''' </summary>
    Public Sub SetAntennaMarkerSet()
        MyBase.MarkerSets.Clear()
        MyBase.MarkerSets.Add(MarkerSetBuilder.GetAntennaMarkerSet())
        MyBase.MarkerSets.Add(MarkerSetBuilder.GetOffsetMarkerSet())
    End Sub

    Private Sub tmrBuffer_Tick(sender As Object, e As EventArgs) Handles tmrBuffer.Tick
        SetAngle(AngleBuffer(BufferIndex))
        BufferIndex += 1
        ' The timer stops after the last slot, so the marker rests on the final step, which is the
        ' target angle.
        If BufferIndex = AngleBuffer.Length Then
            tmrBuffer.Stop()
        End If
    End Sub

    Private Sub SetAngle(ByVal value As Single)

        If Single.IsNaN(LastValueOutsideBand) Then
            ' A value exactly equal to a limit angle counts as neither outside nor inside, so it
            ' leaves the state as it is.
            If value > ClockWiseLimit.Angle OrElse value < CounterClockWiseLimit.Angle Then
                ' The angle recorded is where the marker is before this move, so it acts as a
                ' reference for the direction of travel.
                LastValueOutsideBand = MyBase.PrimaryMarkerSet.Angle
                GoTo Skip1
            End If
        End If

        If Not Single.IsNaN(LastValueOutsideBand) Then
            ' Only a value strictly inside the band clears the reference and both alarms.
            If value < ClockWiseLimit.Angle AndAlso value > CounterClockWiseLimit.Angle Then
                LastValueOutsideBand = Single.NaN
                ClockWiseLimit.Alarmed = False
                CounterClockWiseLimit.Alarmed = False
            End If
        End If

Skip1:
        _Angle = value
        MyBase.PrimaryMarkerSet.Angle = value
        ' Comparisons with NaN are always false, so no alarm is raised while inside the band; for
        ' example, with a reference of 165, a value of 172 alarms the clockwise limit.
        If value > LastValueOutsideBand Then
            ClockWiseLimit.Alarmed = True
        ElseIf value < LastValueOutsideBand Then
            CounterClockWiseLimit.Alarmed = True
        End If

    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'PanControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Name = "PanControl"
        Me.ResumeLayout(False)

    End Sub
End Class

Public Class TiltControl
    Inherits CircleControl

    Private _Angle As Single
    ''' <summary>
    ''' Eight slots at 50 ms each give a 0.4 second move; BufferTime can resize this.
    ''' </summary>
    Private AngleBuffer(7) As Single
    Private BufferIndex As Integer
    Private WithEvents tmrBuffer As Timer
    Private _MovementSmoothingEnable As Boolean = True

    Public Sub New()
        tmrBuffer = New Timer
        tmrBuffer.Interval = 50

        MyBase.CircleMode = ReferenceMode.Absolute
        MyBase.SizeMode = SizeAspect.AutoSquare
        MyBase.TickStartAngle = -90
        MyBase.TickEndAngle = 90
        MyBase.MajorTicks = 5
        MyBase.MajorTickSize = 8
        MyBase.MajorTickStart = 33
        MyBase.MajorTickThickness = 1
        MyBase.MinorTickSize = 5
        MyBase.MinorTicksPerMajorTick = 10
        MyBase.MinorTickStart = 33
        MyBase.MinorTickThickness = 1

        MyBase.Arcs.Add(33, 1, 0, 360, Color.Black)

        MyBase.TextItems.Add(MyBase.Font, Brushes.Black, "0", 46, 0, 0)
        MyBase.TextItems.Add(MyBase.Font, Brushes.Black, "45", 46, 45, 0)
        MyBase.TextItems.Add(MyBase.Font, Brushes.Black, "90", 46, 90, 0)
        MyBase.TextItems.Add(MyBase.Font, Brushes.Black, "-45", 46, -45, 0)
        MyBase.TextItems.Add(MyBase.Font, Brushes.Black, "-90", 48, -90, 0)

    End Sub

    Public Property Angle() As Single
        Get
            Return _Angle
        End Get
        Set(ByVal value As Single)
            If MyBase.PrimaryMarkerSet Is Nothing Then
                _Angle = value
                Exit Property
            End If

            If tmrBuffer IsNot Nothing Then

                ' A zero-length buffer, for example after BufferTime is set below 25, skips
                ' smoothing and moves at once.
                If _MovementSmoothingEnable = True AndAlso AngleBuffer.Length > 0 Then
                    tmrBuffer.Stop()
                    'Calculate the difference between the two angles. That difference over 8 states = the amount to add to the last angle every 0.05 seconds to result in a 0.4 second effort
                    Dim AngleChangePerState As Single = (value - _Angle) / AngleBuffer.Length
                    For i = 0 To AngleBuffer.Length - 1 'set the angles
                        AngleBuffer(i) = _Angle + (AngleChangePerState * (i + 1))
                    Next
                    BufferIndex = 0
                    tmrBuffer.Start()
                Else
                    SetAngle(value)
                End If
            End If
        End Set
    End Property


    Public Sub SetAntennaMarkerSet()
        MyBase.MarkerSets.Clear()
        MyBase.MarkerSets.Add(MarkerSetBuilder.GetAntennaMarkerSet())
        MyBase.MarkerSets.Add(MarkerSetBuilder.GetOffsetMarkerSet())
    End Sub

    Public Property BufferTime As Integer
        Get
            ' The 50 matches the timer interval, so this is the playback time in milliseconds.
            Return AngleBuffer.Length * 50
        End Get
        Set(value As Integer)
            ' CInt rounds half to even, so 425 gives 8 slots and 475 gives 10; Array.Resize keeps
            ' existing values up to the new length.
            Array.Resize(AngleBuffer, CInt(value / 50))
        End Set
    End Property

    Private Sub tmrBuffer_Tick(sender As Object, e As EventArgs) Handles tmrBuffer.Tick
        ' Guards against a buffer shrunk by BufferTime during playback, which would otherwise
        ' index past its end.
        If BufferIndex >= AngleBuffer.Length Then
            tmrBuffer.Stop()
            Exit Sub
        End If
        SetAngle(AngleBuffer(BufferIndex))
        BufferIndex += 1
        If BufferIndex = AngleBuffer.Length Then
            tmrBuffer.Stop()
        End If
    End Sub

    Private Sub SetAngle(ByVal value As Single)
        ' _Angle is what the getter returns and where the next smoothed move starts from.
        _Angle = value
        MyBase.PrimaryMarkerSet.Angle = value
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'TiltControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Name = "TiltControl"
        Me.ResumeLayout(False)

    End Sub

    Public Property MovementSmoothingEnable As Boolean
        Get
            Return _MovementSmoothingEnable
        End Get
        Set(value As Boolean)
            _MovementSmoothingEnable = value
        End Set
    End Property
End Class
