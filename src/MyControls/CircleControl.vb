' Draws a round dial and lets the mouse turn its marker sets. Painting runs in layers:
' DrawBackground lays down rings, arcs, ticks and text, either straight onto the screen or, with
' FixedBackground, into a cached bitmap that is reused until Redraw disposes it; limits and then
' marker sets are painted over it on every paint. Every length goes through Unit and every angle
' through ScreenAngle, so radius, xmid and ymid from CalcCircle and the current CircleMode govern
' all drawing and hit testing. Changes to background items call Redraw to drop the cache, while
' marker set angles and limits only call Invalidate because they are never cached. A drag runs
' from OnMouseDown, which hit-tests the sets, through OnMouseMove, which sets the angle, to
' OnMouseUp, which ends it.
Namespace Global.MyControls

    ''' <summary>
    ''' Round dial: rings, arcs, ticks and text items drawn around the centre, with marker sets
    ''' (polygons turned to an angle) and limit lines on top. Lengths up to 1 are fractions of the
    ''' radius; when the major ticks reach well past 1 the control counts 50 units to the radius.
    ''' Thicknesses are in pixels.
    ''' </summary>
    Public Class CircleControl
        Inherits UserControl

#Region "Enums"
        ''' <summary>
        ''' Clock, Zero_North_Clockwise and AngularDisplacement put 0 at the top and turn clockwise;
        ''' the others put 0 at the right and turn counter-clockwise.
        ''' </summary>
        Public Enum ReferenceMode
            Absolute
            AngularDisplacement
            Clock
            Zero_North_Clockwise
            Elements
            CustomPoint
            Latecomers
        End Enum

        Public Enum SizeAspect
            Square
            AutoSquare
        End Enum
#End Region

        ''' <summary>
        ''' Decides the turning sense through Clockwise; every conversion between dial and screen
        ''' angles reads it.
        ''' </summary>
        Private _CircleMode As ReferenceMode = ReferenceMode.Absolute
        Private _SizeMode As SizeAspect = SizeAspect.Square
        ''' <summary>
        ''' Zero or less draws no ticks at all, since DrawTicks returns at once.
        ''' </summary>
        Private _MajorTicks As Integer = 0
        ''' <summary>
        ''' With the defaults the major ticks run from 0.9 to 1.0 of the radius; the sum of start
        ''' and size also chooses the scale, see Unit.
        ''' </summary>
        Private _MajorTickSize As Single = 0.1
        Private _MajorTickStart As Single = 0.9
        Private _MajorTickThickness As Single = 1
        Private _MajorTickColor As Color = Color.Black
        Private _MinorTicksPerMajorTick As Integer = 0
        Private _MinorTickSize As Single = 0.05
        Private _MinorTickStart As Single = 0.9
        Private _MinorTickThickness As Single = 1
        Private _MinorTickColor As Color = Color.Black
        ''' <summary>
        ''' The defaults span a full turn, so MajorTicks ticks are spread evenly with none doubled
        ''' at 360.
        ''' </summary>
        Private _TickStartAngle As Double = 0
        Private _TickEndAngle As Double = 360
        ''' <summary>
        ''' Applied both to the background and to the marker layer, because the cached bitmap's
        ''' Graphics and the paint Graphics are separate objects.
        ''' </summary>
        Private _Smoothing As Drawing2D.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Private _FixedBackground As Boolean
        ''' <summary>
        ''' Cached background, owned here: Redraw and OnPaint dispose it before dropping or
        ''' replacing it. Stays Nothing unless FixedBackground is on.
        ''' </summary>
        Private Background As Bitmap

        ''' <summary>
        ''' Each collection keeps a reference to this control so that adding or changing an item can
        ''' repaint it.
        ''' </summary>
        Private _MarkerSets As New MarkerSetCollection(Me)
        Private _Arcs As New ArcCollection(Me)
        Private _Rings As New RingCollection(Me)
        Private _TextItems As New TextItemCollection(Me)
        Private _Limits As New LimitCollection(Me)

        ''' <summary>
        ''' Set of the current drag, from a mouse press on a draggable marker until the button is
        ''' released; Nothing otherwise, and then mouse moves only update the cursor.
        ''' </summary>
        Private DragSet As MarkerSet

        ''' <summary>
        ''' Pixel radius and centre of the dial, set on each paint.
        ''' </summary>
        Protected radius As Single
        ''' <summary>
        ''' Set by CalcCircle, which runs from ApplySize on each resize and on a SizeMode change;
        ''' OnPaint only reads them.
        ''' </summary>
        Protected xmid As Single
        Protected ymid As Single

        Public Sub New()
            ' Double buffering with all painting in WM_PAINT keeps the dial from flickering while
            ' a drag repaints it; ResizeRedraw repaints the whole control on a size change, which
            ' the size-dependent geometry needs.
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            Size = New Size(100, 100)
        End Sub

#Region "Properties"
        Public Property CircleMode As ReferenceMode
            Get
                Return _CircleMode
            End Get
            Set(value As ReferenceMode)
                _CircleMode = value
                ' Redraw rather than Invalidate, since the turning sense moves the cached rings,
                ' arcs, ticks and text.
                Redraw()
            End Set
        End Property

        Public Property SizeMode As SizeAspect
            Get
                Return _SizeMode
            End Get
            Set(value As SizeAspect)
                _SizeMode = value
                ' ApplySize may resize the control at once, and it recomputes the centre and
                ' radius before the repaint.
                ApplySize()
                Redraw()
            End Set
        End Property

        Public Property MajorTicks As Integer
            Get
                Return _MajorTicks
            End Get
            Set(value As Integer)
                _MajorTicks = value
                Redraw()
            End Set
        End Property
        Public Property MajorTickSize As Single
            Get
                Return _MajorTickSize
            End Get
            Set(value As Single)
                _MajorTickSize = value
                Redraw()
            End Set
        End Property
        Public Property MajorTickStart As Single
            Get
                Return _MajorTickStart
            End Get
            Set(value As Single)
                ' The sum of start and size decides Unit, so this can rescale every length on the
                ' dial, markers and limits included.
                _MajorTickStart = value
                Redraw()
            End Set
        End Property
        Public Property MajorTickThickness As Single
            Get
                Return _MajorTickThickness
            End Get
            Set(value As Single)
                _MajorTickThickness = value
                Redraw()
            End Set
        End Property
        Public Property MajorTickColor As Color
            Get
                Return _MajorTickColor
            End Get
            Set(value As Color)
                _MajorTickColor = value
                Redraw()
            End Set
        End Property
        ''' <summary>
        ''' Minor ticks drawn between two major ticks: 2 splits each major step in three.
        ''' </summary>
        Public Property MinorTicksPerMajorTick As Integer
            Get
                Return _MinorTicksPerMajorTick
            End Get
            Set(value As Integer)
                ' Zero draws none; the value plus one also divides the major step, so 2 with a 30
                ' degree step puts minors 10 and 20 degrees past each major.
                _MinorTicksPerMajorTick = value
                Redraw()
            End Set
        End Property
        Public Property MinorTickSize As Single
            Get
                Return _MinorTickSize
            End Get
            Set(value As Single)
                _MinorTickSize = value
                Redraw()
            End Set
        End Property
        Public Property MinorTickStart As Single
            Get
                Return _MinorTickStart
            End Get
            Set(value As Single)
                _MinorTickStart = value
                Redraw()
            End Set
        End Property
        Public Property MinorTickThickness As Single
            Get
                Return _MinorTickThickness
            End Get
            Set(value As Single)
                _MinorTickThickness = value
                Redraw()
            End Set
        End Property
        Public Property MinorTickColor As Color
            Get
                Return _MinorTickColor
            End Get
            Set(value As Color)
                _MinorTickColor = value
                Redraw()
            End Set
        End Property
        ''' <summary>
        ''' Ticks run from TickStartAngle to TickEndAngle. A full turn spreads MajorTicks steps
        ''' round it; a part turn puts the first and last major tick on its two ends.
        ''' </summary>
        Public Property TickStartAngle As Double
            Get
                Return _TickStartAngle
            End Get
            Set(value As Double)
                _TickStartAngle = value
                Redraw()
            End Set
        End Property
        Public Property TickEndAngle As Double
            Get
                Return _TickEndAngle
            End Get
            Set(value As Double)
                _TickEndAngle = value
                Redraw()
            End Set
        End Property

        ''' <summary>
        ''' Range a dragged marker set may take. With AngleWraps the angle wraps round inside it,
        ''' otherwise it stops at the ends.
        ''' </summary>
        Public Property AngleMin As Single = 0
        ''' <summary>
        ''' With the defaults 0 and 360 and wrapping on, a drag sets any angle from 0 up to but not
        ''' including 360.
        ''' </summary>
        Public Property AngleMax As Single = 360
        Public Property AngleWraps As Boolean = True

        ''' <summary>
        ''' Shown while hovering over or off a draggable marker; a Nothing value leaves the cursor
        ''' as it is.
        ''' </summary>
        Public Property CursorCanDrag As Cursor = Cursors.Hand
        Public Property CursorCannotDrag As Cursor = Cursors.Default
        ''' <summary>
        ''' Nothing keeps CursorCanDrag while dragging.
        ''' </summary>
        Public Property CursorDragging As Cursor

        ''' <summary>
        ''' True keeps the rings, arcs, ticks and text in a bitmap that is drawn again only when
        ''' the size changes or one of them changes.
        ''' </summary>
        Public Property FixedBackground As Boolean
            Get
                Return _FixedBackground
            End Get
            Set(value As Boolean)
                _FixedBackground = value
                Redraw()
            End Set
        End Property

        Public Property Smoothing As Drawing2D.SmoothingMode
            Get
                Return _Smoothing
            End Get
            Set(value As Drawing2D.SmoothingMode)
                _Smoothing = value
                Redraw()
            End Set
        End Property

        Public ReadOnly Property MarkerSets As MarkerSetCollection
            Get
                Return _MarkerSets
            End Get
        End Property
        Public ReadOnly Property Arcs As ArcCollection
            Get
                Return _Arcs
            End Get
        End Property
        Public ReadOnly Property Rings As RingCollection
            Get
                Return _Rings
            End Get
        End Property
        Public ReadOnly Property TextItems As TextItemCollection
            Get
                Return _TextItems
            End Get
        End Property
        Public ReadOnly Property Limits As LimitCollection
            Get
                Return _Limits
            End Get
        End Property

        ''' <summary>
        ''' The first marker set, or Nothing when there is none.
        ''' </summary>
        Public ReadOnly Property PrimaryMarkerSet As MarkerSet
            Get
                ' Index 0 is the set painted last, so on top, and also the first one MarkerSetAt
                ' tests.
                Return If(_MarkerSets.Count = 0, Nothing, _MarkerSets(0))
            End Get
        End Property
#End Region

#Region "Geometry"
        ''' <summary>
        ''' Takes degrees, as all angles here do, and converts to radians for Math.
        ''' </summary>
        Protected Function COS(ByVal angle As Single) As Single
            Return CSng(Math.Cos(angle * Math.PI / 180))
        End Function
        Protected Function SIN(ByVal angle As Single) As Single
            Return CSng(Math.Sin(angle * Math.PI / 180))
        End Function

        Private ReadOnly Property Clockwise As Boolean
            Get
                ' Read by ScreenAngle, AngleAt and the arc sweep in DrawBackground, so these stay
                ' in step with each other.
                Return _CircleMode = ReferenceMode.Clock OrElse _CircleMode = ReferenceMode.Zero_North_Clockwise OrElse _CircleMode = ReferenceMode.AngularDisplacement
            End Get
        End Property

        ''' <summary>
        ''' Pixels per length unit.
        ''' </summary>
        Private ReadOnly Property Unit As Single
            Get
                ' Major ticks ending past 1.5 switch to 50 units per radius: with a radius of 49.5
                ' pixels, ticks from 45 to 50 give Unit 0.99 and the tick tips touch the edge,
                ' while the defaults 0.9 and 0.1 sum to 1.0 and keep Unit at 49.5.
                Return If(_MajorTickStart + _MajorTickSize > 1.5, radius / 50, radius)
            End Get
        End Property

        ''' <summary>
        ''' Dial angle to the screen angle of GDI+ (clockwise from the right).
        ''' </summary>
        Private Function ScreenAngle(ByVal angle As Single) As Single
            ' Screen y points down, so GDI+ angles turn clockwise from the right. Clockwise mode
            ' shifts by -90 so dial 0 lands at the top and dial 90 at the right; the other mode
            ' negates, so dial 90 becomes -90, also the top.
            Return If(Clockwise, angle - 90, -angle)
        End Function

        Private Function PointAt(ByVal length As Single, ByVal angle As Single) As PointF
            Dim a As Single = ScreenAngle(angle)
            ' Example in clockwise mode on a 100 by 100 client: radius 49.5, centre (50, 50);
            ' length 1 at angle 0 gives screen angle -90, cos 0 and sin -1, so the point (50,
            ' 0.5).
            Return New PointF(xmid + length * Unit * COS(a), ymid + length * Unit * SIN(a))
        End Function

        ''' <summary>
        ''' Screen point to dial angle.
        ''' </summary>
        Private Function AngleAt(ByVal p As Point) As Single
            ' Atan2 gives -180 to 180 degrees in screen terms; the line below undoes ScreenAngle,
            ' so results lie from -90 to 270 in clockwise mode and from -180 to 180 otherwise. A
            ' point straight above the centre gives -90, so 0 clockwise and 90 otherwise.
            Dim a As Single = CSng(Math.Atan2(p.Y - ymid, p.X - xmid) * 180 / Math.PI)
            Return If(Clockwise, a + 90, -a)
        End Function

        Private Sub CalcCircle()
            Dim w As Single = ClientSize.Width, h As Single = ClientSize.Height
            ' Subtracting 1 keeps a one-pixel outline at the radius inside the client; a client of
            ' 1 pixel or less gives a radius of 0 or below, and OnPaint then draws nothing.
            radius = (Math.Min(w, h) - 1) / 2
            ' The centre comes from the whole client even in Square mode, so on a wide control the
            ' dial sits in the middle with empty sides.
            xmid = w / 2
            ymid = h / 2
        End Sub

        ''' <summary>
        ''' AutoSquare makes the control, once on a parent, square on its smaller side; Square only
        ''' draws the circle in the largest square that fits.
        ''' </summary>
        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            ApplySize()
        End Sub

        Private Sub ApplySize()
            Dim w As Integer = ClientSize.Width, h As Integer = ClientSize.Height
            ' Only resizes a non-square, undocked control that has a parent; a docked control
            ' keeps its size and the dial just uses the smaller side.
            If _SizeMode = SizeAspect.AutoSquare AndAlso w <> h AndAlso Parent IsNot Nothing AndAlso Dock = DockStyle.None Then
                Dim d As Integer = Math.Min(w, h)
                ' Width minus w is the border and other non-client space, so the client becomes d
                ' by d. This raises OnResize again, which finds w equal to h and goes no further.
                Size = New Size(d + Width - w, d + Height - h)
            End If
            ' Reads ClientSize afresh, so after the resize above it works from the square size.
            CalcCircle()
        End Sub

        Private Sub Redraw()
            ' Dropping the cache forces OnPaint to rebuild it; Invalidate alone keeps the old
            ' bitmap, which is why only items drawn over it use plain Invalidate.
            If Background IsNot Nothing Then Background.Dispose()
            Background = Nothing
            Invalidate()
        End Sub
#End Region

#Region "Painting"
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Nothing is drawn until a resize has set a positive radius.
            If radius <= 0 Then Return
            Dim g As Graphics = e.Graphics
            If _FixedBackground Then
                ' Rebuilt when dropped by Redraw or when the client size no longer matches; a new
                ' bitmap starts fully transparent, so whatever lies under it shows where nothing
                ' is drawn.
                If Background Is Nothing OrElse Background.Size <> ClientSize Then
                    If Background IsNot Nothing Then Background.Dispose()
                    Background = New Bitmap(ClientSize.Width, ClientSize.Height)
                    Using bg As Graphics = Graphics.FromImage(Background)
                        DrawBackground(bg)
                    End Using
                End If
                g.DrawImageUnscaled(Background, 0, 0)
            Else
                DrawBackground(g)
            End If
            ' Needed for the cached path, where DrawBackground set the mode on the bitmap's
            ' Graphics and not on this one.
            g.SmoothingMode = _Smoothing
            ' Limits go before marker sets so the markers cover them.
            For Each l As Limit In _Limits
                If l.Visible Then DrawLimit(g, l)
            Next
            ' The primary set is drawn last, on top of the others.
            For i As Integer = _MarkerSets.Count - 1 To 0 Step -1
                Dim s As MarkerSet = _MarkerSets(i)
                For Each m As Marker In s.Markers
                    If m.Visible Then DrawMarker(g, s.Angle, m)
                Next
            Next
        End Sub

        Private Sub DrawBackground(ByVal g As Graphics)
            g.SmoothingMode = _Smoothing
            For Each r As Ring In _Rings
                ' Rings are filled in collection order, each over the last, so a smaller ring
                ' added after a larger one shows inside it.
                Dim rr As Single = r.Radius * Unit
                Dim rect As New RectangleF(xmid - rr, ymid - rr, rr * 2, rr * 2)
                ' Skips rings of no size; a LinearGradientBrush cannot be built on an empty
                ' rectangle.
                If rr <= 0 Then Continue For
                ' GradientAngle goes straight to GDI+, so it is a screen angle and does not follow
                ' CircleMode.
                Using b As New Drawing2D.LinearGradientBrush(rect, r.Color1, r.Color2, r.GradientAngle)
                    g.FillEllipse(b, rect)
                End Using
                If r.BorderWidth > 0 Then
                    Using p As New Pen(r.BorderColor, r.BorderWidth)
                        g.DrawEllipse(p, rect)
                    End Using
                End If
            Next
            For Each a As Arc In _Arcs
                Dim ar As Single = a.Radius * Unit
                If ar <= 0 OrElse a.SweepAngle = 0 Then Continue For
                Using p As New Pen(a.Color, a.Thickness)
                    ' GDI+ sweeps clockwise, so the sweep is negated in counter-clockwise mode:
                    ' start 0 and sweep 90 there runs from the right up to the top, while in
                    ' clockwise mode it runs from the top to the right.
                    g.DrawArc(p, xmid - ar, ymid - ar, ar * 2, ar * 2, ScreenAngle(a.StartAngle), If(Clockwise, a.SweepAngle, -a.SweepAngle))
                End Using
            Next
            ' Ticks go over the rings and arcs, and text over the ticks.
            DrawTicks(g)
            Using sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                For Each t As TextItem In _TextItems
                    Dim p As PointF = PointAt(t.Radius, t.Angle)
                    ' Moving the origin to the text's point lets the rotation turn the text about
                    ' its own centre; Rotation is a clockwise screen rotation in degrees and does
                    ' not follow CircleMode.
                    g.TranslateTransform(p.X, p.Y)
                    g.RotateTransform(t.Rotation)
                    g.DrawString(t.Text, t.Font, t.Brush, 0, 0, sf)
                    ' Clears the whole transform for the next item, so the Graphics must enter
                    ' this loop untransformed.
                    g.ResetTransform()
                Next
            End Using
        End Sub

        Private Sub DrawTicks(ByVal g As Graphics)
            If _MajorTicks <= 0 Then Return
            Dim span As Double = _TickEndAngle - _TickStartAngle
            ' A full turn is any span of 360 or more either way; a negative span runs the ticks
            ' the other way round.
            Dim FullTurn As Boolean = Math.Abs(span) >= 360
            ' On a full turn a tick at the end would land on the first one, so there are
            ' MajorTicks steps; on a part turn both ends get a tick, giving MajorTicks - 1 steps,
            ' at least 1. Example: 0 to 270 with 4 majors gives 3 steps of 90 and ticks at 0, 90,
            ' 180 and 270; 12 majors on a full turn give steps of 30 and ticks from 0 to 330.
            Dim steps As Integer = If(FullTurn, _MajorTicks, Math.Max(_MajorTicks - 1, 1))
            Dim MajorStep As Double = span / steps
            Dim MinorStep As Double = MajorStep / (_MinorTicksPerMajorTick + 1)
            Using MajorPen As New Pen(_MajorTickColor, _MajorTickThickness), MinorPen As New Pen(_MinorTickColor, _MinorTickThickness)
                ' A full turn stops at steps - 1, so its last major still gets minor ticks,
                ' filling the gap back to the start.
                For i As Integer = 0 To If(FullTurn, steps - 1, steps)
                    Dim a As Single = CSng(_TickStartAngle + i * MajorStep)
                    g.DrawLine(MajorPen, PointAt(_MajorTickStart, a), PointAt(_MajorTickStart + _MajorTickSize, a))
                    ' On a part turn the end tick gets no minors after it, so none fall outside
                    ' the span.
                    If i = steps Then Exit For
                    For j As Integer = 1 To _MinorTicksPerMajorTick
                        Dim b As Single = CSng(a + j * MinorStep)
                        g.DrawLine(MinorPen, PointAt(_MinorTickStart, b), PointAt(_MinorTickStart + _MinorTickSize, b))
                    Next
                Next
            End Using
        End Sub

        ''' <summary>
        ''' A limit is a radial line; once alarmed it turns to AlarmColor and a wedge of Spread
        ''' degrees is shaded round it: evenly when Stepped, darker near the line when Fade.
        ''' </summary>
        Private Sub DrawLimit(ByVal g As Graphics, ByVal l As Limit)
            Dim c As Color = If(l.Alarmed, l.AlarmColor, l.Color)
            If l.Alarmed AndAlso l.Spread > 0 Then
                ' The shaded wedge reaches as far out as the limit line does.
                Dim r As Single = (l.Start + l.Size) * Unit
                Dim rect As New RectangleF(xmid - r, ymid - r, r * 2, r * 2)
                ' The wedge sweeps below are positive in both modes; each wedge is symmetric about
                ' the line, so the turning sense does not change where it lands.
                Dim a As Single = ScreenAngle(l.Angle)
                If l.Gradient = Limit.GradientMode.Stepped Then
                    Using b As New SolidBrush(Color.FromArgb(100, c))
                        ' One translucent wedge centred on the line, from a - Spread / 2 to a +
                        ' Spread / 2.
                        g.FillPie(b, rect.X, rect.Y, rect.Width, rect.Height, a - l.Spread / 2, l.Spread)
                    End Using
                Else
                    Using b As New SolidBrush(Color.FromArgb(30, c))
                        ' Five translucent wedges, all centred on the line, with sweeps of 1.0,
                        ' 0.8, 0.6, 0.4 and 0.2 of Spread; for Spread 40 that is 40, 32, 24, 16
                        ' and 8 degrees, so the middle is covered five times and the edges once.
                        For i As Integer = 5 To 1 Step -1
                            g.FillPie(b, rect.X, rect.Y, rect.Width, rect.Height, a - l.Spread * i / 10, l.Spread * i / 5)
                        Next
                    End Using
                End If
            End If
            Using p As New Pen(c, l.Thickness)
                ' The line is drawn after the shading so it stays fully visible over it.
                g.DrawLine(p, PointAt(l.Start, l.Angle), PointAt(l.Start + l.Size, l.Angle))
            End Using
        End Sub

        ''' <summary>
        ''' Marker points lie along X towards the set's angle, Y across it.
        ''' </summary>
        Private Sub DrawMarker(ByVal g As Graphics, ByVal angle As Single, ByVal m As Marker)
            ' Fewer than two points make no shape, so nothing is drawn.
            If m.Points Is Nothing OrElse m.Points.Length < 2 Then Return
            Dim pts(m.Points.Length - 1) As PointF
            ' The marker's own Angle adds to the set's angle, so the set turns as one while each
            ' marker keeps its offset.
            Dim a As Single = ScreenAngle(angle + m.Angle)
            Dim c As Single = COS(a), s As Single = SIN(a), u As Single = Unit
            For i As Integer = 0 To pts.Length - 1
                Dim x As Single = m.Points(i).X * u, y As Single = m.Points(i).Y * u
                ' Rotates each point by the screen angle and moves it to the centre. Example in
                ' clockwise mode with both angles 0: the screen angle is -90, so point (1, 0)
                ' lands at (xmid, ymid - Unit), straight up, and point (0, 1) at (xmid + Unit,
                ' ymid), to the right.
                pts(i) = New PointF(xmid + x * c - y * s, ymid + x * s + y * c)
            Next
            Using path As New Drawing2D.GraphicsPath
                path.AddPolygon(pts)
                Dim b As Brush
                ' Only markers from the gradient Add overload have a GradientMode; the other
                ' overload leaves it Nothing and gets a solid fill.
                If m.GradientMode.HasValue Then
                    Dim r As RectangleF = path.GetBounds()
                    ' A marker flat along one axis has a zero-width or zero-height bound, on which
                    ' a LinearGradientBrush cannot be built, hence the 1-pixel minimum.
                    If r.Width < 1 Then r.Width = 1
                    If r.Height < 1 Then r.Height = 1
                    b = New Drawing2D.LinearGradientBrush(r, m.FillColor, m.FillColor2, m.GradientMode.Value)
                Else
                    b = New SolidBrush(m.FillColor)
                End If
                g.FillPath(b, path)
                b.Dispose()
                If m.BorderWidth > 0 Then
                    Using p As New Pen(m.BorderColor, m.BorderWidth)
                        g.DrawPath(p, path)
                    End Using
                End If
            End Using
        End Sub
#End Region

#Region "Dragging"
        Private Function MarkerSetAt(ByVal p As Point, ByVal button As MouseButtons) As MarkerSet
            ' Searches from index 0, the set painted on top, so where sets overlap the visible one
            ' is picked.
            For Each s As MarkerSet In _MarkerSets
                For Each m As Marker In s.Markers
                    ' Button None, as used for the hover cursor, accepts any draggable marker;
                    ' otherwise the pressed button must be one of the marker's DragButton flags.
                    If m.Visible AndAlso m.DragButton <> MouseButtons.None AndAlso (button = MouseButtons.None OrElse (m.DragButton And button) <> 0) Then
                        Dim a As Single = ScreenAngle(s.Angle + m.Angle)
                        Dim c As Single = COS(a), sn As Single = SIN(a), u As Single = Unit
                        Using path As New Drawing2D.GraphicsPath
                            ' Same transform as DrawMarker, so the hit area matches the drawn
                            ' fill, borders aside.
                            path.AddPolygon(m.Points.Select(Function(q) New PointF(xmid + q.X * u * c - q.Y * u * sn, ymid + q.X * u * sn + q.Y * u * c)).ToArray)
                            If path.IsVisible(p) Then Return s
                        End Using
                    End If
                Next
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            ' Pressing anywhere else, or with a button no marker takes, leaves DragSet Nothing, so
            ' the next move is not a drag.
            DragSet = MarkerSetAt(e.Location, e.Button)
            ' Without a CursorDragging the hover cursor, normally CursorCanDrag, stays.
            If DragSet IsNot Nothing AndAlso CursorDragging IsNot Nothing Then Cursor = CursorDragging
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If DragSet IsNot Nothing Then
                Dim a As Single = AngleAt(e.Location)
                Dim range As Single = AngleMax - AngleMin
                ' With wrapping the angle is folded into AngleMin up to AngleMax. VB's Mod keeps
                ' the sign of its left side, so range is added and Mod taken again to land from 0
                ' up to range. Example: range 0 to 360 and a mouse angle of -45 gives -45, then
                ' 315. AngleMax itself folds to AngleMin.
                If AngleWraps AndAlso range > 0 Then
                    a = AngleMin + ((a - AngleMin) Mod range + range) Mod range
                Else
                    ' The nearest turn of the mouse angle is taken before it is stopped at the ends.
                    Do While a < AngleMin AndAlso a + 360 <= AngleMax : a += 360 : Loop
                    Do While a > AngleMax AndAlso a - 360 >= AngleMin : a -= 360 : Loop
                    ' Example: AngleMin 200, AngleMax 400 and a mouse angle of 10 gives 370. With
                    ' AngleMin 0, AngleMax 270 and -45, adding 360 would pass 270, so -45 is
                    ' stopped at 0.
                    a = Math.Max(AngleMin, Math.Min(AngleMax, a))
                End If
                ' The setter invalidates the control, so the turned set repaints at once.
                DragSet.Angle = a
            Else
                ' Not dragging: only the cursor follows what lies under the mouse.
                Dim c As Cursor = If(MarkerSetAt(e.Location, MouseButtons.None) Is Nothing, CursorCannotDrag, CursorCanDrag)
                ' Assigned only on a change, and never to Nothing.
                If c IsNot Nothing AndAlso Cursor IsNot c Then Cursor = c
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            ' Ends any drag; the cursor is left as it is until the next move.
            DragSet = Nothing
        End Sub
#End Region

#Region "Items"
        Public Class Marker
            Friend GradientMode As Drawing2D.LinearGradientMode?
            Friend FillColor As Color
            Friend FillColor2 As Color
            Friend BorderColor As Color
            Friend BorderWidth As Single
            ''' <summary>
            ''' In dial length units, scaled by Unit when drawn and hit-tested; a DragButton of None
            ''' keeps the marker out of MarkerSetAt.
            ''' </summary>
            Friend Points As PointF()
            Friend Angle As Single
            Friend DragButton As MouseButtons
            Friend Visible As Boolean
        End Class

        ''' <summary>
        ''' Polygons turned together to Angle.
        ''' </summary>
        Public Class MarkerSet
            ''' <summary>
            ''' Set by MarkerSetCollection when the set is added; while it is Nothing, changing
            ''' Angle repaints nothing.
            ''' </summary>
            Friend Owner As CircleControl
            ''' <summary>
            ''' Painted in list order, so markers later in the list cover earlier ones.
            ''' </summary>
            Friend Markers As New List(Of Marker)
            Private _Angle As Single

            Public Property Angle As Single
                Get
                    Return _Angle
                End Get
                Set(value As Single)
                    _Angle = value
                    ' Invalidate only, since marker sets are never in the cached background.
                    If Owner IsNot Nothing Then Owner.Invalidate()
                End Set
            End Property

            ''' <summary>
            ''' Adds a polygon filled with a gradient. Angle turns it further than the set's angle;
            ''' DragButton (None for none) lets the mouse turn the set by it.
            ''' </summary>
            Public Sub Add(ByVal GradientMode As Drawing2D.LinearGradientMode, ByVal FillColor1 As Color, ByVal FillColor2 As Color, ByVal BorderColor As Color, ByVal BorderWidth As Single, ByVal Points As PointF(), ByVal Angle As Single, ByVal DragButton As MouseButtons, ByVal Visible As Boolean)
                Markers.Add(New Marker With {.GradientMode = GradientMode, .FillColor = FillColor1, .FillColor2 = FillColor2, .BorderColor = BorderColor, .BorderWidth = BorderWidth, .Points = Points, .Angle = Angle, .DragButton = DragButton, .Visible = Visible})
            End Sub

            Public Sub Add(ByVal FillColor As Color, ByVal BorderColor As Color, ByVal BorderWidth As Single, ByVal Points As PointF(), ByVal Angle As Single, ByVal DragButton As MouseButtons, ByVal Visible As Boolean)
                Markers.Add(New Marker With {.FillColor = FillColor, .BorderColor = BorderColor, .BorderWidth = BorderWidth, .Points = Points, .Angle = Angle, .DragButton = DragButton, .Visible = Visible})
            End Sub
        End Class

        Public Class Arc
            ''' <summary>
            ''' Must be set before StartAngle or SweepAngle, whose setters call Owner.Redraw;
            ''' ArcCollection.Add sets it in the initializer first for that reason.
            ''' </summary>
            Friend Owner As CircleControl
            Private _StartAngle As Single
            Private _SweepAngle As Single
            Friend Radius As Single
            Friend Thickness As Single
            Friend Color As Color

            ''' <summary>
            ''' The arc runs from StartAngle over SweepAngle degrees in the dial's turning sense.
            ''' </summary>
            Public Property StartAngle As Single
                Get
                    Return _StartAngle
                End Get
                Set(value As Single)
                    _StartAngle = value
                    ' Redraw, since arcs are part of the cached background.
                    Owner.Redraw()
                End Set
            End Property
            Public Property SweepAngle As Single
                Get
                    Return _SweepAngle
                End Get
                Set(value As Single)
                    _SweepAngle = value
                    Owner.Redraw()
                End Set
            End Property
        End Class

        Public Class Ring
            Friend Radius As Single
            Friend GradientAngle As Single
            Friend Color1 As Color
            Friend Color2 As Color
            Friend BorderColor As Color
            Friend BorderWidth As Single
        End Class

        Public Class TextItem
            Friend Font As Font
            Friend Brush As Brush
            Friend Text As String
            Friend Radius As Single
            Friend Angle As Single
            Friend Rotation As Single
        End Class

        Public Class Limit
            Public Enum GradientMode
                Stepped
                Fade
            End Enum

            ''' <summary>
            ''' Must be set before Angle, Alarmed or Visible, since their setters call
            ''' Owner.Invalidate; LimitCollection.Add sets it in the initializer before Angle.
            ''' </summary>
            Friend Owner As CircleControl
            Friend Color As Color
            Friend AlarmColor As Color
            Friend Start As Single
            Friend Size As Single
            Friend Thickness As Single
            Friend Gradient As GradientMode
            ''' <summary>
            ''' Degrees of the shaded wedge, used only while alarmed; zero or less draws no wedge.
            ''' </summary>
            Friend Spread As Single
            Private _Angle As Single
            Private _Alarmed As Boolean
            Private _Visible As Boolean = True

            Public Property Angle As Single
                Get
                    Return _Angle
                End Get
                Set(value As Single)
                    _Angle = value
                    ' Invalidate only, since limits are drawn over the cached background on each
                    ' paint.
                    Owner.Invalidate()
                End Set
            End Property
            Public Property Alarmed As Boolean
                Get
                    Return _Alarmed
                End Get
                Set(value As Boolean)
                    ' Setting the same state again causes no repaint.
                    If _Alarmed = value Then Return
                    _Alarmed = value
                    Owner.Invalidate()
                End Set
            End Property
            Public Property Visible As Boolean
                Get
                    Return _Visible
                End Get
                Set(value As Boolean)
                    _Visible = value
                    Owner.Invalidate()
                End Set
            End Property
        End Class
#End Region

#Region "Collections"
        Public Class MarkerSetCollection
            Inherits Collections.ObjectModel.Collection(Of MarkerSet)
            Private Owner As CircleControl
            Friend Sub New(ByVal Owner As CircleControl)
                Me.Owner = Owner
            End Sub
            Protected Overrides Sub InsertItem(index As Integer, item As MarkerSet)
                ' The owner is set before insertion so the set's Angle setter can repaint from
                ' then on.
                item.Owner = Owner
                MyBase.InsertItem(index, item)
                ' Invalidate is enough here because marker sets are not cached.
                Owner.Invalidate()
            End Sub
            Protected Overrides Sub RemoveItem(index As Integer)
                MyBase.RemoveItem(index)
                Owner.Invalidate()
            End Sub
            Protected Overrides Sub ClearItems()
                MyBase.ClearItems()
                Owner.Invalidate()
            End Sub
        End Class

        Public Class ArcCollection
            Inherits Collections.ObjectModel.Collection(Of Arc)
            Private Owner As CircleControl
            Friend Sub New(ByVal Owner As CircleControl)
                Me.Owner = Owner
            End Sub
            Public Overloads Sub Add(ByVal Radius As Single, ByVal Thickness As Single, ByVal StartAngle As Single, ByVal SweepAngle As Single, ByVal Color As Color)
                Dim a As New Arc With {.Owner = Owner, .Radius = Radius, .Thickness = Thickness, .Color = Color}
                a.StartAngle = StartAngle
                a.SweepAngle = SweepAngle
                Add(a)
            End Sub
            Protected Overrides Sub InsertItem(index As Integer, item As Arc)
                MyBase.InsertItem(index, item)
                ' Redraw, so the cached background is rebuilt with the new arc.
                Owner.Redraw()
            End Sub
            Protected Overrides Sub RemoveItem(index As Integer)
                MyBase.RemoveItem(index)
                Owner.Redraw()
            End Sub
        End Class

        Public Class RingCollection
            Inherits Collections.ObjectModel.Collection(Of Ring)
            Private Owner As CircleControl
            Friend Sub New(ByVal Owner As CircleControl)
                Me.Owner = Owner
            End Sub
            ''' <summary>
            ''' A filled disc, its fill a gradient from Color1 to Color2 at GradientAngle.
            ''' </summary>
            Public Overloads Sub Add(ByVal Radius As Single, ByVal GradientAngle As Single, ByVal Color1 As Color, ByVal Color2 As Color, ByVal BorderColor As Color, ByVal BorderWidth As Single)
                ' Ring holds no owner, so this method calls Redraw itself to rebuild the cached
                ' background.
                Add(New Ring With {.Radius = Radius, .GradientAngle = GradientAngle, .Color1 = Color1, .Color2 = Color2, .BorderColor = BorderColor, .BorderWidth = BorderWidth})
                Owner.Redraw()
            End Sub
        End Class

        Public Class TextItemCollection
            Inherits Collections.ObjectModel.Collection(Of TextItem)
            Private Owner As CircleControl
            Friend Sub New(ByVal Owner As CircleControl)
                Me.Owner = Owner
            End Sub
            ''' <summary>
            ''' Text centred at Radius and Angle, turned by Rotation degrees.
            ''' </summary>
            Public Overloads Sub Add(ByVal Font As Font, ByVal Brush As Brush, ByVal Text As String, ByVal Radius As Single, ByVal Angle As Single, ByVal Rotation As Single)
                ' Font and Brush are stored as given and used on each background draw, so they
                ' must stay undisposed while the item is in the collection.
                Add(New TextItem With {.Font = Font, .Brush = Brush, .Text = Text, .Radius = Radius, .Angle = Angle, .Rotation = Rotation})
                Owner.Redraw()
            End Sub
        End Class

        Public Class LimitCollection
            Inherits Collections.ObjectModel.Collection(Of Limit)
            Private Owner As CircleControl
            Friend Sub New(ByVal Owner As CircleControl)
                Me.Owner = Owner
            End Sub
            Public Overloads Sub Add(ByVal Color As Color, ByVal AlarmColor As Color, ByVal Angle As Single, ByVal Start As Single, ByVal Size As Single, ByVal Thickness As Single, ByVal Gradient As Limit.GradientMode, ByVal Spread As Single)
                Dim l As New Limit With {.Owner = Owner, .Color = Color, .AlarmColor = AlarmColor, .Start = Start, .Size = Size, .Thickness = Thickness, .Gradient = Gradient, .Spread = Spread}
                l.Angle = Angle
                Add(l)
            End Sub
        End Class
#End Region

    End Class

End Namespace
