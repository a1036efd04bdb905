' Builds one GraphicsPath for the chosen ShapeType, fitted into the rectangle that InnerRect
' returns, and uses that path both to clip the control and to paint it. Setters that change the
' geometry (Shape, BorderWidth) and OnSizeChanged go through UpdateRegion, which rebuilds Region
' and then invalidates. Colour and dash setters only invalidate. OnPaint recomputes InnerRect and
' GetPath on every paint, fills closed shapes with a path gradient when UseGradient is set, then
' strokes the outline. IsOpen decides whether a shape is clipped, how much it is inset and whether
' it is filled.
Imports System.Drawing.Drawing2D

Namespace Global.MyControls

    ''' <summary>
    ''' Draws one shape (line, arrow, rectangle, oval, triangle, ...) filling its bounds, in
    ''' BorderColor with a BorderWidth pen, filled with BackColor or, with UseGradient, a gradient
    ''' from CenterColor to SurroundColor. The control is clipped to closed shapes, so what lies
    ''' outside them shows the parent.
    ''' </summary>
    Public Class ShapeControl
        Inherits Control

        ''' <summary>
        ''' Many values share one outline in GetPath (TriangleRight, Triangle_Right,
        ''' Tri_Pointing_Right, Triangle and HeadOfArrow all give the same triangle). Line,
        ''' StraightLine, HorizontalLine and Line_Horizontal reach GetPath's Case Else.
        ''' </summary>
        Public Enum ShapeType
            Rectangle = 0
            RoundedRectangle
            Diamond
            Ellipse
            TriangleUp
            Line
            StraightLine
            TriangleRight
            Triangle_down
            TriangleLeft
            Oval
            Square
            Rectangel
            rectangle_empty
            RoundedRectangleHoriz
            HorizontalLine
            Line_Horizontal
            VerticalLineOnly
            LineArrow
            PolyLine
            HSineWave
            CurvedL
            CurvedC
            mLightning
            Triangle
            Triangle2
            Triangle4
            Triangle5
            Triangle_Left
            Triangle_Right
            Triangle_Up
            Tri_Pointing_Right
            Tri_Backwards_Right
            IsoTriangle
            HeadOfArrow
            TailOfArrow
            ArrowDownFilled
            Arrow_Left
            LeftArrow
            UpArrow
            left_top_arrow_round
            Pentagon
            Pentagon_Up
            Trapezoid
            ClosedPolygon
            Terminal
            Terminal2
            CircleLeftOnly
            CircleTopOnly
            CornerBL
            CornerBR
            CornerBL_BR
            Bracket
            Bracket_Rotate_90
            LeftBrace
            RightBrace
        End Enum

        ''' <summary>
        ''' Rectangle is value 0, so a new control draws a rectangle.
        ''' </summary>
        Private _Shape As ShapeType = ShapeType.Rectangle
        Private _BorderColor As Color = Color.Black
        Private _BorderStyle As DashStyle = DashStyle.Solid
        Private _BorderWidth As Integer = 1
        Private _CenterColor As Color = Color.White
        Private _SurroundColor As Color = Color.Gray
        Private _UseGradient As Boolean = False

        Public Sub New()
            ' UserPaint, AllPaintingInWmPaint and OptimizedDoubleBuffer let OnPaint draw
            ' everything through one buffer. ResizeRedraw repaints the whole control on every
            ' resize. SupportsTransparentBackColor lets BackColor carry alpha.
            Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                        ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

#Region "Properties"
        Public Property Shape() As ShapeType
            Get
                Return _Shape
            End Get
            Set(ByVal value As ShapeType)
                ' Changing the shape can switch between open and closed and changes the outline,
                ' so the clip region is rebuilt, not just repainted.
                _Shape = value : UpdateRegion()
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return _BorderColor
            End Get
            Set(ByVal value As Color)
                _BorderColor = value : Invalidate()
            End Set
        End Property

        Public Property BorderStyle() As DashStyle
            Get
                Return _BorderStyle
            End Get
            Set(ByVal value As DashStyle)
                _BorderStyle = value : Invalidate()
            End Set
        End Property

        Public Property BorderWidth() As Integer
            Get
                Return _BorderWidth
            End Get
            Set(ByVal value As Integer)
                ' Negative widths become 0. At 0, OnPaint draws no stroke and UpdateRegion clips
                ' to the bare path.
                _BorderWidth = Math.Max(0, value) : UpdateRegion()
            End Set
        End Property

        Public Property CenterColor() As Color
            Get
                Return _CenterColor
            End Get
            Set(ByVal value As Color)
                _CenterColor = value : Invalidate()
            End Set
        End Property

        Public Property SurroundColor() As Color
            Get
                Return _SurroundColor
            End Get
            Set(ByVal value As Color)
                _SurroundColor = value : Invalidate()
            End Set
        End Property

        Public Property UseGradient() As Boolean
            Get
                Return _UseGradient
            End Get
            Set(ByVal value As Boolean)
                _UseGradient = value : Invalidate()
            End Set
        End Property
#End Region

#Region "Geometry"
        ''' <summary>Open shapes are stroked only and never clipped.</summary>
        Private Function IsOpen() As Boolean
            ' A shape listed here gets no Region, no gradient fill, and the smaller inset of
            ' InnerRect. For example, rectangle_empty uses the same outline as Rectangle but is
            ' only stroked.
            Select Case _Shape
                Case ShapeType.Line, ShapeType.StraightLine, ShapeType.HorizontalLine, ShapeType.Line_Horizontal, ShapeType.VerticalLineOnly,
                     ShapeType.LineArrow, ShapeType.PolyLine, ShapeType.HSineWave, ShapeType.CurvedL, ShapeType.CurvedC, ShapeType.mLightning,
                     ShapeType.CornerBL, ShapeType.CornerBR, ShapeType.CornerBL_BR, ShapeType.Bracket, ShapeType.Bracket_Rotate_90,
                     ShapeType.LeftBrace, ShapeType.RightBrace, ShapeType.rectangle_empty, ShapeType.CircleLeftOnly, ShapeType.CircleTopOnly
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>
        ''' Each pair of xy values is a point as fractions of r. An odd trailing value is dropped by
        ''' the integer division. For example, Diamond's first pair (0.5, 0) is the middle of the
        ''' top edge. AddPolygon closes the figure back to the first point.
        ''' </summary>
        Private Shared Function Poly(ByVal r As RectangleF, ParamArray xy() As Single) As GraphicsPath
            ' xy holds pairs of fractions of the width and height.
            Dim pts(xy.Length \ 2 - 1) As PointF
            For i As Integer = 0 To pts.Length - 1
                pts(i) = New PointF(r.X + xy(2 * i) * r.Width, r.Y + xy(2 * i + 1) * r.Height)
            Next
            Dim p As New GraphicsPath
            p.AddPolygon(pts)
            Return p
        End Function

        ''' <summary>
        ''' Same mapping as Poly, but AddLines leaves the figure open, so the last point is not
        ''' joined back to the first.
        ''' </summary>
        Private Shared Function Lines(ByVal r As RectangleF, ParamArray xy() As Single) As GraphicsPath
            Dim pts(xy.Length \ 2 - 1) As PointF
            For i As Integer = 0 To pts.Length - 1
                pts(i) = New PointF(r.X + xy(2 * i) * r.Width, r.Y + xy(2 * i + 1) * r.Height)
            Next
            Dim p As New GraphicsPath
            p.AddLines(pts)
            Return p
        End Function

        ''' <summary>The shape's outline inside r.</summary>
        Protected Function GetPath(ByVal r As RectangleF) As GraphicsPath
            Dim p As GraphicsPath
            Dim horiz As Boolean = r.Width >= r.Height
            Select Case _Shape
                Case ShapeType.Rectangle, ShapeType.Rectangel, ShapeType.Square, ShapeType.rectangle_empty
                    p = New GraphicsPath : p.AddRectangle(r)
                Case ShapeType.RoundedRectangle, ShapeType.RoundedRectangleHoriz, ShapeType.Terminal, ShapeType.Terminal2
                    p = New GraphicsPath
                    ' d is the arc diameter. With r = 100x40, Terminal, Terminal2 and
                    ' RoundedRectangleHoriz get d = 40, so the short ends become full semicircles.
                    ' RoundedRectangle halves it to 20.
                    Dim d As Single = Math.Max(1, Math.Min(r.Width, r.Height))
                    If _Shape = ShapeType.RoundedRectangle Then d = Math.Max(1, d / 2)
                    p.AddArc(r.X, r.Y, d, d, 180, 90) : p.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                    p.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90) : p.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                    p.CloseFigure()
                Case ShapeType.Ellipse, ShapeType.Oval
                    p = New GraphicsPath : p.AddEllipse(r)
                Case ShapeType.CircleLeftOnly
                    ' The ellipse is twice as wide as r and the arc runs from 90 to 270 degrees,
                    ' its left half, which spans exactly r's width.
                    p = New GraphicsPath : p.AddArc(r.X, r.Y, r.Width * 2, r.Height, 90, 180)
                Case ShapeType.CircleTopOnly
                    ' Same idea vertically: an ellipse twice as tall, swept from 180 through 360
                    ' degrees, gives the top half filling r.
                    p = New GraphicsPath : p.AddArc(r.X, r.Y, r.Width, r.Height * 2, 180, 180)
                Case ShapeType.Diamond
                    p = Poly(r, 0.5, 0, 1, 0.5, 0.5, 1, 0, 0.5)
                Case ShapeType.TriangleUp, ShapeType.Triangle_Up, ShapeType.IsoTriangle, ShapeType.Triangle5, ShapeType.UpArrow
                    p = Poly(r, 0.5, 0, 1, 1, 0, 1)
                Case ShapeType.Triangle_down, ShapeType.ArrowDownFilled, ShapeType.Triangle4
                    p = Poly(r, 0, 0, 1, 0, 0.5, 1)
                Case ShapeType.TriangleRight, ShapeType.Triangle_Right, ShapeType.Tri_Pointing_Right, ShapeType.Triangle, ShapeType.HeadOfArrow
                    p = Poly(r, 0, 0, 1, 0.5, 0, 1)
                Case ShapeType.TriangleLeft, ShapeType.Triangle_Left, ShapeType.Tri_Backwards_Right, ShapeType.Triangle2, ShapeType.LeftArrow, ShapeType.Arrow_Left
                    p = Poly(r, 1, 0, 0, 0.5, 1, 1)
                Case ShapeType.TailOfArrow
                    p = Poly(r, 0, 0, 1, 0, 1, 1, 0, 1, 0.4, 0.5)
                Case ShapeType.left_top_arrow_round
                    p = Poly(r, 0, 0, 1, 0, 0, 1)
                Case ShapeType.Pentagon
                    p = Poly(r, 0, 0, 0.6, 0, 1, 0.5, 0.6, 1, 0, 1)
                Case ShapeType.Pentagon_Up
                    p = Poly(r, 0.5, 0, 1, 0.4, 1, 1, 0, 1, 0, 0.4)
                Case ShapeType.Trapezoid
                    p = Poly(r, 0.25, 0, 0.75, 0, 1, 1, 0, 1)
                Case ShapeType.ClosedPolygon
                    p = Poly(r, 0, 0, 1, 0.1, 1, 0.9, 0, 1)
                Case ShapeType.VerticalLineOnly
                    p = Lines(r, 0.5, 0, 0.5, 1)
                Case ShapeType.LineArrow
                    ' The shaft runs along the middle. StartFigure begins a separate figure for
                    ' the head, and AddLines on the triangle's three points draws two open
                    ' segments, a chevron at the right end, rather than a closed triangle.
                    p = Lines(r, 0, 0.5, 1, 0.5) : p.StartFigure() : p.AddLines(Poly(r, 0.5, 0, 1, 0.5, 0.5, 1).PathPoints)
                Case ShapeType.PolyLine
                    p = Lines(r, 0, 0, 1, 0, 1, 1, 0, 1)
                Case ShapeType.HSineWave
                    p = New GraphicsPath
                    ' Twenty-one points with angle i·π/5 cover 0 to 4π, two full periods. 0.5 −
                    ' 0.5·sin keeps the wave inside r and makes it first move toward the top (or
                    ' left, when vertical). AddCurve joins the points with a smooth spline.
                    Dim pts(20) As PointF
                    For i As Integer = 0 To 20
                        If horiz Then
                            pts(i) = New PointF(r.X + r.Width * i / 20, r.Y + r.Height * (0.5 - 0.5 * Math.Sin(i * Math.PI / 5)))
                        Else
                            pts(i) = New PointF(r.X + r.Width * (0.5 - 0.5 * Math.Sin(i * Math.PI / 5)), r.Y + r.Height * i / 20)
                        End If
                    Next
                    p.AddCurve(pts)
                Case ShapeType.CurvedL
                    ' A straight drop down the left side to mid-height, then an arc swept
                    ' backwards from 180 to 90 degrees of an ellipse twice as wide, ending at the
                    ' bottom-right corner.
                    p = New GraphicsPath : p.AddLine(r.X, r.Y, r.X, r.Bottom - r.Height / 2) : p.AddArc(r.X, r.Y, r.Width * 2, r.Height, 180, -90)
                Case ShapeType.CurvedC, ShapeType.LeftBrace
                    p = New GraphicsPath : p.AddArc(r.X, r.Y, r.Width * 2, r.Height, 90, 180)
                Case ShapeType.RightBrace
                    ' The ellipse starts one width to the left, so its right half (270 through 450
                    ' degrees) spans r.
                    p = New GraphicsPath : p.AddArc(r.X - r.Width, r.Y, r.Width * 2, r.Height, 270, 180)
                Case ShapeType.mLightning
                    p = Lines(r, 0.6, 0, 0.2, 0.55, 0.8, 0.45, 0.4, 1)
                Case ShapeType.CornerBL
                    p = Lines(r, 0, 0, 0, 1, 1, 1)
                Case ShapeType.CornerBR
                    p = Lines(r, 0, 1, 1, 1, 1, 0)
                Case ShapeType.CornerBL_BR
                    p = Lines(r, 0, 0, 0, 1, 1, 1, 1, 0)
                Case ShapeType.Bracket
                    p = Lines(r, 1, 0, 0, 0, 0, 1, 1, 1)
                Case ShapeType.Bracket_Rotate_90
                    p = Lines(r, 0, 1, 0, 0, 1, 0, 1, 1)
                Case Else
                    ' Line, StraightLine, HorizontalLine, Line_Horizontal: along the longer side.
                    p = If(horiz, Lines(r, 0, 0.5, 1, 0.5), Lines(r, 0.5, 0, 0.5, 1))
            End Select
            Return p
        End Function

        ''' <summary>
        ''' The stroke is centred on the path, so the path is inset by about half the pen to keep
        ''' the stroke inside the control.
        ''' </summary>
        Private Function InnerRect() As RectangleF
            If IsOpen() Then
                ' Lines run through the middle, so they keep the full length.
                Dim h As Single = Math.Min(_BorderWidth / 2.0!, Math.Min(Me.Width, Me.Height) / 2.0!)
                ' Controls 2 pixels or thinner use their full bounds with no inset.
                If Me.Width <= 2 OrElse Me.Height <= 2 Then Return New RectangleF(0, 0, Me.Width, Me.Height)
                Return New RectangleF(h, h, Math.Max(1, Me.Width - 2 * h), Math.Max(1, Me.Height - 2 * h))
            End If
            ' Closed shapes cap the inset at a third of the short side and take one more pixel off
            ' the width and height. At 50x30 with BorderWidth 4, inset 2 gives (2, 2, 45, 25), so
            ' the right edge at 47 plus half the pen ends at pixel 49.
            Dim inset As Single = Math.Min(_BorderWidth / 2.0!, Math.Min(Me.Width, Me.Height) / 3.0!)
            Return New RectangleF(inset, inset, Math.Max(1, Me.Width - 2 * inset - 1), Math.Max(1, Me.Height - 2 * inset - 1))
        End Function

        Private Sub UpdateRegion()
            ' Open shapes and zero-size controls get no Region, so their whole rectangle is
            ' painted.
            If Me.Width > 0 AndAlso Me.Height > 0 AndAlso Not IsOpen() Then
                Using path As GraphicsPath = GetPath(InnerRect())
                    If _BorderWidth > 0 Then
                        ' Mono's libgdiplus has no GdipWidenPath ("NOT IMPLEMENTED", and the program
                        ' crashed in libgdiplus after it): the border's outer edge is the shape grown by half the pen.
                        Dim outer As RectangleF = InnerRect()
                        ' The pen is 1 wider than BorderWidth here. With BorderWidth 4 the
                        ' rectangle grows by 2.5 on every side. GetPath then fits the shape into
                        ' it again, giving a scaled copy of the outline rather than an exact
                        ' offset.
                        outer.Inflate((_BorderWidth + 1) / 2.0!, (_BorderWidth + 1) / 2.0!)
                        ' The region is the union of the inner path and the grown copy, so both
                        ' the fill and the outer half of the border stay unclipped.
                        Dim rg As New Region(path)
                        Using grown As GraphicsPath = GetPath(outer)
                            rg.Union(grown)
                        End Using
                        Me.Region = rg
                    Else
                        Me.Region = New Region(path)
                    End If
                End Using
            Else
                ' Clearing the region makes the whole rectangular control visible again.
                Me.Region = Nothing
            End If
            Invalidate()
        End Sub
#End Region

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            ' The region depends on Width and Height through InnerRect, so it is rebuilt on every
            ' size change.
            UpdateRegion()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim r As RectangleF = InnerRect()
            Using path As GraphicsPath = GetPath(r)
                ' Anti-aliasing is turned on only when both sides exceed 2 pixels.
                If Math.Min(Me.Width, Me.Height) > 2 Then g.SmoothingMode = SmoothingMode.AntiAlias
                If Not IsOpen() Then
                    If _UseGradient Then
                        ' With a single surround colour, the whole boundary takes SurroundColor,
                        ' blending toward CenterColor at the path's centre point.
                        Using b As New PathGradientBrush(path)
                            b.CenterColor = _CenterColor
                            b.SurroundColors = New Color() {_SurroundColor}
                            g.FillPath(b, path)
                        End Using
                    End If
                End If
                If _BorderWidth > 0 Then
                    Using pn As New Pen(_BorderColor, _BorderWidth)
                        pn.DashStyle = _BorderStyle
                        ' The arrow's pen is limited to a third of the short side, using integer
                        ' division, and is at least 1. At 90x12 with BorderWidth 8, 12 \ 3 = 4
                        ' gives a pen of 4, so the chevron keeps its shape in a thin control.
                        If _Shape = ShapeType.LineArrow Then pn.Width = Math.Max(1, Math.Min(_BorderWidth, Math.Min(Me.Width, Me.Height) \ 3))
                        g.DrawPath(pn, path)
                    End Using
                End If
            End Using
        End Sub

    End Class

End Namespace
