' Stands in for the outside GIS library's EGIS.ShapeFileLib namespace (not served by any registry):
' reads ESRI shapefiles (.shp geometry, .dbf attributes) and draws them for the map control in
' EGIS.Controls. Only the members that the program calls are here.
Imports System.IO

Namespace EGIS.ShapeFileLib

    <Serializable>
    Public Structure PointD
        Public X As Double
        Public Y As Double
        Public Sub New(ByVal x As Double, ByVal y As Double)
            Me.X = x
            Me.Y = y
        End Sub
    End Structure

    ''' <summary>Top is the smaller Y, so Top + Height is the larger one.</summary>
    <Serializable>
    Public Structure RectangleD
        Public Left As Double
        Public Top As Double
        Public Width As Double
        Public Height As Double
        Public Shared Function FromLTRB(ByVal l As Double, ByVal t As Double, ByVal r As Double, ByVal b As Double) As RectangleD
            Return New RectangleD With {.Left = l, .Top = t, .Width = r - l, .Height = b - t}
        End Function
        Public ReadOnly Property Right As Double
            Get
                Return Left + Width
            End Get
        End Property
        Public ReadOnly Property Bottom As Double
            Get
                Return Top + Height
            End Get
        End Property
        Public Function IntersectsWith(ByVal r As RectangleD) As Boolean
            Return r.Left <= Right AndAlso r.Right >= Left AndAlso r.Top <= Bottom AndAlso r.Bottom >= Top
        End Function
        Public Shared Widening Operator CType(ByVal r As RectangleD) As RectangleF
            Return New RectangleF(CSng(r.Left), CSng(r.Top), CSng(r.Width), CSng(r.Height))
        End Operator
    End Structure

    Public Structure LatLongCoordinate
        Public Latitude As Double
        Public Longitude As Double
    End Structure

    Public Enum RenderQuality
        Low
        Medium
        High
    End Enum

    Public Enum ShapeType
        NullShape = 0
        Point = 1
        PolyLine = 3
        Polygon = 5
        MultiPoint = 8
    End Enum

    ''' <summary>Reads a dBASE attribute table whole.</summary>
    Public Class DbfReader
        Private _Names As New List(Of String)
        Private _Records As New List(Of String())

        Public Sub New(ByVal path As String)
            If Not File.Exists(path) Then Return
            Dim data() As Byte = File.ReadAllBytes(path)
            Dim count As Integer = BitConverter.ToInt32(data, 4)
            Dim headerLength As Integer = BitConverter.ToUInt16(data, 8)
            Dim recordLength As Integer = BitConverter.ToUInt16(data, 10)
            Dim lengths As New List(Of Integer)
            Dim pos As Integer = 32
            While pos + 32 <= headerLength AndAlso data(pos) <> &HD
                _Names.Add(Text.Encoding.ASCII.GetString(data, pos, 11).TrimEnd(ChrW(0), " "c))
                lengths.Add(data(pos + 16))
                pos += 32
            End While
            For r As Integer = 0 To count - 1
                Dim start As Integer = headerLength + r * recordLength
                If start + recordLength > data.Length Then Exit For
                Dim values(lengths.Count - 1) As String
                Dim p As Integer = start + 1 ' deletion flag
                For f As Integer = 0 To lengths.Count - 1
                    values(f) = Text.Encoding.UTF8.GetString(data, p, lengths(f)).TrimEnd(ChrW(0), " "c).TrimStart(" "c)
                    p += lengths(f)
                Next
                _Records.Add(values)
            Next
        End Sub

        Public Function GetFieldNames() As String()
            Return _Names.ToArray()
        End Function

        Public ReadOnly Property RecordCount As Integer
            Get
                Return _Records.Count
            End Get
        End Property

        ''' <summary>The field's text, or Nothing when the record or field is missing.</summary>
        Public Function GetField(ByVal recordIndex As Integer, ByVal fieldName As String) As String
            Dim f As Integer = _Names.FindIndex(Function(n) String.Equals(n, fieldName, StringComparison.OrdinalIgnoreCase))
            If f < 0 OrElse recordIndex < 0 OrElse recordIndex >= _Records.Count Then Return Nothing
            Return _Records(recordIndex)(f)
        End Function
    End Class

    Public Class RenderSettings
        Public Property FillColor As Color = Color.FromArgb(252, 252, 252)
        Public Property OutlineColor As Color = Color.Gray
        Public Property FontColor As Color = Color.Black
        Public Property ShadowTextColor As Color = Color.Empty
        Public Property Font As Font = New Font(FontFamily.GenericSansSerif, 8.0!)
        ''' <summary>Attribute field whose value labels each record; empty draws no labels.</summary>
        Public Property FieldName As String = ""
        ''' <summary>Map zoom (pixels per degree) from which the layer is drawn.</summary>
        Public Property MinZoomLevel As Single = -1
        Public Property MinRenderLabelZoom As Single = -1
        ''' <summary>Line width in map units, so lines widen with zoom; 0 draws 1 px lines.</summary>
        Public Property PenWidthScale As Single = 0
        Public Property DbfReader As DbfReader
    End Class

    ''' <summary>
    ''' Limits the records drawn by the value of one attribute field. With no RecordName every record
    ''' shows. Otherwise a record shows when the zoom reaches MinZoomForAll, or when its value is one of
    ''' AllowedRecordValues and the zoom reaches that value's MinZoom. With ExitOnFirstRecordFiltered the
    ''' first matching entry decides alone.
    ''' </summary>
    Public Class Filter
        Public Property RecordName As String = ""
        Public Property ExitOnFirstRecordFiltered As Boolean
        Public Property MinZoomForAll As Single = Single.MaxValue
        Public ReadOnly Property AllowedRecordValues As New List(Of FieldValue)

        Public Class FieldValue
            Public Property Value As String
            Public Property MinZoom As Double
            Public Sub New(ByVal value As String, ByVal minZoom As Double)
                Me.Value = value
                Me.MinZoom = minZoom
            End Sub
        End Class

        Public Function IsShown(ByVal dbf As DbfReader, ByVal recordIndex As Integer, ByVal zoom As Double) As Boolean
            If String.IsNullOrEmpty(RecordName) OrElse zoom >= MinZoomForAll Then Return True
            Dim v As String = dbf.GetField(recordIndex, RecordName)
            For Each fv As FieldValue In AllowedRecordValues
                If fv.Value = v Then
                    If zoom >= fv.MinZoom Then Return True
                    If ExitOnFirstRecordFiltered Then Return False
                End If
            Next
            Return False
        End Function
    End Class

    Public Class ShapeFile
        Private _Extent As RectangleD
        Private _Bounds As New List(Of RectangleD)
        Private _Parts As New List(Of PointD()())

        Public Property Name As String
        ''' <summary>Path of the .shp without its extension.</summary>
        Public ReadOnly Property FilePath As String
        Public Property Layer As Integer
        Public ReadOnly Property ShapeType As ShapeType
        Public ReadOnly Property RenderSettings As New RenderSettings
        Public ReadOnly Property ShowFilter As New Filter

        Public Sub New(ByVal path As String)
            FilePath = IO.Path.ChangeExtension(path, Nothing)
            Name = IO.Path.GetFileName(FilePath)
            Dim data() As Byte = File.ReadAllBytes(FilePath & ".shp")
            _ShapeType = CType(BitConverter.ToInt32(data, 32) Mod 10, ShapeType)
            _Extent = RectangleD.FromLTRB(BitConverter.ToDouble(data, 36), BitConverter.ToDouble(data, 44), BitConverter.ToDouble(data, 52), BitConverter.ToDouble(data, 60))
            Dim pos As Integer = 100
            While pos + 12 <= data.Length
                Dim contentLength As Integer = BigEndian(data, pos + 4) * 2
                ReadRecord(data, pos + 8)
                pos += 8 + contentLength
            End While
            RenderSettings.DbfReader = New DbfReader(FilePath & ".dbf")
        End Sub

        Private Shared Function BigEndian(ByVal data() As Byte, ByVal pos As Integer) As Integer
            Return (CInt(data(pos)) << 24) Or (CInt(data(pos + 1)) << 16) Or (CInt(data(pos + 2)) << 8) Or data(pos + 3)
        End Function

        Private Shared Function ReadPoints(ByVal data() As Byte, ByVal pos As Integer, ByVal count As Integer) As PointD()
            Dim pts(count - 1) As PointD
            For i As Integer = 0 To count - 1
                pts(i) = New PointD(BitConverter.ToDouble(data, pos + i * 16), BitConverter.ToDouble(data, pos + i * 16 + 8))
            Next
            Return pts
        End Function

        ''' <summary>Z and M variants share the X/Y layout of their plain type, and only X/Y is read.</summary>
        Private Sub ReadRecord(ByVal data() As Byte, ByVal pos As Integer)
            Dim kind As Integer = BitConverter.ToInt32(data, pos)
            Dim parts()() As PointD
            Dim box As RectangleD
            Select Case kind Mod 10
                Case 1
                    Dim p = New PointD(BitConverter.ToDouble(data, pos + 4), BitConverter.ToDouble(data, pos + 12))
                    parts = {New PointD() {p}}
                    box = RectangleD.FromLTRB(p.X, p.Y, p.X, p.Y)
                Case 3, 5, 8
                    box = RectangleD.FromLTRB(BitConverter.ToDouble(data, pos + 4), BitConverter.ToDouble(data, pos + 12), BitConverter.ToDouble(data, pos + 20), BitConverter.ToDouble(data, pos + 28))
                    If kind Mod 10 = 8 Then
                        parts = {ReadPoints(data, pos + 40, BitConverter.ToInt32(data, pos + 36))}
                    Else
                        Dim numParts As Integer = BitConverter.ToInt32(data, pos + 36)
                        Dim numPoints As Integer = BitConverter.ToInt32(data, pos + 40)
                        Dim pointsPos As Integer = pos + 44 + numParts * 4
                        ReDim parts(numParts - 1)
                        For i As Integer = 0 To numParts - 1
                            Dim first As Integer = BitConverter.ToInt32(data, pos + 44 + i * 4)
                            Dim last As Integer = If(i < numParts - 1, BitConverter.ToInt32(data, pos + 48 + i * 4), numPoints)
                            parts(i) = ReadPoints(data, pointsPos + first * 16, last - first)
                        Next
                    End If
                Case Else
                    parts = New PointD()() {}
            End Select
            _Bounds.Add(box)
            _Parts.Add(parts)
        End Sub

        Public Function GetActualExtent() As RectangleD
            Return _Extent
        End Function

        Public ReadOnly Property RecordCount As Integer
            Get
                Return _Parts.Count
            End Get
        End Property

        ''' <summary>Points of one record, part by part, in map units.</summary>
        Public Function GetShapeData(ByVal recordIndex As Integer) As PointD()()
            Return _Parts(recordIndex)
        End Function

        ''' <summary>
        ''' Draws the records that lie in the view and pass ShowFilter. toPixel turns a map point into
        ''' pixels; zoom is in pixels per map unit.
        ''' </summary>
        Public Sub Render(ByVal g As Graphics, ByVal view As RectangleD, ByVal zoom As Double, ByVal toPixel As Func(Of PointD, PointF))
            If zoom < RenderSettings.MinZoomLevel Then Return
            Dim dbf As DbfReader = RenderSettings.DbfReader
            Dim showLabels As Boolean = Not String.IsNullOrEmpty(RenderSettings.FieldName) AndAlso zoom >= RenderSettings.MinRenderLabelZoom
            Using pen As New Pen(RenderSettings.OutlineColor, CSng(Math.Max(1, RenderSettings.PenWidthScale * zoom))), _
                  fill As New SolidBrush(RenderSettings.FillColor), _
                  fontBrush As New SolidBrush(RenderSettings.FontColor), _
                  shadowBrush As New SolidBrush(RenderSettings.ShadowTextColor)
                For r As Integer = 0 To _Parts.Count - 1
                    If Not _Bounds(r).IntersectsWith(view) OrElse Not ShowFilter.IsShown(dbf, r, zoom) Then Continue For
                    Dim pixelParts = _Parts(r).Select(Function(part) part.Select(toPixel).ToArray()).Where(Function(p) p.Length > 0).ToArray()
                    If pixelParts.Length = 0 Then Continue For
                    Select Case _ShapeType
                        Case ShapeType.Polygon
                            Using path As New Drawing2D.GraphicsPath(Drawing2D.FillMode.Alternate)
                                For Each part In pixelParts
                                    If part.Length > 2 Then path.AddPolygon(part)
                                Next
                                g.FillPath(fill, path)
                                g.DrawPath(pen, path)
                            End Using
                        Case ShapeType.PolyLine
                            For Each part In pixelParts
                                If part.Length > 1 Then g.DrawLines(pen, part)
                            Next
                        Case Else
                            For Each part In pixelParts
                                For Each p As PointF In part
                                    g.FillEllipse(fill, p.X - 3, p.Y - 3, 6, 6)
                                    g.DrawEllipse(pen, p.X - 3, p.Y - 3, 6, 6)
                                Next
                            Next
                    End Select
                    If showLabels Then
                        Dim label As String = dbf.GetField(r, RenderSettings.FieldName)
                        If Not String.IsNullOrEmpty(label) Then
                            Dim at As PointF = pixelParts(0)(0)
                            If RenderSettings.ShadowTextColor <> Color.Empty Then g.DrawString(label, RenderSettings.Font, shadowBrush, at.X + 5, at.Y - 5)
                            g.DrawString(label, RenderSettings.Font, fontBrush, at.X + 4, at.Y - 6)
                        End If
                    End If
                Next
            End Using
        End Sub
    End Class

End Namespace
