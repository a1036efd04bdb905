' Stands in for the outside pie chart control Nexus.Windows.Forms.PieChart (not served by any
' registry): a tilted pie with a rim, one slice per item in proportion to its Weight, and the item's
' ToolTipText shown over its slice.
Namespace Nexus.Windows.Forms

    Public Class PieChartItem
        Public Property Weight As Double
        Public Property Color As Color = Color.Gray
        Public Property Text As String = ""
        Public Property ToolTipText As String = ""
        Public Property Tag As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal weight As Double, ByVal color As Color, ByVal text As String, ByVal toolTipText As String)
            Me.Weight = weight
            Me.Color = color
            Me.Text = text
            Me.ToolTipText = toolTipText
        End Sub
    End Class

    Public Class PieChart
        Inherits Control

        Private _Modifying As Integer
        Private _ToolTip As New ToolTip
        Private _ToolTipItem As PieChartItem

        Public ReadOnly Property Items As New PieChartItemCollection(Me)
        ''' <summary>Ratio of the pie's height to its width (1 is seen from straight above).</summary>
        Public Property Inclination As Single = 1
        Public Property Radius As Single = 50
        ''' <summary>Start angle of the first slice, in radians.</summary>
        Public Property Rotation As Single
        ''' <summary>Height of the rim, in pixels.</summary>
        Public Property Thickness As Single

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        ''' <summary>Changes between this and EndModification are drawn once, at the end.</summary>
        Public Sub BeginModification()
            _Modifying += 1
        End Sub

        Public Sub EndModification()
            If _Modifying > 0 Then _Modifying -= 1
            If _Modifying = 0 Then Invalidate()
        End Sub

        Friend Sub ItemsChanged()
            If _Modifying = 0 Then Invalidate()
        End Sub

        Private ReadOnly Property PieBounds As RectangleF
            Get
                Dim r As Single = Math.Max(1, Math.Min(Radius, Math.Min(Width, (Height - Thickness) / Math.Max(0.1F, Inclination)) / 2 - 2))
                Dim h As Single = 2 * r * Math.Max(0.1F, Inclination)
                Return New RectangleF(Width / 2.0F - r, (Height - Thickness - h) / 2, 2 * r, h)
            End Get
        End Property

        ''' <summary>Each item with its start and sweep angles in degrees; negative weights count as 0.</summary>
        Private Function Slices() As List(Of Tuple(Of PieChartItem, Single, Single))
            Dim list As New List(Of Tuple(Of PieChartItem, Single, Single))
            Dim total As Double = Items.Sum(Function(i) Math.Max(0, i.Weight))
            If total <= 0 Then Return list
            Dim start As Single = CSng(Rotation * 180 / Math.PI)
            For Each item As PieChartItem In Items
                Dim sweep As Single = CSng(Math.Max(0, item.Weight) / total * 360)
                If sweep > 0 Then list.Add(Tuple.Create(item, start, sweep))
                start += sweep
            Next
            Return list
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim b As RectangleF = PieBounds
            Dim all = Slices()
            For t As Integer = CInt(Thickness) To 1 Step -1
                For Each s In all
                    Using br As New SolidBrush(ControlPaint.Dark(s.Item1.Color))
                        g.FillPie(br, b.X, b.Y + t, b.Width, b.Height, s.Item2, s.Item3)
                    End Using
                Next
            Next
            For Each s In all
                Using br As New SolidBrush(s.Item1.Color)
                    g.FillPie(br, b.X, b.Y, b.Width, b.Height, s.Item2, s.Item3)
                End Using
                g.DrawPie(Pens.DimGray, b.X, b.Y, b.Width, b.Height, s.Item2, s.Item3)
            Next
        End Sub

        ''' <summary>The item whose slice lies under pt, or Nothing.</summary>
        Private Function ItemAt(ByVal pt As Point) As PieChartItem
            Dim b As RectangleF = PieBounds
            Dim dx As Double = (pt.X - (b.X + b.Width / 2)) / (b.Width / 2)
            Dim dy As Double = (pt.Y - (b.Y + b.Height / 2)) / (b.Height / 2)
            If dx * dx + dy * dy > 1 Then Return Nothing
            Dim angle As Double = Math.Atan2(dy, dx) * 180 / Math.PI
            For Each s In Slices()
                Dim a As Double = ((angle - s.Item2) Mod 360 + 360) Mod 360
                If a < s.Item3 Then Return s.Item1
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim item As PieChartItem = ItemAt(e.Location)
            If item Is _ToolTipItem Then Return
            _ToolTipItem = item
            _ToolTip.SetToolTip(Me, If(item Is Nothing, "", item.ToolTipText))
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _ToolTip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class PieChartItemCollection
        Inherits ObjectModel.Collection(Of PieChartItem)

        Private _Owner As PieChart

        Friend Sub New(ByVal owner As PieChart)
            _Owner = owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As PieChartItem)
            MyBase.InsertItem(index, item)
            _Owner.ItemsChanged()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            _Owner.ItemsChanged()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As PieChartItem)
            MyBase.SetItem(index, item)
            _Owner.ItemsChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _Owner.ItemsChanged()
        End Sub
    End Class

End Namespace
