' Stands in for the outside GIS library's EGIS.Controls namespace (not served by any registry): SFMap,
' a map control that draws the shapefiles of EGIS.ShapeFileLib, pans with the mouse and zooms with
' the wheel. Only the members that the program calls are here.
Imports EGIS.ShapeFileLib

Namespace EGIS.Controls

    Public Enum PanSelectMode
        None
        Left
        Right
    End Enum

    ''' <summary>
    ''' ZoomLevel is in pixels per degree of longitude; CentrePoint2D is the longitude/latitude at the
    ''' centre of the control. With UseMercatorProjection latitudes are drawn on the Mercator scale.
    ''' </summary>
    Public Class SFMap
        Inherits Control

        Private _ShapeFiles As New List(Of ShapeFile)
        Private _CentrePoint2D As PointD
        Private _ZoomLevel As Double = 1
        Private _MinZoomLevel As Double = 0.001
        Private _MaxZoomLevel As Double = 100000
        Private _Dirty As Boolean = True
        Private _DragStart As Point?
        Private _DragOffset As Point
        ''' <summary>The rendered map, drawn on every paint.</summary>
        Protected screenBuf As Bitmap

        Public Event PanChanged As EventHandler
        Public Event ZoomLevelChanging As EventHandler
        Public Event ZoomLevelChanged As EventHandler
        Public Event MinZoomLevelChanged As EventHandler
        Public Event MaxZoomLevelChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

#Region "Properties"
        Public Property MapBackColor As Color = SystemColors.Control
        Public Property PanSelectMode As PanSelectMode = PanSelectMode.Left
        Public Property RenderQuality As RenderQuality = RenderQuality.Medium
        Public Property ShowBorder As Boolean
        Public Property UseMercatorProjection As Boolean
        ''' <summary>Shapefiles whose Layer is above this are not drawn.</summary>
        Public Property MaxLayerRendering As Integer = Integer.MaxValue

        Public Property CentrePoint2D As PointD
            Get
                Return _CentrePoint2D
            End Get
            Set(ByVal value As PointD)
                _CentrePoint2D = value
                OnPanChanged()
                Refresh(True)
            End Set
        End Property

        Public Property ZoomLevel As Double
            Get
                Return _ZoomLevel
            End Get
            Set(ByVal value As Double)
                If value <= 0 OrElse value = _ZoomLevel Then Return
                _ZoomLevel = value
                RaiseEvent ZoomLevelChanging(Me, EventArgs.Empty)
                OnZoomLevelChanged()
                Refresh(True)
            End Set
        End Property

        Public Property MinZoomLevel As Double
            Get
                Return _MinZoomLevel
            End Get
            Set(ByVal value As Double)
                _MinZoomLevel = value
                RaiseEvent MinZoomLevelChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property MaxZoomLevel As Double
            Get
                Return _MaxZoomLevel
            End Get
            Set(ByVal value As Double)
                _MaxZoomLevel = value
                RaiseEvent MaxZoomLevelChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The longitude/latitude box that the control shows.</summary>
        Public ReadOnly Property VisibleExtent As RectangleD
            Get
                Dim tl As PointD = PixelCoordToGisPoint(0, 0)
                Dim br As PointD = PixelCoordToGisPoint(ClientSize.Width, ClientSize.Height)
                Return RectangleD.FromLTRB(tl.X, br.Y, br.X, tl.Y)
            End Get
        End Property

        Public ReadOnly Property ShapeFiles As ShapeFile()
            Get
                Return _ShapeFiles.ToArray()
            End Get
        End Property

        Public ReadOnly Property ShapeFileCount As Integer
            Get
                Return _ShapeFiles.Count
            End Get
        End Property
#End Region

#Region "Shapefiles"
        ''' <summary>Opens a shapefile labelled by labelFieldName without adding it to the map.</summary>
        Public Function OpenShapeFile(ByVal path As String, ByVal name As String, ByVal labelFieldName As String) As ShapeFile
            Dim sf As New ShapeFile(path)
            sf.Name = name
            sf.RenderSettings.FieldName = labelFieldName
            Return sf
        End Function

        Public Sub AddShapeFile(ByVal sf As ShapeFile)
            If sf Is Nothing OrElse _ShapeFiles.Contains(sf) Then Return
            _ShapeFiles.Add(sf)
            _Dirty = True
        End Sub

        Public Sub RemoveShapeFile(ByVal sf As ShapeFile)
            If _ShapeFiles.Remove(sf) Then _Dirty = True
        End Sub

        Public Sub ClearShapeFiles()
            _ShapeFiles.Clear()
            Refresh(True)
        End Sub

        Private Shared Function PathKey(ByVal path As String) As String
            path = path.Replace("/"c, "\"c)
            If path.EndsWith(".shp", StringComparison.OrdinalIgnoreCase) Then path = path.Substring(0, path.Length - 4)
            Return path.ToLowerInvariant()
        End Function

        ''' <summary>Index of the shapefile opened from path (with or without .shp), or -1.</summary>
        Public Function IndexOfShapeFileByPath(ByVal path As String) As Integer
            Dim key As String = PathKey(path)
            Return _ShapeFiles.FindIndex(Function(sf) PathKey(sf.FilePath) = key)
        End Function

        Public Function FindShapeFileBypath(ByVal path As String) As ShapeFile
            Dim i As Integer = IndexOfShapeFileByPath(path)
            Return If(i < 0, Nothing, _ShapeFiles(i))
        End Function
#End Region

#Region "Coordinates"
        Private Function ProjectY(ByVal lat As Double) As Double
            If Not UseMercatorProjection Then Return lat
            lat = Math.Max(-85, Math.Min(85, lat)) * Math.PI / 180
            Return Math.Log(Math.Tan(Math.PI / 4 + lat / 2)) * 180 / Math.PI
        End Function

        Private Function UnprojectY(ByVal y As Double) As Double
            If Not UseMercatorProjection Then Return y
            Return (2 * Math.Atan(Math.Exp(y * Math.PI / 180)) - Math.PI / 2) * 180 / Math.PI
        End Function

        Private Function ToPixel(ByVal p As PointD) As PointF
            Return New PointF(CSng((p.X - _CentrePoint2D.X) * _ZoomLevel + ClientSize.Width / 2), _
                              CSng(ClientSize.Height / 2 - (ProjectY(p.Y) - ProjectY(_CentrePoint2D.Y)) * _ZoomLevel))
        End Function

        Public Function GisPointToPixelCoord(ByVal x As Double, ByVal y As Double) As Point
            Return Point.Round(ToPixel(New PointD(x, y)))
        End Function

        Public Function PixelCoordToGisPoint(ByVal x As Integer, ByVal y As Integer) As PointD
            Return New PointD((x - ClientSize.Width / 2) / _ZoomLevel + _CentrePoint2D.X, _
                              UnprojectY(ProjectY(_CentrePoint2D.Y) - (y - ClientSize.Height / 2) / _ZoomLevel))
        End Function

        Public Function PixelCoordToGisPoint(ByVal pt As Point) As PointD
            Return PixelCoordToGisPoint(pt.X, pt.Y)
        End Function
#End Region

#Region "Rendering"
        ''' <summary>With True the map is rendered again before it is repainted.</summary>
        Public Overloads Sub Refresh(ByVal fullRefresh As Boolean)
            If fullRefresh Then _Dirty = True
            Invalidate()
        End Sub

        ''' <summary>Draws the shapefiles, by Layer, into screenBuf.</summary>
        Protected Overridable Sub RenderShapefiles()
            Dim w As Integer = Math.Max(1, ClientSize.Width), h As Integer = Math.Max(1, ClientSize.Height)
            If screenBuf Is Nothing OrElse screenBuf.Width <> w OrElse screenBuf.Height <> h Then
                If screenBuf IsNot Nothing Then screenBuf.Dispose()
                screenBuf = New Bitmap(w, h)
            End If
            _Dirty = False
            Using g As Graphics = Graphics.FromImage(screenBuf)
                g.Clear(MapBackColor)
                g.SmoothingMode = If(RenderQuality = RenderQuality.Low, Drawing2D.SmoothingMode.None, Drawing2D.SmoothingMode.AntiAlias)
                Dim view As RectangleD = VisibleExtent
                For Each sf As ShapeFile In _ShapeFiles.OrderBy(Function(s) s.Layer)
                    If sf.Layer <= MaxLayerRendering Then sf.Render(g, view, _ZoomLevel, AddressOf ToPixel)
                Next
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If _Dirty OrElse screenBuf Is Nothing OrElse screenBuf.Size <> ClientSize Then RenderShapefiles()
            e.Graphics.Clear(MapBackColor)
            e.Graphics.DrawImageUnscaled(screenBuf, _DragOffset.X, _DragOffset.Y)
            If ShowBorder Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.Black, ButtonBorderStyle.Solid)
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            _Dirty = True
            MyBase.OnResize(e)
        End Sub

        Protected Overridable Sub OnZoomLevelChanged()
            RaiseEvent ZoomLevelChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnPanChanged()
            RaiseEvent PanChanged(Me, EventArgs.Empty)
        End Sub
#End Region

#Region "Mouse"
        Private Function IsPanButton(ByVal b As MouseButtons) As Boolean
            Return (PanSelectMode = PanSelectMode.Left AndAlso b = MouseButtons.Left) OrElse (PanSelectMode = PanSelectMode.Right AndAlso b = MouseButtons.Right)
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If IsPanButton(e.Button) Then _DragStart = e.Location
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _DragStart.HasValue Then
                _DragOffset = New Point(e.X - _DragStart.Value.X, e.Y - _DragStart.Value.Y)
                Invalidate()
            End If
        End Sub

        ''' <summary>A drag moves the centre by the dragged distance.</summary>
        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If Not _DragStart.HasValue Then Return
            Dim offset As Point = New Point(e.X - _DragStart.Value.X, e.Y - _DragStart.Value.Y)
            _DragStart = Nothing
            _DragOffset = Point.Empty
            If offset <> Point.Empty Then
                CentrePoint2D = PixelCoordToGisPoint(ClientSize.Width \ 2 - offset.X, ClientSize.Height \ 2 - offset.Y)
            Else
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim z As Double = If(e.Delta > 0, _ZoomLevel * 2, _ZoomLevel / 2)
            If z >= MinZoomLevel AndAlso z <= MaxZoomLevel Then ZoomLevel = z
        End Sub
#End Region

    End Class

End Namespace
