''' <summary>
''' Draws a polar sky chart of satellite positions. The constructor lays out the compass ring,
''' ticks, elevation arcs and bearing labels, and fills a fixed array of 15 satellite markers.
''' Callers set each marker's Position, Angle, colour and visibility through Sat and then invalidate
''' the chart. After the base paint, OnPaint turns each visible marker's bearing and radial fraction
''' into pixel coordinates and lets the marker draw itself.
''' </summary>
Public Class PolarChart

    Private _ExternalRadius As Single
    ''' <summary>
    ''' An upper bound of 14 gives 15 elements, indexed 0 to 14.
    ''' </summary>
    Private _Sat(14) As SatItem

    ''' <summary>
    ''' Returns the array itself, so callers change markers in place; nothing repaints until the
    ''' chart is invalidated.
    ''' </summary>
    Public ReadOnly Property Sat() As SatItem()
        Get
            Return _Sat
        End Get
    End Property

    Public ReadOnly Property ExternalRadius() As Single
        Get
            Return _ExternalRadius
        End Get
    End Property

    Public Sub New()

        CircleMode = ReferenceMode.Zero_North_Clockwise

        ' Outer radius as a fraction of the chart radius. The ring, ticks, arcs and GPS8Panel's
        ' elevation mapping all scale from it, so 0° elevation lands on this circle.
        _ExternalRadius = 0.88

        ' Main ring
        Rings.Add(ExternalRadius, 60, Color.FromArgb(40, Color.White), Color.FromArgb(40, Color.Blue), Color.Transparent, 0)

        ' Major ticks
        MajorTickColor = Color.Black
        MajorTicks = 4
        MajorTickSize = ExternalRadius
        MajorTickStart = 0
        MajorTickThickness = 1

        ' Minor ticks
        MinorTickColor = Color.DimGray
        MinorTickSize = ExternalRadius
        MinorTicksPerMajorTick = 2
        MinorTickStart = 0
        MinorTickThickness = 1

        ' Circles at the full, 0.7 and 0.4 fractions of ExternalRadius, that is 0.88, 0.616 and
        ' 0.352 of the chart radius.
        Arcs.Add(ExternalRadius, 1, 0, 360, Color.Black)
        Arcs.Add(ExternalRadius * 0.7, 1, 0, 360, Color.DimGray)
        Arcs.Add(ExternalRadius * 0.4, 1, 0, 360, Color.DimGray)

        ' Elevation labels sit at decreasing radii, with "0°" nearest the outer ring, matching the
        ' mapping that moves higher elevations toward the centre.
        TextItems.Add(New Font(Font.Name, Font.Size - 1.5), Brushes.Black, "0°", 0.83, 4, 0)
        TextItems.Add(New Font(Font.Name, Font.Size - 1.5), Brushes.Black, "30°", 0.57, 7.5, 0)
        TextItems.Add(New Font(Font.Name, Font.Size - 1.5), Brushes.Black, "60°", 0.3, 14, 0)

        ' N
        TextItems.Add(Font, Brushes.Black, "N", 0.95, 0, 0)

        TextItems.Add(New Font(Font.Name, Font.Size - 1.5), Brushes.Black, "30°", 0.97, 30, 0)
        TextItems.Add(New Font(Font.Name, Font.Size - 1.5), Brushes.Black, "60°", 0.97, 60, 0)

        ' E
        TextItems.Add(Font, Brushes.Black, "E", 0.95, 90, 0)

        TextItems.Add(New Font(Font.Name, Font.Size - 1.5), Brushes.Black, "120°", 0.97, 120, 0)
        TextItems.Add(New Font(Font.Name, Font.Size - 1.5), Brushes.Black, "150°", 0.97, 150, 0)

        ' S
        TextItems.Add(Font, Brushes.Black, "S", 0.95, 180, 0)

        TextItems.Add(New Font(Font.Name, Font.Size - 1.5), Brushes.Black, "210°", 0.97, 210, 0)
        TextItems.Add(New Font(Font.Name, Font.Size - 1.5), Brushes.Black, "240°", 0.97, 240, 0)

        ' W
        TextItems.Add(Font, Brushes.Black, "W", 0.95, -90, 0)

        TextItems.Add(New Font(Font.Name, Font.Size - 1.5), Brushes.Black, "300°", 0.97, 300, 0)
        TextItems.Add(New Font(Font.Name, Font.Size - 1.5), Brushes.Black, "330°", 0.97, 330, 0)


        ' Each marker gets its own font, 1.5 points smaller than the chart's.
        For i As Integer = 0 To _Sat.Length - 1
            _Sat(i) = New SatItem(New Font(Font.Name, Font.Size - 1.5))
        Next
    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        For Each Sat As SatItem In _Sat

            Dim angle As Single = Sat.Angle
            ' Both branches give 90 minus Angle, turning a bearing measured clockwise from north
            ' into an angle measured counter-clockwise from the positive x axis; bearing 90 (east)
            ' becomes 0.
            If CircleMode = ReferenceMode.Zero_North_Clockwise Then
                If (Sat.Angle >= 0 And Sat.Angle < 90) Or (Sat.Angle >= 270 And Sat.Angle < 360) Then
                    angle = 90 - Sat.Angle
                Else
                    angle = -Sat.Angle + 90
                End If
            End If

            Dim _cos As Single = COS(angle)
            Dim _sin As Single = SIN(angle)

            ' Position is a fraction of radius, so 0.44 on a 100-pixel radius places the marker 44
            ' pixels from the centre. DeltaY is subtracted because screen y grows downward.
            Dim DeltaX As Single = radius * Sat.Position * _cos
            Dim DeltaY As Single = radius * Sat.Position * _sin

            ' Offsets are computed for every marker, but only visible ones are drawn.
            If Sat.Visible Then
                Sat.Draw(e.Graphics, radius, xmid + DeltaX, ymid - DeltaY)
            End If
        Next
    End Sub

    Public Class SatItem
        Private _SatId As Integer
        Private _Position As Single
        Private _Angle As Single
        Private _Visible As Boolean = False
        Private _BackColor As Color

        Private Font As Font

        Protected Friend Sub New(ByVal Font As Font)
            Me.Font = Font
        End Sub

        Public Property SatId() As Integer
            Get
                Return _SatId
            End Get
            Set(ByVal value As Integer)
                _SatId = value
            End Set
        End Property
        Public Property Position() As Single
            Get
                Return _Position
            End Get
            Set(ByVal value As Single)
                _Position = value
            End Set
        End Property
        Public Property Angle() As Single
            Get
                Return _Angle
            End Get
            Set(ByVal value As Single)
                _Angle = value
            End Set
        End Property
        Public Property Visible() As Boolean
            Get
                Return _Visible
            End Get
            Set(ByVal value As Boolean)
                _Visible = value
            End Set
        End Property
        Public Property BackColor() As Color
            Get
                Return _BackColor
            End Get
            Set(ByVal value As Color)
                _BackColor = value
            End Set
        End Property

        ''' <summary>
        ''' The circle's size comes from the width of "00", so every marker has the same size
        ''' whatever its id's digit count. The id is centred by moving the origin to (x, y) and
        ''' drawing at minus half its measured size. ResetTransform returns to the identity
        ''' transform, dropping any transform the caller had set.
        ''' </summary>
        Protected Friend Sub Draw(ByVal g As Graphics, ByVal radius As Single, ByVal x As Single, ByVal y As Single)
            Dim Size As SizeF = g.MeasureString(SatId, Font)
            Dim p As New PointF(-Size.Width / 2, -Size.Height / 2)

            Dim r As Single = g.MeasureString("00", Font).Width / 2
            Dim rec As New RectangleF(x - r, y - r, r * 2, r * 2)
            Using b As New SolidBrush(BackColor)
                g.FillEllipse(b, rec)
            End Using
            Using pn As New Pen(SystemColors.ActiveBorder)
                g.DrawEllipse(pn, rec)
            End Using
            g.TranslateTransform(x, y)

            g.DrawString(_SatId, Font, Brushes.Black, p)
            g.ResetTransform()
        End Sub

    End Class

End Class
