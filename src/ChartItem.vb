' Builds a ZedGraph chart with two stacked panes, a level pane in dBm and a MER pane in dB, each
' holding one line curve over a fixed X range of -30 to 0 and translucent bands marking limit
' regions. The constructor creates both panes, stacks them in a single column and keeps their X
' axes matched. The limit properties store a value and, only when it changes, call
' UpdateLimitBoxes to move the bands and repaint. UpdateLimitBoxes and ClearAll find panes by
' their title text and bands and curves by list index, so they depend on the titles and insert
' order set in the constructor.
Imports ZedGraph

Partial Public Class ChartItem
    Inherits ZedGraphControl

    ''' <summary>
    ''' Default top edge of the red level band and bottom edge of the yellow band, on the level
    ''' pane's Y scale.
    ''' </summary>
    Private _LevelThreshold As Double = -70
    ''' <summary>
    ''' Default top edge of the yellow level band.
    ''' </summary>
    Private _LevelTheo As Double = -40
    ''' <summary>
    ''' Default top edge of the red band on the MER pane.
    ''' </summary>
    Private _MerLimit As Double = 20
    ''' <summary>
    ''' Dark gray shared by all axis lines, tick marks and Y tick labels.
    ''' </summary>
    Private _BorderColor As Color = Color.FromArgb(64, 64, 64)

    Public Sub New()

        'level 
        With Me.MasterPane
            .Margin.All = 3
            .InnerPaneGap = 12
            .IsCommonScaleFactor = True
            .Fill = New ZedGraph.Fill(SystemColors.Control)
            .IsFontsScaled = False
            ' Removes any pane already in the list, so the two panes added below are the only ones
            ' and are stacked in this order.
            .PaneList.Clear()
        End With
        Me.IsEnableZoom = False
        ' The title text is also the key that UpdateLimitBoxes and ClearAll use to look up this
        ' pane, so renaming it breaks both. The small rectangle is replaced when SetLayout
        ' arranges the panes.
        Dim levelPane As New ZedGraph.GraphPane(New Rectangle(10, 10, 10, 10), "Level [dBm]", "", "")
        With levelPane
            .IsFontsScaled = False
            'title
            With .Title
                .FontSpec = New ZedGraph.FontSpec("Miscrosoft Sans Serif", 12, Color.Black, False, False, False)
                .FontSpec.Fill.Color = SystemColors.Control
            End With
            'colors
            .Fill = New ZedGraph.Fill(SystemColors.Control)
            'layout
            .BaseDimension = 2
            .Legend.IsVisible = False
            'chart
            .Chart.Fill.Type = ZedGraph.FillType.Solid
            .Chart.Fill.Color = Color.AliceBlue
            'margins
            .Margin.Left = 0
            .Margin.Right = 0
            .Margin.Top = 0
            .Margin.Bottom = 0
            'x axis
            With .XAxis
                .Title.IsVisible = False
                .Type = ZedGraph.AxisType.Linear
                .Color = _BorderColor
                'major tics
                .MajorTic.IsAllTics = False
                'minor tics
                .MinorTic.IsAllTics = False
                'scale
                .Scale.Min = -30
                ' Every band below starts at X = -30 with width 30, so it covers this full X
                ' range.
                .Scale.Max = 0
                .Scale.IsVisible = False
            End With
            'x2 axis 

            With .X2Axis
                .IsVisible = True
                .Color = _BorderColor
                .Scale.IsVisible = False
                .MajorGrid.IsVisible = False
                .MinorGrid.IsVisible = False
                .MajorTic.IsAllTics = False
                .MinorTic.IsAllTics = False
            End With

            'y axis
            With .YAxis
                .Title.IsVisible = False
                .Color = _BorderColor
                'label
                With .Scale
                    .FontSpec = New ZedGraph.FontSpec("Miscrosoft Sans Serif", 12, _BorderColor, False, False, False)
                    .FontSpec.Fill.Color = SystemColors.Control
                    .FontSpec.Angle = 90
                    .FontSpec.Border.IsVisible = False
                End With
                'major tics
                .MajorTic.Color = _BorderColor
                'minor tics
                .MinorTic.Color = _BorderColor
                'spacing
                .MinSpace = 40
                'grids
                .MajorGrid.DashOn = 0
                .MajorGrid.Color = Color.LightGray
                .MajorGrid.IsVisible = True
                'tic marks
                .MajorTic.IsInside = False
                .MinorTic.IsInside = False
                'scale
                .Scale.Min = -100
                ' The red level band reaches down to this minimum, so changing it shifts that
                ' band's lower edge.
                .Scale.Max = -10
                .Scale.MajorStep = 10
            End With

            'y2 axis 
            With .Y2Axis
                .IsVisible = True
                .Color = _BorderColor
                .Scale.IsVisible = False
                .MajorGrid.IsVisible = False
                .MinorGrid.IsVisible = False
                .MajorTic.IsAllTics = False
                .MinorTic.IsAllTics = False
            End With

            'level
            With .AddCurve("Level", New ZedGraph.PointPairList, Color.Black, ZedGraph.SymbolType.None)
                .Line.Width = 2
                .Line.IsAntiAlias = True
            End With
            'level threshold
            Dim levelThresholdBox As New ZedGraph.BoxObj()
            With levelThresholdBox
                .IsClippedToChartRect = True
                With .Fill
                    .Color = Color.FromArgb(80, Color.Red)
                End With
                With .Location
                    .CoordinateFrame = ZedGraph.CoordType.AxisXYScale
                    .X = -30
                    .Y = _LevelThreshold
                    .Width = 30
                    ' Y is the box's top edge and the height reaches downward in scale units. With
                    ' the defaults, -70 - (-100) = 30, so the red band covers -100 to -70 dBm.
                    .Height = _LevelThreshold - levelPane.YAxis.Scale.Min
                End With
            End With
            ' Added first; the next insert at index 0 pushes it to index 1.
            .GraphObjList.Insert(0, levelThresholdBox)
            'level theo
            Dim levelTheoBox As New ZedGraph.BoxObj()
            With levelTheoBox
                .IsClippedToChartRect = True
                With .Fill
                    .Color = Color.FromArgb(80, Color.Yellow)
                End With
                With .Location
                    .CoordinateFrame = ZedGraph.CoordType.AxisXYScale
                    .X = -30
                    .Y = _LevelTheo
                    .Width = 30
                    ' With the defaults, -40 - (-70) = 30, so the yellow band covers -70 to -40
                    ' dBm and sits directly on top of the red band.
                    .Height = _LevelTheo - _LevelThreshold
                End With
            End With
            ' Becomes index 0, the position UpdateLimitBoxes reads for the yellow band.
            .GraphObjList.Insert(0, levelTheoBox)
        End With
        Me.MasterPane.Add(levelPane)

        'mer
        Dim merPane As New ZedGraph.GraphPane(New Rectangle(10, 10, 10, 10), "MER [dB]", "", "")
        With merPane
            .IsFontsScaled = False
            'title
            With .Title
                .FontSpec = New ZedGraph.FontSpec("Miscrosoft Sans Serif", 12, Color.Black, False, False, False)
                .FontSpec.Fill.Color = SystemColors.Control
            End With
            'colors
            .Fill = New ZedGraph.Fill(SystemColors.Control)
            'layout
            .BaseDimension = 2
            .Legend.IsVisible = False
            .Border.IsVisible = False
            'chart
            .Chart.Fill.Type = ZedGraph.FillType.Solid
            .Chart.Fill.Color = Color.AliceBlue
            'margins
            .Margin.Left = 0
            .Margin.Right = 0
            .Margin.Top = 0
            .Margin.Bottom = 0
            'x axis
            With .XAxis
                .Title.IsVisible = False
                .Color = _BorderColor
                .Type = ZedGraph.AxisType.Linear
                'major tics
                .MajorTic.IsAllTics = False
                'minor tics
                .MinorTic.IsAllTics = False
                'scale
                .Scale.IsVisible = False
                .Scale.Min = -30
                .Scale.Max = 0
            End With
            'x2 axis 
            With .X2Axis
                .IsVisible = True
                .Color = _BorderColor
                .Scale.IsVisible = False
                .MajorGrid.IsVisible = False
                .MinorGrid.IsVisible = False
                .MajorTic.IsAllTics = False
                .MinorTic.IsAllTics = False
            End With
            'y axis
            With .YAxis
                .Title.IsVisible = False
                .Color = _BorderColor
                'label
                With .Scale
                    .FontSpec = New ZedGraph.FontSpec("Miscrosoft Sans Serif", 12, _BorderColor, False, False, False)
                    .FontSpec.Fill.Color = SystemColors.Control
                    .FontSpec.Angle = 90
                    .FontSpec.Border.IsVisible = False
                End With
                'spacing
                .MinSpace = 40
                'grids
                .MajorGrid.DashOn = 0
                .MajorGrid.Color = Color.LightGray
                .MajorGrid.IsVisible = True
                'tic marks
                .MajorTic.IsInside = False
                .MinorTic.IsInside = False
                'scale
                .Scale.Min = 0
                ' Range 0 to 50 dB with a line every 5 dB.
                .Scale.Max = 50
                .Scale.MajorStep = 5
            End With
            'y2 axis
            With .Y2Axis
                .IsVisible = True
                .Color = _BorderColor
                .Scale.IsVisible = False
                .MajorGrid.IsVisible = False
                .MinorGrid.IsVisible = False
                .MajorTic.IsAllTics = False
                .MinorTic.IsAllTics = False
            End With
            'mer
            With .AddCurve("MER", New ZedGraph.PointPairList, Color.Navy, ZedGraph.SymbolType.None)
                .Line.Width = 2
                .Line.IsAntiAlias = True
            End With
            'merthreshold
            Dim merLimitBox As New ZedGraph.BoxObj()
            With merLimitBox
                .IsClippedToChartRect = True
                With .Fill
                    .Color = Color.FromArgb(80, Color.Red)
                End With
                With .Location
                    .CoordinateFrame = ZedGraph.CoordType.AxisXYScale
                    .X = -30
                    .Y = _MerLimit
                    .Width = 30
                    .Height = _MerLimit - levelPane.YAxis.Scale.Min
                End With
            End With
            ' The only object in this pane's list, so UpdateLimitBoxes reads it at index 0.
            .GraphObjList.Add(merLimitBox)
        End With
        Me.MasterPane.Add(merPane)
        'layout
        Using g As Graphics = Me.CreateGraphics()
            ' Stacks the panes vertically and assigns their rectangles. It needs a Graphics for
            ' measuring, which the Using block disposes afterwards.
            Me.MasterPane.SetLayout(g, ZedGraph.PaneLayout.SingleColumn)
        End Using
        'sync
        Me.IsSynchronizeXAxes = True
        'update everything
        Me.AxisChange()
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Lower limit for the level signal. It also moves the bottom of the yellow band, so the two
    ''' bands meet only while this stays below LevelTheo.
    ''' </summary>
    Public Property LevelThreshold() As Double
        Get
            Return _LevelThreshold
        End Get
        Set(ByVal value As Double)
            ' The comparison must happen before the assignment; afterwards it would always be
            ' equal. Setting the same value again does not relayout or repaint.
            Dim HasChanged As Boolean = (value <> _LevelThreshold)
            _LevelThreshold = value
            If HasChanged = True Then
                UpdateLimitBoxes()
                Me.Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Upper limit for the level signal. It sets the top of the yellow band, whose bottom follows
    ''' LevelThreshold.
    ''' </summary>
    Public Property LevelTheo() As Double
        Get
            Return _LevelTheo
        End Get
        Set(ByVal value As Double)
            Dim HasChanged As Boolean = (value <> _LevelTheo)
            _LevelTheo = value
            If HasChanged = True Then
                UpdateLimitBoxes()
                Me.Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Limit on the MER pane. Like the other setters, it redraws only when the value actually
    ''' changes.
    ''' </summary>
    Public Property MerLimit() As Double
        Get
            Return _MerLimit
        End Get
        Set(ByVal value As Double)
            Dim HasChanged As Boolean = (value <> _MerLimit)
            _MerLimit = value
            If HasChanged = True Then
                UpdateLimitBoxes()
                Me.Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Recomputes all three bands from the current fields on every call, whichever property
    ''' changed. This keeps the two level bands consistent, because they share the threshold edge.
    ''' It does not add or remove bands; it only moves the ones the constructor created.
    ''' </summary>
    Private Sub UpdateLimitBoxes()
        ' The level pane holds the theo band at index 0 and the threshold band at index 1.
        Dim levelPane As ZedGraph.GraphPane = Me.MasterPane.PaneList("Level [dBm]")
        Dim merPane As ZedGraph.GraphPane = Me.MasterPane.PaneList("MER [dB]")
        With levelPane.GraphObjList(1).Location
            .Y = _LevelThreshold
            ' Same geometry as in the constructor: top at the threshold, reaching down to the Y
            ' axis minimum.
            .Height = _LevelThreshold - levelPane.YAxis.Scale.Min
        End With
        With levelPane.GraphObjList(0).Location
            .Y = _LevelTheo
            ' The yellow band's bottom is tied to the threshold, so changing LevelThreshold alone
            ' also resizes this band.
            .Height = _LevelTheo - _LevelThreshold
        End With
        With merPane.GraphObjList(0).Location
            .Y = _MerLimit
            .Height = _MerLimit - levelPane.YAxis.Scale.Min
        End With
    End Sub

    ''' <summary>
    ''' Empties only the points of the first curve in each pane. The bands, axes and limit values
    ''' stay as they are.
    ''' </summary>
    Public Sub ClearAll()
        Me.MasterPane.PaneList("Level [dBm]").CurveList(0).Clear()
        Me.MasterPane.PaneList("MER [dB]").CurveList(0).Clear()
    End Sub

End Class
