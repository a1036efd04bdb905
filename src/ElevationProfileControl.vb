' Draws a terrain cross-section between two endpoints. SetValues turns elevation samples plus a
' local and a remote elevation into pixel points, caches them in ElevationPoints, LocalPoint and
' RemotePoint, then invalidates so OnPaint draws from that cache. OnPaint fills sky above and
' ground below a smoothed curve, joins the endpoints with a straight line, marks them and labels
' them through DrawId. Label widths measured once by CalcIdsWidth become side margins for the
' graph. Points are computed for the size at SetValues time, so a resize alone keeps the old
' coordinates.
Imports System.Drawing.Drawing2D

Public Class ElevationProfileControl
    Inherits Control

    Public Property LocalImage As Image
    Public Property RemoteImage As Image

    ''' <summary>
    ''' Starts empty so OnPaint shows NO DATA until SetValues supplies samples.
    ''' </summary>
    Private ElevationPoints() As PointF = Array.CreateInstance(GetType(PointF), 0)
    Private LocalPoint As PointF
    Private RemotePoint As PointF

    ''' <summary>
    ''' Zero means not measured yet; CalcIdsWidth fills both, and SetValues reserves them as margins
    ''' left and right of the graph.
    ''' </summary>
    Private LocalIdWidth As Integer = 0
    Private RemoteIdWidth As Integer = 0
    Private IdFont As Font

    Public Sub SetValues(ElevProf() As Short, LocalElev As Short, RemoteElev As Short)
        ' IdFont must exist before CalcIdsWidth measures with it, so it is created here first.
        If IdFont Is Nothing Then IdFont = New Font(Font.FontFamily, Font.Size - 1)
        If LocalIdWidth = 0 Then CalcIdsWidth()

        If ElevProf.Length = 0 Then
            'No data
            Array.Resize(ElevationPoints, 0)
            Invalidate()
            Exit Sub
        End If

        ' The array is reused when the sample count matches.
        If ElevProf.Length <> ElevationPoints.Length Then Array.Resize(ElevationPoints, ElevProf.Length)

        'Find the max and min elevation
        Dim MinElev As Single = Single.MaxValue
        Dim MaxElev As Single = Single.MinValue
        For Each elev In ElevProf
            If elev < MinElev Then MinElev = elev
            If elev > MaxElev Then MaxElev = elev
        Next

        'Check if the local and remote elevations must be taken into account to calculate min and max
        If LocalElev < MinElev Then MinElev = LocalElev
        If LocalElev > MaxElev Then MaxElev = LocalElev
        If RemoteElev < MinElev Then MinElev = RemoteElev
        If RemoteElev > MaxElev Then MaxElev = RemoteElev

        ' Spacing between samples across the width left after both margins; with one sample the
        ' divisor is zero and the result is infinity, which the last branch below handles.
        Dim PixelsPerDist As Single = (Width - LocalIdWidth - RemoteIdWidth) / (ElevProf.Length - 1)
        ' A zero range makes this infinite, which the cap turns into 0.1; height 108 and a
        ' 200-unit range give 0.5, capped to 0.1, so the profile spans 20 pixels.
        Dim PixelsPerElev As Single = (Height - 8) / (MaxElev - MinElev)

        'this avoids flattening the graph if the max-min delta is too small
        If PixelsPerElev > 0.1 Then PixelsPerElev = 0.1

        ' Y puts the minimum elevation 5 pixels above the bottom edge. When spacing exceeds one
        ' pixel, samples are placed one pixel apart and centred: usable width 140 with 41 samples
        ' gives spacing 3.5, offset (140 - 40) / 2 = 50, so X runs from LocalIdWidth + 50 to
        ' LocalIdWidth + 90.
        For i = 0 To ElevProf.Length - 1
            ' Example: usable width 140 and 281 samples give spacing 0.5, so X runs from
            ' LocalIdWidth to LocalIdWidth + 140. A single sample skips to the last branch and
            ' sits in the middle of the usable width.
            If PixelsPerDist <= 1 Then
                'Can't graph every single point - show a condensed graph
                ElevationPoints(i) = New PointF(LocalIdWidth + i * PixelsPerDist, Height - 4 - 1 - ((ElevProf(i) - MinElev) * PixelsPerElev))

            ElseIf PixelsPerDist < Single.PositiveInfinity Then
                'Can graph every single point
                ElevationPoints(i) = New PointF(LocalIdWidth + ((Width - LocalIdWidth - RemoteIdWidth) - ((Width - LocalIdWidth - RemoteIdWidth) / PixelsPerDist)) / 2 + i, Height - 4 - 1 - ((ElevProf(i) - MinElev) * PixelsPerElev))
            Else
                'Avoid a divison by zero error
                ElevationPoints(i) = New PointF(LocalIdWidth + (Width - LocalIdWidth - RemoteIdWidth) / 2, Height - 4 - 1 - ((ElevProf(i) - MinElev) * PixelsPerElev))
            End If
        Next

        ' Endpoints take the X of the first and last sample but their own elevation for Y.
        LocalPoint = New PointF(ElevationPoints(0).X, Height - 5 - ((LocalElev - MinElev) * PixelsPerElev))
        RemotePoint = New PointF(ElevationPoints(ElevationPoints.Length - 1).X, Height - 5 - ((RemoteElev - MinElev) * PixelsPerElev))

        Invalidate()
    End Sub
    Protected Overrides Sub OnPaintBackground(pevent As PaintEventArgs)
        'do nothing. We override this event to avoid painting background twice. The background is drawn in OnPaint.
    End Sub
    ''' <summary>
    ''' Both branches cover the whole client area, which matters because background painting is
    ''' disabled.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        If IdFont Is Nothing Then IdFont = New Font(Font.FontFamily, Font.Size - 1)
        If LocalIdWidth = 0 Then CalcIdsWidth()

        If ElevationPoints.Length > 0 Then
            'Create the profile image
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias

            ' Sky region: the curve, then out to the left edge, up to the top, across, down the
            ' right edge and back to the last point.
            Dim blueGP As New GraphicsPath()
            If ElevationPoints.Length > 1 Then
                blueGP.AddCurve(ElevationPoints)
                blueGP.AddLine(ElevationPoints.First, CType(New Point(0, ElevationPoints.First.Y), PointF))
                blueGP.AddLine(CType(New Point(0, ElevationPoints.First.Y), PointF), CType(New Point(0, 0), PointF))
                blueGP.AddLine(0, 0, Width, 0)
                blueGP.AddLine(CType(New Point(Width, 0), PointF), CType(New Point(Width, ElevationPoints.Last.Y), PointF))
                blueGP.AddLine(CType(New Point(Width, ElevationPoints.Last.Y), PointF), ElevationPoints.Last)
                blueGP.CloseFigure()
            Else
                ' With one point the sky is a rectangle from the top down to the baseline.
                blueGP.AddLine(0, Height - 5, Width, Height - 5)
                blueGP.AddLine(CType(New Point(Width, Height - 5), PointF), CType(New Point(Width, 0), PointF))
                blueGP.AddLine(CType(New Point(Width, 0), PointF), CType(New Point(0, 0), PointF))
                blueGP.AddLine(CType(New Point(0, 0), PointF), CType(New Point(0, Height - 5), PointF))
                blueGP.CloseFigure()
            End If

            ' At 90 degrees the gradient runs top to bottom, from deeper to lighter blue.
            Dim blueLG As New LinearGradientBrush(blueGP.GetBounds, Color.DeepSkyBlue, Color.LightSkyBlue, 90.0F)
            e.Graphics.FillPath(blueLG, blueGP)

            blueGP.Dispose()
            blueLG.Dispose()

            Dim tempPen As New Pen(Color.FromArgb(160, Color.Black))
            ' Drawn before the ground fill so the ground hides the parts of this line where
            ' terrain rises above it.
            e.Graphics.DrawLine(tempPen, LocalPoint, RemotePoint)
            tempPen.Dispose()


            ' Ground region: the curve, then down both sides to the bottom corners.
            Dim brownGP As New GraphicsPath()
            If ElevationPoints.Length > 1 Then
                brownGP.AddCurve(ElevationPoints)
                brownGP.AddLine(ElevationPoints.First, CType(New Point(0, ElevationPoints.First.Y), PointF))
                brownGP.AddLine(New PointF(0, ElevationPoints.First.Y), New PointF(0, Height))
                brownGP.AddLine(CType(New Point(0, Height), PointF), CType(New Point(Width, Height), PointF))
                brownGP.AddLine(CType(New Point(Width, Height), PointF), CType(New Point(Width, ElevationPoints.Last.Y), PointF))
                brownGP.AddLine(CType(New Point(Width, ElevationPoints.Last.Y), PointF), ElevationPoints.Last)
                brownGP.CloseFigure()
            Else
                brownGP.AddLine(0, Height - 5, Width, Height - 5)
                brownGP.AddLine(CType(New Point(Width, Height - 5), PointF), CType(New Point(Width, Height), PointF))
                brownGP.AddLine(CType(New Point(0, Height), PointF), CType(New Point(Width, Height), PointF))
                brownGP.AddLine(CType(New Point(0, Height), PointF), CType(New Point(0, Height - 5), PointF))
                brownGP.CloseFigure()
            End If

            Dim brownLG As New LinearGradientBrush(brownGP.GetBounds, Color.SandyBrown, Color.Peru, 80.0F)
            e.Graphics.FillPath(brownLG, brownGP)

            brownGP.Dispose()
            brownLG.Dispose()

            ' The outline is stroked only when there is a curve.
            If ElevationPoints.Length > 1 Then
                Dim myPen As New Pen(Color.FromArgb(120, 50, 0))
                e.Graphics.DrawCurve(myPen, ElevationPoints)
                myPen.Dispose()
            End If


            'Draw the points
            Using myPen As New Pen(Color.Black)
                ' 6-pixel circles centred on each endpoint.
                e.Graphics.DrawEllipse(myPen, LocalPoint.X - 3, LocalPoint.Y - 3, 6, 6)
                e.Graphics.DrawEllipse(myPen, RemotePoint.X - 3, RemotePoint.Y - 3, 6, 6)
            End Using

            Using BlackBrush As New SolidBrush(Color.Black)
                ' A 1x1 dot fills each circle's centre.
                Dim tmpRectf As New RectangleF(LocalPoint.X - 0.5, LocalPoint.Y - 0.5, 1, 1)
                e.Graphics.FillRectangle(BlackBrush, tmpRectf)

                tmpRectf.X = RemotePoint.X - 0.5
                tmpRectf.Y = RemotePoint.Y - 0.5
                e.Graphics.FillRectangle(BlackBrush, tmpRectf)
            End Using


            'Draw the Ids 
            Using sf As New StringFormat()
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center

                ' Centres the label on the point, clamped inside the control: height 100, font
                ' height 13 and point Y 95 give 88, clamped to 87.
                Dim yLoc As Integer = LocalPoint.Y - IdFont.Height / 2
                If yLoc < 0 Then yLoc = 0
                If yLoc > Height - IdFont.Height Then yLoc = Height - IdFont.Height

                ' The local label goes left of its point within the reserved margin; the remote
                ' label goes 4 pixels right.
                Dim xLoc As Integer = LocalPoint.X - LocalIdWidth
                DrawId(e.Graphics, New Point(xLoc, yLoc), "LOC")

                yLoc = RemotePoint.Y - IdFont.Height / 2
                If yLoc < 0 Then yLoc = 0
                If yLoc > Height - IdFont.Height Then yLoc = Height - IdFont.Height

                xLoc = RemotePoint.X + 4
                DrawId(e.Graphics, New Point(xLoc, yLoc), "REM")
            End Using


        Else

            'Fill background and show No Data
            e.Graphics.Clear(BackColor)
            Using sf As New StringFormat()
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center
                e.Graphics.DrawString("NO DATA", Font, Brushes.Black, ClientRectangle, sf)
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Draws a semi-transparent pale box with a thin border and centres the text in it.
    ''' </summary>
    Private Sub DrawId(g As Graphics, TopLeftPoint As Point, Id As String)
        If IdFont Is Nothing Then IdFont = New Font(Font.FontFamily, Font.Size - 1)

        ' The box is the measured text plus 4 pixels.
        Dim tmpRectWidth As Integer = g.MeasureString(Id, IdFont).Width + 4
        Dim tmpRectHeight As Integer = IdFont.Height

        Dim tmpRectangle As New Rectangle(TopLeftPoint.X, TopLeftPoint.Y, tmpRectWidth, tmpRectHeight)
        ' Fill and border are inset 2 pixels each side and one pixel shorter, while the text
        ' centres in the full box.
        Dim tmpRectangle2 As New Rectangle(TopLeftPoint.X + 2, TopLeftPoint.Y, tmpRectWidth - 4, tmpRectHeight - 1)

        Using myBrush As New SolidBrush(Color.FromArgb(200, Color.FromArgb(255, 255, 225)))
            g.FillRectangle(myBrush, tmpRectangle2)
        End Using

        Using myPen As New Pen(Color.FromArgb(140, 140, 120))
            g.DrawRectangle(myPen, tmpRectangle2)
        End Using


        Using sf As New StringFormat()
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center

            Using myBrush As New SolidBrush(Color.FromArgb(30, 30, 30))
                g.DrawString(Id, IdFont, myBrush, tmpRectangle, sf)
            End Using
        End Using


    End Sub
    ''' <summary>
    ''' Uses CreateGraphics because it runs outside painting too; each width is text plus 8 pixels,
    ''' and IdFont must already be set.
    ''' </summary>
    Private Sub CalcIdsWidth()
        With CreateGraphics()
            LocalIdWidth = .MeasureString("LOC", IdFont).Width + 8
            RemoteIdWidth = .MeasureString("REM", IdFont).Width + 8
            .Dispose()
        End With
    End Sub

End Class
