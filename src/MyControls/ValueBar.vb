' Draws a level bar for a value between a minimum and a maximum, painting every pixel itself. Each
' property setter stores its value and calls Invalidate, so every change shows at the next paint.
' OnPaint turns Value and the two thresholds into 0-to-1 positions on the scale with Fraction, and
' Part turns a span of those positions into a rectangle in the bar's direction. It then fills
' either square blocks (Digital) or up to three coloured segments, draws the threshold marks, the
' border and finally the value text on top.
Namespace Global.MyControls

    ''' <summary>
    ''' Level bar from MinValue to MaxValue. The scale is coloured in up to three segments: below
    ''' Segment2StartThreshold in Segment1Color, from there to Segment3StartThreshold in
    ''' Segment2Color, above in Segment3Color. Only the part up to Value is filled.
    ''' </summary>
    Public Class ValueBar
        Inherits Control

#Region "Enums"
        Public Enum ValueBarOrientation
            Vertical
            Horizontal
            ''' <summary>
            ''' Shares Horizontal's value, so either name gives the same left-to-right layout; any
            ''' value other than Vertical is drawn horizontally.
            ''' </summary>
            LeftToRight = Horizontal
        End Enum

        ''' <summary>
        ''' Digital draws the bar in blocks of Segment1Color, as a progress bar.
        ''' </summary>
        Public Enum NeroBarSegments
            One
            Two
            Three
            Digital
        End Enum

        ''' <summary>
        ''' AutoLinearLuminosity shades each segment from its colour to a lighter one across the bar.
        ''' </summary>
        Public Enum NeroBarColorChangeModes
            None
            AutoLinearLuminosity
        End Enum
#End Region

        ''' <summary>
        ''' The thresholds below and Value are in the same units as MinValue and MaxValue; Fraction
        ''' maps them onto the scale only at paint time, so no setter has to check ranges.
        ''' </summary>
        Private _Value As Double = 0
        Private _MinValue As Double = 0
        Private _MaxValue As Double = 100
        Private _Unit As String = ""
        Private _ShowValue As Boolean = True
        Private _DecimalPlaces As Integer = 0
        Private _Orientation As ValueBarOrientation = ValueBarOrientation.Vertical
        Private _SegmentCount As NeroBarSegments = NeroBarSegments.Three
        Private _ColorChangeMode As NeroBarColorChangeModes = NeroBarColorChangeModes.None
        Private _Segment1Color As Color = Color.FromArgb(55, 217, 60)
        Private _Segment2Color As Color = Color.Orange
        Private _Segment3Color As Color = Color.FromArgb(252, 0, 0)
        ''' <summary>
        ''' Nothing keeps Segment2StartThreshold below Segment3StartThreshold; OnPaint raises the
        ''' third segment's start to the second's when they are reversed.
        ''' </summary>
        Private _Segment2StartThreshold As Double = 60
        Private _Segment3StartThreshold As Double = 80
        Private _BorderColor As Color = SystemColors.ActiveBorder
        Private _DrawThresholds As Boolean = True

        Public Sub New()
            ' UserPaint with AllPaintingInWmPaint and OptimizedDoubleBuffer sends all drawing
            ' through OnPaint into a buffer; ResizeRedraw repaints on every resize, because Part
            ' scales every rectangle to the current size.
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

#Region "Properties"
        ''' <summary>
        ''' Kept as given; the bar shows it cut to MinValue and MaxValue.
        ''' </summary>
        Public Property Value As Double
            Get
                Return _Value
            End Get
            Set(value As Double)
                ' Repaints only when the number really changes, so a caller can set it at a high
                ' rate without forcing a redraw each time.
                If _Value = value Then Return
                _Value = value
                Invalidate()
            End Set
        End Property
        Public Property MinValue As Double
            Get
                Return _MinValue
            End Get
            Set(value As Double)
                ' MinValue is not checked against MaxValue; when MaxValue is not above it,
                ' Fraction returns 0 for everything and the bar stays empty.
                _MinValue = value
                Invalidate()
            End Set
        End Property
        Public Property MaxValue As Double
            Get
                Return _MaxValue
            End Get
            Set(value As Double)
                _MaxValue = value
                Invalidate()
            End Set
        End Property
        Public Property Unit As String
            Get
                Return _Unit
            End Get
            Set(value As String)
                _Unit = value
                Invalidate()
            End Set
        End Property
        ''' <summary>
        ''' Writes the value, with DecimalPlaces decimals and the unit, over the bar.
        ''' </summary>
        Public Property ShowValue As Boolean
            Get
                Return _ShowValue
            End Get
            Set(value As Boolean)
                _ShowValue = value
                Invalidate()
            End Set
        End Property
        Public Property DecimalPlaces As Integer
            Get
                Return _DecimalPlaces
            End Get
            Set(value As Integer)
                _DecimalPlaces = value
                Invalidate()
            End Set
        End Property
        Public Property Orientation As ValueBarOrientation
            Get
                Return _Orientation
            End Get
            Set(value As ValueBarOrientation)
                _Orientation = value
                Invalidate()
            End Set
        End Property
        Public Property SegmentCount As NeroBarSegments
            Get
                Return _SegmentCount
            End Get
            Set(value As NeroBarSegments)
                _SegmentCount = value
                Invalidate()
            End Set
        End Property
        Public Property ColorChangeMode As NeroBarColorChangeModes
            Get
                Return _ColorChangeMode
            End Get
            Set(value As NeroBarColorChangeModes)
                _ColorChangeMode = value
                Invalidate()
            End Set
        End Property
        Public Property Segment1Color As Color
            Get
                Return _Segment1Color
            End Get
            Set(value As Color)
                _Segment1Color = value
                Invalidate()
            End Set
        End Property
        Public Property Segment2Color As Color
            Get
                Return _Segment2Color
            End Get
            Set(value As Color)
                _Segment2Color = value
                Invalidate()
            End Set
        End Property
        Public Property Segment3Color As Color
            Get
                Return _Segment3Color
            End Get
            Set(value As Color)
                _Segment3Color = value
                Invalidate()
            End Set
        End Property
        Public Property Segment2StartThreshold As Double
            Get
                Return _Segment2StartThreshold
            End Get
            Set(value As Double)
                _Segment2StartThreshold = value
                Invalidate()
            End Set
        End Property
        Public Property Segment3StartThreshold As Double
            Get
                Return _Segment3StartThreshold
            End Get
            Set(value As Double)
                _Segment3StartThreshold = value
                Invalidate()
            End Set
        End Property
        Public Property BorderColor As Color
            Get
                Return _BorderColor
            End Get
            Set(value As Color)
                _BorderColor = value
                Invalidate()
            End Set
        End Property
        ''' <summary>
        ''' Marks each segment start inside the scale with a thin line.
        ''' </summary>
        Public Property DrawThresholds As Boolean
            Get
                Return _DrawThresholds
            End Get
            Set(value As Boolean)
                _DrawThresholds = value
                Invalidate()
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Part of the scale, 0 to 1, at which a value lies, cut to the ends.
        ''' </summary>
        Private Function Fraction(ByVal v As Double) As Single
            ' Guards against division by zero or a negative span. With the defaults 0 to 100, v =
            ' 60 gives 0.6, v = 150 is cut to 1 and v = -5 to 0.
            If _MaxValue <= _MinValue Then Return 0
            Return CSng(Math.Max(0, Math.Min(1, (v - _MinValue) / (_MaxValue - _MinValue))))
        End Function

        ''' <summary>
        ''' Rectangle of the scale between two fractions, along the bar's direction.
        ''' </summary>
        Private Function Part(ByVal r As RectangleF, ByVal f1 As Single, ByVal f2 As Single) As RectangleF
            ' Vertically, fraction 0 is at the bottom and grows upward: with r.Y = 1 and a height
            ' of 100, f1 = 0.6 and f2 = 0.8 give Y = 101 - 80 = 21 and height 20. Horizontally, 0
            ' is the left edge.
            If _Orientation = ValueBarOrientation.Vertical Then
                Return New RectangleF(r.X, r.Bottom - f2 * r.Height, r.Width, (f2 - f1) * r.Height)
            End If
            Return New RectangleF(r.X + f1 * r.Width, r.Y, (f2 - f1) * r.Width, r.Height)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            ' Leaves a 1 pixel margin on every side for the border drawn later at 0, 0, Width - 1,
            ' Height - 1.
            Dim r As New RectangleF(1, 1, Width - 2, Height - 2)
            ' A control 2 pixels or less in either direction returns here, before the border and
            ' the text as well.
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            Dim fv As Single = Fraction(_Value)

            If _SegmentCount = NeroBarSegments.Digital Then
                ' Blocks as wide as the bar is high, with a 1 pixel gap.
                Dim block As Single = If(_Orientation = ValueBarOrientation.Vertical, r.Width, r.Height) / If(_Orientation = ValueBarOrientation.Vertical, r.Height, r.Width)
                Using b As New SolidBrush(_Segment1Color)
                    Dim f As Single = 0
                    ' A block is drawn when at least half of it lies below the value, which rounds
                    ' to the nearest block. With block 0.2 and fv 0.5 the loop starts blocks at 0,
                    ' 0.2 and 0.4 (0.5 <= 0.5) and stops at 0.6, so three blocks.
                    Do While f + block / 2 <= fv AndAlso block > 0
                        ' Math.Min keeps the last block from reaching past the end of the scale.
                        Dim p As RectangleF = Part(r, f, Math.Min(f + block, 1))
                        ' Taking a pixel off the block's bottom or right edge leaves the gap
                        ' between neighbouring blocks.
                        If _Orientation = ValueBarOrientation.Vertical Then p.Height -= 1 Else p.Width -= 1
                        g.FillRectangle(b, p)
                        f += block
                    Loop
                End Using
            Else
                ' The starts list holds one more entry than colors: segment i runs from starts(i)
                ' to starts(i + 1), and the final 1 closes the last segment. One gives {0, 1}, Two
                ' gives {0, s2, 1} and Three gives {0, s2, s3, 1}.
                Dim starts As New List(Of Single) From {0}
                Dim colors As New List(Of Color) From {_Segment1Color}
                If _SegmentCount <> NeroBarSegments.One Then
                    starts.Add(Fraction(_Segment2StartThreshold)) : colors.Add(_Segment2Color)
                End If
                If _SegmentCount = NeroBarSegments.Three Then
                    ' Math.Max keeps the starts ascending; a third threshold below the second
                    ' leaves the second segment empty instead of overlapping it.
                    starts.Add(Math.Max(starts.Last, Fraction(_Segment3StartThreshold))) : colors.Add(_Segment3Color)
                End If
                starts.Add(1)
                For i As Integer = 0 To colors.Count - 1
                    ' Each segment is filled only up to the value. With thresholds 60 and 80,
                    ' range 0 to 100 and Value 70, segment 1 fills 0 to 0.6, segment 2 fills 0.6
                    ' to 0.7, and segment 3 is skipped because 0.7 is not above 0.8.
                    Dim f2 As Single = Math.Min(starts(i + 1), fv)
                    If f2 <= starts(i) Then Continue For
                    Dim p As RectangleF = Part(r, starts(i), f2)
                    ' Skips rectangles that came out with no area.
                    If p.Width <= 0 OrElse p.Height <= 0 Then Continue For
                    If _ColorChangeMode = NeroBarColorChangeModes.AutoLinearLuminosity Then
                        ' The brush spans the whole scale, not just this segment. Angle 0 runs
                        ' left to right across a vertical bar and 90 runs top to bottom across a
                        ' horizontal one, so the shading crosses the bar's thickness: lighter at
                        ' the left or top edge, full colour at the other.
                        Using b As New Drawing2D.LinearGradientBrush(Part(r, 0, 1), ControlPaint.Light(colors(i)), colors(i), If(_Orientation = ValueBarOrientation.Vertical, 0.0F, 90.0F))
                            g.FillRectangle(b, p)
                        End Using
                    Else
                        Using b As New SolidBrush(colors(i))
                            g.FillRectangle(b, p)
                        End Using
                    End If
                Next
                If _DrawThresholds Then
                    Using pen As New Pen(_BorderColor)
                        ' Only the inner starts get a mark, never 0 or 1. The marks sit at the
                        ' thresholds whatever Value is, so they also show on the unfilled part.
                        For i As Integer = 1 To starts.Count - 2
                            Dim p As RectangleF = Part(r, starts(i), starts(i))
                            ' Part with f1 = f2 gives a rectangle with no length, whose corner is
                            ' the threshold position. The line crosses the full width of a
                            ' vertical bar, or the full height of a horizontal one.
                            g.DrawLine(pen, p.Left, p.Top, p.Left + If(_Orientation = ValueBarOrientation.Vertical, p.Width, 0), p.Top + If(_Orientation = ValueBarOrientation.Vertical, 0, p.Height))
                        Next
                    End Using
                End If
            End If

            Using pen As New Pen(_BorderColor)
                g.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
            End Using

            If _ShowValue Then
                ' Shows Value unclamped, without digit grouping and with a minus sign rather than
                ' parentheses. It is followed by a space and the unit only when a unit is set; for
                ' example, 72.5 with no decimal places and unit "%" shows as "73 %" or "72 %"
                ' depending on FormatNumber's rounding.
                Dim s As String = FormatNumber(_Value, _DecimalPlaces, TriState.True, TriState.False, TriState.False) & If(String.IsNullOrEmpty(_Unit), "", " " & _Unit)
                Using b As New SolidBrush(ForeColor), sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    ' The text is centred on the whole control, over the border and the fill, in
                    ' ForeColor.
                    g.DrawString(s, Font, b, New RectangleF(0, 0, Width, Height), sf)
                End Using
            End If
        End Sub

    End Class

End Namespace
