' A map control built on SFMap that draws a local waypoint, a remote waypoint, a set of other
' points, optional track marks and a line of view over the rendered shapefile image. It also shows
' the mouse position in degrees, minutes and seconds in a strip along the bottom. Waypoint
' LatLonChanging events feed the track buffers. LatLonChanged events, and DirectionLine angle or
' type changes, recompute the line-of-view screen points and trigger a re-render. Pan, zoom and
' resize also recompute those points, because they are cached as pixel coordinates.
' RenderShapefiles draws every overlay into the base screen buffer after the base render, and
' nothing is overlaid until LocPoint has been set.
Imports EGIS.Controls
Imports EGIS.ShapeFileLib

Public Class GisControl
    Inherits SFMap


    ''' <summary>
    ''' Used as the sphere radius by the destination-point and corner-distance formulas; a distance
    ''' in km divided by it gives the angular distance in radians.
    ''' </summary>
    Private Const EARTH_RADIUS As Double = 6372.795 '* in kilometers
    ''' <summary>
    ''' Map coordinate under the mouse, with X as longitude and Y as latitude; written in
    ''' OnMouseMove and formatted in OnPaint.
    ''' </summary>
    Private _MouseLoc As PointD


    ''' <summary>
    ''' Declared WithEvents, so assigning a new WayPoint unhooks the old one's LatLonChanging and
    ''' LatLonChanged handlers and hooks the new one's.
    ''' </summary>
    Private WithEvents _LocPoint As WayPoint
    Private WithEvents _RemPoint As WayPoint
    ''' <summary>
    ''' The rotation flags are forced to False by their setters when the current point's image is
    ''' not directionable.
    ''' </summary>
    Private _RemPointRotation As Boolean = True
    Private _LocPointRotation As Boolean = False
    ''' <summary>
    ''' Its PointLatLonChanged and OtherPointRemoved events each trigger a full re-render.
    ''' </summary>
    Private WithEvents _OtherPoints As New OtherPointCollection


    Private _DrawRemoteTrackPersistence As Boolean = False
    ''' <summary>
    ''' Track buffer with the newest sample at index 0; the upper bound 32767 gives 32768 slots
    ''' until PersistenceDepth resizes it, and a 0,0 coordinate pair counts as an empty slot.
    ''' </summary>
    Private RemotePersistencePoints(32767) As LatLongCoordinate
    Private _DrawLocalTrackPersistence As Boolean = False
    Private LocalPersistencePoints(32767) As LatLongCoordinate

    Private _DrawLocalRemoteLine As Boolean = True
    ''' <summary>
    ''' Holds the angle, length, type and colour of the line drawn from the local point, plus its
    ''' five cached screen points.
    ''' </summary>
    Private WithEvents _LineOfView As New DirectionLine(Me)
    'Angle in degrees from true North


    Private _ShowIDs As Boolean = False
    ''' <summary>
    ''' Created by DrawId on first use and then reused for every later label.
    ''' </summary>
    Private IdFont As Font
    Private _DrawLineOfView As Boolean


    ''' <summary>
    ''' Centres the view on the local point and picks a zoom that fits the remote point and every
    ''' other point, with a margin. Both LocPoint and RemPoint must be set. Offsets are measured in
    ''' degrees from the local point, so the box is symmetric around it even when all points lie to
    ''' one side.
    ''' </summary>
    Public Sub PerformAutoPanAndZoom()

        Dim view As RectangleD = VisibleExtent

        Dim maxDiffX As Double = Math.Abs(_RemPoint.Lon - _LocPoint.Lon)
        Dim diff As Double
        For Each pt As OtherPoint In _OtherPoints
            diff = Math.Abs(pt.Lon - _LocPoint.Lon)
            If diff > maxDiffX Then maxDiffX = diff
        Next
        Dim maxDiffY As Double = Math.Abs(_RemPoint.Lat - _LocPoint.Lat)
        For Each pt As OtherPoint In _OtherPoints
            diff = Math.Abs(pt.Lat - _LocPoint.Lat)
            If diff > maxDiffY Then maxDiffY = diff
        Next

        ' The padding is a quarter of the largest offset on each side, so each half-span becomes
        ' 1.25 times the offset; for example, an offset of 0.4° gives a pad of 0.1° and a total
        ' width of 1.0°.
        Dim padX As Double = (2 * maxDiffX) / 8
        Dim padY As Double = (2 * maxDiffY) / 8
        Dim newView As RectangleD = RectangleD.FromLTRB(_LocPoint.Lon - maxDiffX - padX, _
                                                        _LocPoint.Lat - maxDiffY - padY, _
                                                        _LocPoint.Lon + maxDiffX + padX, _
                                                        _LocPoint.Lat + maxDiffY + padY)

        ' Cross-multiplying compares Width/newView.Width with Height/newView.Height without
        ' dividing, and the smaller pixels-per-degree ratio wins so the whole box fits. Example:
        ' an 800x600 client and a 1.0° by 0.25° box give 800*0.25=200 < 600*1.0=600, so zoom =
        ' 800/1.0 = 800.
        Dim xRatio As Double = Me.ClientSize.Width * newView.Height
        Dim yRatio As Double = Me.ClientSize.Height * newView.Width
        Dim zoom As Double
        If xRatio < yRatio Then 'x is the zoom
            zoom = Me.ClientSize.Width / newView.Width
        Else
            zoom = Me.ClientSize.Height / newView.Height
        End If
        ' The box is symmetric, so this centre equals the local point.
        Me.CentrePoint2D = New PointD(newView.Left + newView.Width / 2, newView.Top + newView.Height / 2)
        Me.ZoomLevel = zoom

    End Sub

    Public ReadOnly Property MouseLoc As PointD
        Get
            Return _MouseLoc
        End Get
    End Property

    ''' <summary>
    ''' Setting Nothing is ignored. The line-of-view points are recomputed when no point was set
    ''' before, or when the new position differs from the previous one.
    ''' </summary>
    Public Property LocPoint() As WayPoint
        Get
            Return _LocPoint
        End Get
        Set(ByVal value As WayPoint)
            If value IsNot Nothing Then
                Dim changeLine As Boolean = False
                If _LocPoint Is Nothing OrElse value.Lon <> _LocPoint.Lon OrElse value.Lat <> _LocPoint.Lat Then
                    changeLine = True
                End If
                _LocPoint = value
                If changeLine Then CalcLocToRemLinePoints()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting Nothing is ignored. Unlike LocPoint, the line is recomputed only when the type is
    ''' ToRemotePoint and the position changed, because the other type does not use the remote
    ''' point.
    ''' </summary>
    Public Property RemPoint() As WayPoint
        Get
            Return _RemPoint
        End Get
        Set(ByVal value As WayPoint)
            If value IsNot Nothing Then
                Dim changeLine As Boolean = False
                If _LineOfView.LineType = DirectionLine.DirectionLineType.ToRemotePoint Then
                    If _RemPoint Is Nothing OrElse value.Lon <> _RemPoint.Lon OrElse value.Lat <> _RemPoint.Lat Then
                        changeLine = True
                    End If
                End If
                _RemPoint = value
                If changeLine Then CalcLocToRemLinePoints()
            End If
        End Set
    End Property
    Public Property RemPointRotation() As Boolean
        Get
            Return _RemPointRotation
        End Get
        Set(ByVal value As Boolean)
            ' True becomes False when the current remote image cannot rotate; this check runs only
            ' at set time, so a point assigned afterwards is not re-examined.
            If Not _RemPoint Is Nothing AndAlso _RemPoint.Image.Directionable = False Then
                value = False
            End If
            _RemPointRotation = value
        End Set
    End Property
    Public Property LocPointRotation() As Boolean
        Get
            Return _LocPointRotation
        End Get
        Set(ByVal value As Boolean)
            If Not _LocPoint Is Nothing AndAlso _LocPoint.Image.Directionable = False Then
                value = False
            End If
            _LocPointRotation = value
        End Set
    End Property
    Public ReadOnly Property OtherPoints() As OtherPointCollection
        Get
            Return _OtherPoints
        End Get
    End Property
    Public Property DrawLineOfView() As Boolean
        Get

            Return _DrawLineOfView
        End Get
        Set(ByVal Value As Boolean)
            _DrawLineOfView = Value
        End Set
    End Property

    ''' <summary>
    ''' Turning the track off zeroes every slot, marking them all empty, so a later switch back on
    ''' starts a fresh track; turning it on leaves the buffer as it is.
    ''' </summary>
    Public Property DrawRemoteTrackPersistence() As Boolean
        Get
            Return _DrawRemoteTrackPersistence
        End Get
        Set(ByVal value As Boolean)
            _DrawRemoteTrackPersistence = value
            If value = False Then
                For i As Integer = 0 To RemotePersistencePoints.Length - 1
                    RemotePersistencePoints(i).Latitude = 0
                    RemotePersistencePoints(i).Longitude = 0
                Next
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same clearing rule for the local buffer.
    ''' </summary>
    Public Property DrawLocalTrackPersistence() As Boolean
        Get
            Return _DrawLocalTrackPersistence
        End Get
        Set(ByVal value As Boolean)
            _DrawLocalTrackPersistence = value
            If value = False Then
                For i As Integer = 0 To LocalPersistencePoints.Length - 1
                    LocalPersistencePoints(i).Latitude = 0
                    LocalPersistencePoints(i).Longitude = 0
                Next
            End If
        End Set
    End Property
    ''' <summary>
    ''' The getter reports the remote buffer's length, while the setter resizes both buffers to the
    ''' same length and keeps existing samples up to the new size. A value of 0 (Nothing for
    ''' Integer) is replaced by 59.
    ''' </summary>
    Public Property PersistenceDepth() As Integer
        Get
            Return RemotePersistencePoints.Length
        End Get
        Set(ByVal value As Integer)
            If value = Nothing Then value = 59
            Array.Resize(RemotePersistencePoints, value)
            Array.Resize(LocalPersistencePoints, value)
        End Set
    End Property
    ''' <summary>
    ''' Invalidates only when the value actually changes.
    ''' </summary>
    Public Property DrawLocalRemoteLine() As Boolean
        Get
            Return _DrawLocalRemoteLine
        End Get
        Set(ByVal Value As Boolean)

            Dim redraw As Boolean = False
            If Value <> _DrawLocalRemoteLine Then redraw = True
            _DrawLocalRemoteLine = Value
            If redraw Then Invalidate()

        End Set
    End Property

    Public Shadows ReadOnly Property LineOfView() As DirectionLine
        Get
            Return _LineOfView
        End Get
    End Property

    ''' <summary>
    ''' Converts ZoomLevel to a rounded level on a base-2 log scale; for example, ZoomLevel
    ''' 2.8333334 gives log2(2)=1 and a result of 2, and each doubling of ZoomLevel adds one.
    ''' </summary>
    Private ReadOnly Property _Zoom() As Integer
        Get
            Return CInt(1 + Math.Log(ZoomLevel / 1.4166667, 2))
        End Get
    End Property
    ''' <summary>
    ''' Shadows the base member, and setting it calls the base Refresh so that the labels drawn in
    ''' RenderShapefiles appear or vanish.
    ''' </summary>
    Public Shadows Property ShowIDs() As Boolean
        Get
            Return _ShowIDs
        End Get
        Set(ByVal Value As Boolean)
            _ShowIDs = Value
            MyBase.Refresh(True)
        End Set
    End Property

    ''' <summary>
    ''' Only the 22-pixel strip along the bottom is invalidated, because that is the only place the
    ''' mouse position is painted.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)

        MyBase.OnMouseMove(e)
        _MouseLoc = PixelCoordToGisPoint(e.Location)
        Me.Invalidate(New Rectangle(0, Me.ClientRectangle.Height - 22, Me.ClientRectangle.Width, 22))

    End Sub
    ''' <summary>
    ''' The base paint runs inside Try so that a rendering failure shows its message, and any inner
    ''' message, centred in black instead of propagating; the coordinate strip is still drawn
    ''' afterwards.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Try
            MyBase.OnPaint(e)
        Catch ex As Exception
            Dim err As String = ex.Message
            If ex.InnerException IsNot Nothing AndAlso String.IsNullOrEmpty(ex.InnerException.Message) = False Then
                err &= vbCrLf & vbCrLf & "Inner Exception: " & ex.InnerException.Message
            End If
            Using sb As New SolidBrush(Color.Black)
                Using sf As New StringFormat
                    sf.Alignment = StringAlignment.Center
                    sf.LineAlignment = StringAlignment.Center
                    e.Graphics.DrawString(err, Me.Font, sb, Me.ClientRectangle, sf)
                End Using
            End Using
        End Try

        ' A zero-sized client area would give the gradient brush an empty rectangle, so painting
        ' stops here.
        If Me.ClientRectangle.Width <= 0 OrElse Me.ClientRectangle.Height <= 0 Then Return
        Dim RectangularInfoArea As New RectangleF(0, Me.ClientRectangle.Height - 22, Me.ClientRectangle.Width, 22)

        Dim LinearGB As New Drawing2D.LinearGradientBrush(RectangularInfoArea, _
                                                          Color.FromArgb(50, Color.Black), _
                                                          Color.FromArgb(100, Color.Black), _
                                                          Drawing2D.LinearGradientMode.Horizontal)
        e.Graphics.FillRectangle(LinearGB, RectangularInfoArea)
        LinearGB.Dispose()

        Dim Minutes As Integer
        Dim Seconds As Double

        ' Minutes are the fractional degrees times 60, rounded to 3 decimals before truncation so
        ' that values like 44.9999999 count as 45. Example: 45.7625 gives a fraction of 0.7625,
        ' then 45.75 minutes, then minutes 45 and seconds 45.00, shown as 45°45'45.00"N. Zero or
        ' negative latitude shows S.
        Minutes = Int(Math.Round(((Math.Abs(_MouseLoc.Y) - Int(Math.Abs(_MouseLoc.Y))) * 60), 3))
        Seconds = ((Math.Abs(_MouseLoc.Y) - Int(Math.Abs(_MouseLoc.Y))) * 60 - Minutes) * 60
        Dim MouseGISY As String = Int(Math.Abs(_MouseLoc.Y)) & "°" & Format(Minutes, "00") & "'" & Format(Seconds, "00.00") & """" & IIf(Math.Sign(_MouseLoc.Y) > 0, "N", "S")
        ' Same conversion for longitude; zero or negative longitude shows W.
        Minutes = Int(Math.Round(((Math.Abs(_MouseLoc.X) - Int(Math.Abs(_MouseLoc.X))) * 60), 3))
        Seconds = ((Math.Abs(_MouseLoc.X) - Int(Math.Abs(_MouseLoc.X))) * 60 - Minutes) * 60
        Dim MouseGISX As String = Int(Math.Abs(_MouseLoc.X)) & "°" & Format(Minutes, "00") & "'" & Format(Seconds, "00.00") & """" & IIf(Math.Sign(_MouseLoc.X) > 0, "E", "W")

        Dim TextSolidBrush As New SolidBrush(Color.Black)
        Dim TextSolidBrush2 As New SolidBrush(Color.White)
        Dim InfoFont As New Font("Microsoft Sans Serif", 8)

        ' The attribution text appears only while the base map holds at least one shapefile.
        If MyBase.ShapeFileCount <> 0 Then
            e.Graphics.DrawString("© OpenStreetMap contributors", InfoFont, TextSolidBrush2, 6, Me.Height - 18)
        End If


        ' Each string is drawn twice, first in black one pixel right and down, then in white on
        ' top, so it gets a shadow that reads on both light and dark map areas.
        e.Graphics.DrawString(MouseGISY, InfoFont, TextSolidBrush, Me.Width - 160, Me.Height - 17)
        e.Graphics.DrawString(MouseGISX, InfoFont, TextSolidBrush, Me.Width - 80, Me.Height - 17)

        e.Graphics.DrawString(MouseGISY, InfoFont, TextSolidBrush2, Me.Width - 161, Me.Height - 18)
        e.Graphics.DrawString(MouseGISX, InfoFont, TextSolidBrush2, Me.Width - 81, Me.Height - 18)

        InfoFont.Dispose()
        TextSolidBrush2.Dispose()
        TextSolidBrush.Dispose()

    End Sub

    ''' <summary>
    ''' Overlays are drawn onto the base screenBuf after the base render, and their order sets the
    ''' stacking: connecting line, line of view, remote icon, remote track, local track, local icon,
    ''' then other points. Nothing is overlaid while LocPoint is Nothing.
    ''' </summary>
    Protected Overrides Sub RenderShapefiles()

        MyBase.RenderShapefiles()
        ' Creates a client-sized buffer if the base render left none.
        If screenBuf Is Nothing Then screenBuf = New Bitmap(ClientSize.Width, ClientSize.Height)
        Dim g As Graphics = Graphics.FromImage(screenBuf)

        If Not _LocPoint Is Nothing Then

            'draw line between local location and remote location
            Dim LocPixelCoord As Point = GisPointToPixelCoord(_LocPoint.Lon, _LocPoint.Lat)
            Dim LOVPen As New Pen(Color.FromArgb(160, Color.Black), 1)
            If _DrawLocalRemoteLine AndAlso _RemPoint IsNot Nothing Then
                Dim RemPixelCoord As Point = GisPointToPixelCoord(RemPoint.Lon, RemPoint.Lat)
                g.DrawLine(LOVPen, LocPixelCoord, RemPixelCoord)
            End If
            ' Recomputes the line-of-view points for the current view before DrawLOV reads them.
            CalcLocToRemLinePoints()

            If DrawLineOfView Then
                DrawLOV(g)
            End If

#Region "Draw Remote Point"
            If _RemPoint IsNot Nothing Then DrawRemotePoint(g)
#End Region

#Region "Draw Remote Persistence"
            If _DrawRemoteTrackPersistence = True Then
                DrawRemotePersistence(g)
            End If


#End Region

#Region "Draw Local Persistence"
            If _DrawLocalTrackPersistence = True Then
                DrawLocalPersistence(g)
            End If
#End Region

            LOVPen.Dispose()

#Region "Draw Local Point"
            DrawLocPoint(g)
#End Region

            DrawOtherPoints(g)

        End If
        g.Dispose()

    End Sub
    ''' <summary>
    ''' Shifts the remote track one slot toward the end, dropping the oldest sample at the last
    ''' index, then decides what slot 0 holds. Each change costs one copy per slot.
    ''' </summary>
    Private Sub _RemPoint_LatLonChanging() Handles _RemPoint.LatLonChanging
        If _DrawRemoteTrackPersistence Then
            For i As Integer = RemotePersistencePoints.Length - 1 To 1 Step -1
                RemotePersistencePoints(i) = RemotePersistencePoints(i - 1)
            Next
            ' After the shift, slot 0 still holds the previous head. A new sample is stored only
            ' when latitude or longitude differs from it. When both are equal, the head is
            ' zeroed so the same position is not kept twice.
            If Not _RemPoint.Lat = RemotePersistencePoints(0).Latitude Or Not _RemPoint.Lon = RemotePersistencePoints(0).Longitude Then
                RemotePersistencePoints(0).Latitude = _RemPoint.Lat
                RemotePersistencePoints(0).Longitude = _RemPoint.Lon
            ElseIf _RemPoint.Lat = RemotePersistencePoints(0).Latitude And _RemPoint.Lon = RemotePersistencePoints(0).Longitude Then
                RemotePersistencePoints(0).Latitude = 0
                RemotePersistencePoints(0).Longitude = 0
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same shift for the local track buffer.
    ''' </summary>
    Private Sub _LocPoint_LatLonChanging() Handles _LocPoint.LatLonChanging
        If _DrawLocalTrackPersistence Then
            For i As Integer = LocalPersistencePoints.Length - 1 To 1 Step -1
                LocalPersistencePoints(i) = LocalPersistencePoints(i - 1)
            Next
            ' Same rule as the remote track: either coordinate must differ from the previous head,
            ' and an exact repeat is zeroed.
            If Not _LocPoint.Lat = LocalPersistencePoints(0).Latitude Or Not _LocPoint.Lon = LocalPersistencePoints(0).Longitude Then
                LocalPersistencePoints(0).Latitude = _LocPoint.Lat
                LocalPersistencePoints(0).Longitude = _LocPoint.Lon
            ElseIf _LocPoint.Lat = LocalPersistencePoints(0).Latitude And _LocPoint.Lon = LocalPersistencePoints(0).Longitude Then
                LocalPersistencePoints(0).Latitude = 0
                LocalPersistencePoints(0).Longitude = 0
            End If

        End If

    End Sub
    ''' <summary>
    ''' The Changed handlers recompute the line points from the new positions before re-rendering.
    ''' </summary>
    Private Sub _RemPoint_LatLonChanged() Handles _RemPoint.LatLonChanged
        CalcLocToRemLinePoints()
        MyBase.Refresh(True)
    End Sub
    Private Sub _LocPoint_LatLonChanged() Handles _LocPoint.LatLonChanged
        CalcLocToRemLinePoints()
        MyBase.Refresh(True)
    End Sub
    ''' <summary>
    ''' Raised by DirectionLine when its angle changes; the points depend on it.
    ''' </summary>
    Private Sub _LineOfView_AngleChanged() Handles _LineOfView.AngleChanged
        CalcLocToRemLinePoints()
        MyBase.Refresh(True)
    End Sub
    ''' <summary>
    ''' Raised by DirectionLine when its type changes, which switches the distance source used by
    ''' CalcLocToRemLinePoints.
    ''' </summary>
    Private Sub _LineOfView_LineTypeChanged() Handles _LineOfView.LineTypeChanged
        CalcLocToRemLinePoints()
        MyBase.Refresh(True)
    End Sub
    Private Sub _OtherPoints_PointLatLonChanged() Handles _OtherPoints.PointLatLonChanged
        MyBase.Refresh(True)
    End Sub
    Private Sub _OtherPoints_OtherPointRemoved() Handles _OtherPoints.OtherPointRemoved
        MyBase.Refresh(True)
    End Sub
    ''' <summary>
    ''' The line-of-view points are cached in pixel coordinates, so every zoom, pan or resize must
    ''' recompute them.
    ''' </summary>
    Protected Overrides Sub OnZoomLevelChanged()
        MyBase.OnZoomLevelChanged()
        CalcLocToRemLinePoints()
    End Sub
    Protected Overrides Sub OnPanChanged()
        MyBase.OnPanChanged()
        CalcLocToRemLinePoints()
    End Sub
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        CalcLocToRemLinePoints()
    End Sub

#Region "Mercator Projection"
    Private Function DegToRad(ByVal aDegrees As Double) As Double
        Return aDegrees * Math.PI / 180
    End Function
    ''' <summary>
    ''' Gives the Mercator y value ln(tan φ + sec φ) for a latitude in degrees; for example, 45°
    ''' gives ln(1 + 1.41421) ≈ 0.88137.
    ''' </summary>
    Private Function ProjectF(ByVal aLatitude As Double) As Double
        aLatitude = DegToRad(aLatitude)
        Return Math.Log(Math.Tan(aLatitude) + 1 / Math.Cos(aLatitude))
    End Function
    ''' <summary>
    ''' Inverse of ProjectF: atan(sinh m) converted to degrees, so 0.88137 returns about 45°.
    ''' </summary>
    Private Function ProjectMercatorToLatitude(ByVal aMercator As Double) As Double
        Return (180 / Math.PI) * Math.Atan((Math.Exp(aMercator) - Math.Exp(-aMercator)) / 2)
    End Function
#End Region

    ''' <summary>
    ''' Fills DirectionLine.Points with screen positions along a great circle that starts at the
    ''' local point on the line's bearing. Point 0 is the local point, and the rest are spaced
    ''' evenly up to KmLength for ToRemotePoint or up to the view diagonal otherwise. Nothing
    ''' changes while LocPoint is Nothing, or when the type is ToRemotePoint and KmLength is 0.
    ''' </summary>
    Private Sub CalcLocToRemLinePoints()
        If Not _LocPoint Is Nothing Then
            If _LineOfView.LineType <> DirectionLine.DirectionLineType.ToRemotePoint OrElse _LineOfView.KmLength <> Nothing Then 'Calculate Point


                Dim ScreenLocPoint As Point = GisPointToPixelCoord(_LocPoint.Lon, _LocPoint.Lat)

                Dim latLoc As Double = _LocPoint.Lat / 180 * Math.PI
                Dim lonLoc As Double = _LocPoint.Lon / 180 * Math.PI

                'lat is the current lat in radian
                'lon is the current lon in radian
                Dim lat As Double
                Dim lon As Double

                'latR is the current lat but in degrees
                'lonR is the current lon but in degrees
                Dim latR As Double

                ' Bearing in radians, measured clockwise from north, as the sin and cos roles in
                ' the formulas below show.
                Dim angle As Double = _LineOfView.Angle / 180 * Math.PI

                Dim distance As Double
                If _LineOfView.LineType = DirectionLine.DirectionLineType.ToRemotePoint Then
                    distance = _LineOfView.KmLength
                Else
                    distance = GetDiagonalKmDistance()
                End If

                ' Five points make four equal segments; for example, a distance of 20 km gives
                ' kmDist 5 and samples at 5, 10, 15 and 20 km into points 1 to 4.
                Dim kmDist As Double = distance / (_LineOfView.Points.Length - 1)

                'Calculating points / line segments
                Dim i As Integer = 1
                If distance > 0 AndAlso kmDist > 0 Then
                    _LineOfView.Points(0) = ScreenLocPoint
                    For d As Double = kmDist To distance Step kmDist

                        ' Destination point on a sphere from the start latitude, the bearing and
                        ' the angular distance d/R. Example: start 0,0, bearing 90°, d 100 km
                        ' gives d/R ≈ 0.015692, so the latitude stays 0 and the longitude becomes
                        ' 0.015692 rad ≈ 0.8991°.
                        lat = Math.Asin(Math.Sin(latLoc) * Math.Cos(d / EARTH_RADIUS) + _
                                        Math.Cos(latLoc) * Math.Sin(d / EARTH_RADIUS) * Math.Cos(angle))

                        'ATAN2(Math.Sin(angle)*Math.Sin(d/6372.795)*Math.cos(Lat1), Math.cos(d/6372.795)-Math.sin(lat1) * Math.sin(lat))
                        lon = lonLoc + Math.Atan2(Math.Sin(angle) * Math.Sin((d / EARTH_RADIUS)) * Math.Cos(latLoc), Math.Cos(d / EARTH_RADIUS) - Math.Sin(latLoc) * Math.Sin(lat))

                        latR = lat / Math.PI * 180
                        Dim lonR As Double = lon / Math.PI * 180

                        _LineOfView.Points(i) = New Point(GisPointToPixelCoord(lonR, latR))
                        i += 1
                    Next

                    ' For ToRemotePoint, if the last computed point lands more than 8 pixels from
                    ' the remote icon on either axis, it is recomputed on the same bearing at the
                    ' view diagonal distance instead.
                    If _LineOfView.LineType = DirectionLine.DirectionLineType.ToRemotePoint Then

                        Dim p1 As Point = _LineOfView.Points(_LineOfView.Points.Length - 1)
                        Dim p2 As Point = GisPointToPixelCoord(_RemPoint.Lon, _RemPoint.Lat)

                        If Math.Abs(p1.X - p2.X) > 8 OrElse Math.Abs(p1.Y - p2.Y) > 8 Then

                            Dim d As Double = GetDiagonalKmDistance()

                            lat = Math.Asin(Math.Sin(latLoc) * Math.Cos(d / EARTH_RADIUS) + _
                                                                    Math.Cos(latLoc) * Math.Sin(d / EARTH_RADIUS) * Math.Cos(angle))

                            'ATAN2(Math.Sin(angle)*Math.Sin(d/6372.795)*Math.cos(Lat1), Math.cos(d/6372.795)-Math.sin(lat1) * Math.sin(lat))
                            lon = lonLoc + Math.Atan2(Math.Sin(angle) * Math.Sin((d / EARTH_RADIUS)) * Math.Cos(latLoc), Math.Cos(d / EARTH_RADIUS) - Math.Sin(latLoc) * Math.Sin(lat))

                            latR = lat / Math.PI * 180
                            Dim lonR As Double = lon / Math.PI * 180

                            _LineOfView.Points(_LineOfView.Points.Length - 1) = New Point(GisPointToPixelCoord(lonR, latR))

                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the straight-line distance in km between the map positions of the control's top-left
    ''' and bottom-right pixels; it serves as the line length when the line should run past the
    ''' view.
    ''' </summary>
    Private Function GetDiagonalKmDistance() As Double

        'Get dist between view corners (points on sphere)
        'screen diag in km >> view >> gis corners

        'http://gis.stackexchange.com/questions/77845/calculating-view-radius-based-on-zoomlvl-and-coordinates-map-lat-long
        'start https://en.m.wikipedia.org/wiki/Great-circle_distance (central angle)
        'and solve for dist with law of haversines: https://en.m.wikipedia.org/wiki/Law_of_haversines

        Dim GisBottomRight As PointD = PixelCoordToGisPoint(Width, Height)
        Dim GisBottomRight_X_Rad As Double = GisBottomRight.X / 180 * Math.PI
        Dim GisBottomRight_Y_Rad As Double = GisBottomRight.Y / 180 * Math.PI

        Dim GisUpperLeft As PointD = PixelCoordToGisPoint(0, 0)
        Dim GisUpperLeft_X_Rad As Double = GisUpperLeft.X / 180 * Math.PI
        Dim GisUpperLeft_Y_Rad As Double = GisUpperLeft.Y / 180 * Math.PI

        Dim DeltaX As Double = GisUpperLeft_X_Rad - GisBottomRight_X_Rad

        ' Central angle between the two view corners, computed as atan2(sqrt(...), (...)), the
        ' Vincenty form of the great-circle angle. DeltaX is the longitude difference in radians.
        Dim CentralAngle As Double = Math.Atan2(Math.Sqrt(((Math.Cos(GisUpperLeft_Y_Rad) * Math.Sin(DeltaX)) ^ 2) + _
                                                         ((Math.Cos(GisBottomRight_Y_Rad) * Math.Sin(GisUpperLeft_Y_Rad) _
                                                         - Math.Sin(GisBottomRight_Y_Rad) * Math.Cos(GisUpperLeft_Y_Rad) * Math.Cos(DeltaX)) ^ 2)), _
                                                         (Math.Sin(GisBottomRight_Y_Rad) * Math.Sin(GisUpperLeft_Y_Rad) _
                                                         + Math.Cos(GisBottomRight_Y_Rad) * Math.Cos(GisUpperLeft_Y_Rad) * Math.Cos(DeltaX)))

        ' The chord length sqrt(2R²(1−cos θ)) equals 2R·sin(θ/2); for example, θ = 0.01 rad gives
        ' about 63.73 km.
        Return Math.Sqrt((2 * EARTH_RADIUS ^ 2) * (1 - Math.Cos(CentralAngle)))

    End Function
    ''' <summary>
    ''' Draws the remote image centred on its screen position, rotated by Direction degrees when
    ''' RemPointRotation is set, with a REM label below it when IDs are shown.
    ''' </summary>
    Private Sub DrawRemotePoint(ByVal g As Graphics)

        Dim ScreenRemPoint As Point = GisPointToPixelCoord(_RemPoint.Lon, _RemPoint.Lat)
        Dim ImageWidth As Integer = _RemPoint.Image.Image.Width
        Dim ImageHeight As Integer = _RemPoint.Image.Image.Height


        If RemPointRotation Then
            Dim Angle As Double = _RemPoint.Direction
            ' Rotation happens about the image centre inside a bitmap of the image's own size, so
            ' corners turned outside that size are cut off. The temporary bitmap, graphics and
            ' matrix are disposed after each draw.
            Dim bm As New Bitmap(_RemPoint.Image.Image.Width, _RemPoint.Image.Image.Height)
            Dim gr_dest As Graphics = Graphics.FromImage(bm)

            Dim tmat As New Drawing2D.Matrix
            tmat.RotateAt(Angle, New Point(CInt(ImageWidth / 2), CInt(ImageHeight / 2)))

            gr_dest.Transform = tmat

            gr_dest.DrawImage(_RemPoint.Image.Image, 0, 0, bm.Width, bm.Height)

            g.DrawImage(bm, ScreenRemPoint.X - CInt(ImageWidth / 2), _
                ScreenRemPoint.Y - CInt(ImageHeight / 2), ImageWidth, ImageHeight)
            gr_dest.Dispose()
            tmat.Dispose()
            bm.Dispose()
        Else
            g.DrawImage(_RemPoint.Image.Image, ScreenRemPoint.X - CInt(ImageWidth / 2), ScreenRemPoint.Y - CInt(ImageHeight / 2), ImageWidth, ImageHeight)
        End If

        If _ShowIDs Then
            ' The label's top centre sits on the bottom edge of the icon.
            DrawId(g, New Point(ScreenRemPoint.X, CInt(ScreenRemPoint.Y + ImageHeight / 2)), "REM")
        End If

    End Sub

    ''' <summary>
    ''' Same drawing as DrawRemotePoint for the local point, using LocPointRotation and a LOC label.
    ''' </summary>
    Private Sub DrawLocPoint(ByVal g As Graphics)

        Dim ScreenLocPoint As Point = GisPointToPixelCoord(_LocPoint.Lon, _LocPoint.Lat)
        Dim ImageWidth As Integer = _LocPoint.Image.Image.Width
        Dim ImageHeight As Integer = _LocPoint.Image.Image.Height
        If LocPointRotation Then
            Dim Angle As Double = _LocPoint.Direction
            Dim bm As New Bitmap(_LocPoint.Image.Image.Width, _LocPoint.Image.Image.Height)
            Dim gr_dest As Graphics = Graphics.FromImage(bm)
            Dim tmat As New Drawing2D.Matrix
            tmat.RotateAt(Angle, New Point(CInt(ImageWidth / 2), CInt(ImageHeight / 2)))
            gr_dest.Transform = tmat
            gr_dest.DrawImage(_LocPoint.Image.Image, 0, 0, bm.Width, bm.Height)

            g.DrawImage(bm, ScreenLocPoint.X - CInt(ImageWidth / 2), _
                ScreenLocPoint.Y - CInt(ImageHeight / 2), ImageWidth, ImageHeight)
            gr_dest.Dispose()
            tmat.Dispose()
            bm.Dispose()

        Else
            g.DrawImage(_LocPoint.Image.Image, ScreenLocPoint.X - CInt(ImageWidth / 2), ScreenLocPoint.Y - CInt(ImageHeight / 2), ImageWidth, ImageHeight)
        End If

        If _ShowIDs Then
            DrawId(g, New Point(ScreenLocPoint.X, CInt(ScreenLocPoint.Y + ImageHeight / 2)), "LOC")
        End If

    End Sub

    ''' <summary>
    ''' Draws one persistence mark for each remote slot that passes the filter below.
    ''' </summary>
    Private Sub DrawRemotePersistence(ByVal g As Graphics)

        For i As Integer = 0 To RemotePersistencePoints.Length - 1
            ' A zero coordinate pair marks an empty slot. Entries at the current position are skipped
            ' so the track mark is not drawn under the icon.
            If Not (RemotePersistencePoints(i).Latitude = 0 And RemotePersistencePoints(i).Longitude = 0) _
                And Not (RemotePersistencePoints(i).Latitude = _RemPoint.Lat And RemotePersistencePoints(i).Longitude = _RemPoint.Lon) Then
                DrawPersistencePoint(g, RemotePersistencePoints(i))
            End If
        Next

    End Sub
    Private Sub DrawLocalPersistence(ByVal g As Graphics)

        For i As Integer = 0 To LocalPersistencePoints.Length - 1
            ' A local entry is drawn only when neither coordinate is zero and neither matches the
            ' corresponding coordinate of the current local position, with each condition tested
            ' on its own.
            If Not LocalPersistencePoints(i).Latitude = 0 And Not LocalPersistencePoints(i).Longitude = 0 _
            And Not LocalPersistencePoints(i).Latitude = _LocPoint.Lat And Not LocalPersistencePoints(i).Longitude = _LocPoint.Lon Then

                DrawPersistencePoint(g, LocalPersistencePoints(i))

            End If
        Next

    End Sub
    ''' <summary>
    ''' Centres the 16x16 persistence resource on the sample's screen position.
    ''' </summary>
    Private Sub DrawPersistencePoint(ByVal g As Graphics, ByVal Point As LatLongCoordinate)
        Dim ScreenPoint As Point = GisPointToPixelCoord(Point.Longitude, Point.Latitude)
        g.DrawImage(My.Resources.persistence, ScreenPoint.X - 8, ScreenPoint.Y - 8, 16, 16)
    End Sub

    ''' <summary>
    ''' Every entry in OtherPoints uses the same motorcycle resource centred on its position, with
    ''' the entry's Id as its label.
    ''' </summary>
    Private Sub DrawOtherPoints(ByVal g As Graphics)

        Dim Point As Point
        Dim Motorcycle As Image = My.Resources.motorcycle
        Using SolidBrush As New SolidBrush(Color.FromArgb(180, Color.LightYellow))

            For Each o As OtherPoint In _OtherPoints

                Point = GisPointToPixelCoord(o.Lon, o.Lat)

                g.DrawImage(Motorcycle, Point.X - CInt(Motorcycle.Width / 2), Point.Y - CInt(Motorcycle.Height / 2), Motorcycle.Width, Motorcycle.Height)
                If ShowIDs Then
                    DrawId(g, New Point(Point.X, CInt(Point.Y + Motorcycle.Height / 2)), CStr(o.Id))
                End If

            Next

        End Using

    End Sub

    ''' <summary>
    ''' Draws a cardinal spline through the five cached points, which hold whatever the last
    ''' CalcLocToRemLinePoints left and all sit at 0,0 before the first calculation.
    ''' </summary>
    Private Sub DrawLOV(ByVal g As Graphics)

        If Not _LineOfView Is Nothing Then
            Using LinePen As New Pen(_LineOfView.LineColor)
                g.DrawCurve(LinePen, _LineOfView.Points)
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Draws a small label whose top-edge centre is TopCenterPoint. The box is the text width plus
    ''' 4 pixels, the background and border are inset 2 pixels on each side, and the text is centred
    ''' in the full box.
    ''' </summary>
    Private Sub DrawId(ByVal g As Graphics, ByVal TopCenterPoint As Point, ByVal Id As String)

        ' Once cached, the label font does not follow later changes to the control's Font.
        If IdFont Is Nothing Then IdFont = New Font(Font.FontFamily, Font.Size - 1)

        Dim rWidth As Integer = CInt(g.MeasureString(Id, IdFont).Width + 4)
        Dim rHeight As Integer = IdFont.Height
        Dim rect As New Rectangle(CInt(TopCenterPoint.X - (rWidth / 2)), TopCenterPoint.Y, rWidth, rHeight)
        Dim rectInner As New Rectangle(CInt(TopCenterPoint.X - (rWidth / 2) + 2), TopCenterPoint.Y, rWidth - 4, rHeight - 1)

        Using sb As SolidBrush = New SolidBrush(Color.FromArgb(200, Color.FromArgb(255, 255, 225)))
            g.FillRectangle(sb, rectInner)
        End Using

        Using Pen As New Pen(Color.FromArgb(140, 140, 120))
            g.DrawRectangle(Pen, rectInner)
        End Using

        Using sf As New StringFormat
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center

            Using fgSB As SolidBrush = New SolidBrush(Color.FromArgb(30, 30, 30))
                g.DrawString(Id, IdFont, fgSB, rect, sf)
            End Using

        End Using
    End Sub

#Region "Sub Classes"
    ''' <summary>
    ''' Holds the settings and cached screen points of the line drawn from the local point.
    ''' GisControl creates its instance with itself as parent and reads Points when drawing.
    ''' </summary>
    Public Class DirectionLine
        Private parent As GisControl
        Protected Friend Sub New(ByVal parent As GisControl)
            Me.parent = parent
        End Sub

        Public Enum DirectionLineType
            ToRemotePoint = 0
            ToInfinite = 1
        End Enum

        Private _Angle As Double
        Private _KmLength As Double
        ''' <summary>
        ''' Upper bound 4 gives five points, so CalcLocToRemLinePoints splits the distance into four
        ''' segments.
        ''' </summary>
        Private _Points(4) As Point
        Private _LineType As DirectionLineType
        Private _LineColor As Color = Color.Black
        Public Event LineTypeChanged()
        Public Event AngleChanged()
        ''' <summary>
        ''' Only a real change raises AngleChanged, which recomputes the points and refreshes, and
        ''' invalidates the parent.
        ''' </summary>
        Public Property Angle() As Double
            Get
                Return _Angle
            End Get
            Set(ByVal Value As Double)
                Dim redraw As Boolean = False
                If Value <> _Angle Then redraw = True
                _Angle = Value
                If redraw Then
                    RaiseEvent AngleChanged()
                    parent.Invalidate()
                End If
            End Set
        End Property
        ''' <summary>
        ''' Setting the length raises no event, so the points pick it up at the next recalculation
        ''' from a render, pan, zoom, resize or point move. In ToRemotePoint mode, a value of 0
        ''' stops recalculation.
        ''' </summary>
        Public Property KmLength() As Double
            Get
                Return _KmLength
            End Get
            Set(ByVal Value As Double)
                _KmLength = Value
            End Set
        End Property
        Public ReadOnly Property Points() As Point()
            Get
                Return _Points
            End Get
        End Property
        ''' <summary>
        ''' Raises LineTypeChanged only on a real change; unlike Angle it does not invalidate the
        ''' parent itself and relies on the handler's refresh.
        ''' </summary>
        Public Property LineType() As DirectionLineType
            Get
                Return _LineType
            End Get
            Set(ByVal Value As DirectionLineType)
                Dim redraw As Boolean = False
                If Value <> _LineType Then redraw = True
                _LineType = Value
                If redraw Then
                    RaiseEvent LineTypeChanged()
                End If
            End Set
        End Property
        ''' <summary>
        ''' No event is raised, so the new colour appears at the next render.
        ''' </summary>
        Public Property LineColor() As Color
            Get
                Return _LineColor
            End Get
            Set(ByVal Value As Color)
                _LineColor = Value

            End Set
        End Property
    End Class
#End Region

End Class
